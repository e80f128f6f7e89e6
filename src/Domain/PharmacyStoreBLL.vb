Imports System.Collections.Generic
Imports System.Data

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The pharmacy store's queries.</summary>
    Public Class PharmacyStoreBLL

        Private ReadOnly _db As New ClassDbFunctions

        ''' <summary>SU_CODE and SUC_NAME of every supplier.</summary>
        Public Function GetSupplierlist() As DataTable
            Return _db.GetDataTable("SELECT SU_CODE, SUC_NAME FROM SUPPLIER ORDER BY SUC_NAME")
        End Function

        ''' <summary>The orders placed with the suppliers whose codes are in the comma-separated codes, between the two dates inclusive.</summary>
        Public Function GetSupplierwiseDetails(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal codes As String) As DataTable
            Dim values As New List(Of Object)
            For Each code As String In codes.Split(","c)
                If code.Trim() <> "" Then values.Add(code.Trim())
            Next
            Dim marks As String = String.Join(",", values.ConvertAll(Function(v) "?"))
            values.Add(fromDate)
            values.Add(toDate)
            Return _db.GetDataTable("SELECT OR_DATE, MCC_ALIAS, ITC_DESC, ORN_MANUAL FROM SUPPLIER_ORDER" &
                                    " WHERE SU_CODE IN (" & marks & ") AND OR_DATE BETWEEN ? AND ? ORDER BY OR_DATE, ORN_MANUAL",
                                    values.ToArray())
        End Function

    End Class

End Namespace
