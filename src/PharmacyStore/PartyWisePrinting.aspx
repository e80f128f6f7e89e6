<%@ Language="vb" AutoEventWireup="false" CodeFile="PartyWisePrinting.aspx.vb" Inherits="PharmacyStore_PartyWisePrinting" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>Supplier Wise Print</title>
    <meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="../jqueryui/js/jquery.js"></script>
    <script type="text/javascript" src="../jqueryui/js/jquery-ui.js"></script>
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet"
        type="text/css" />
    <script type="text/javascript" src="../jqueryui/js/jquery.dataTables.js"></script>
    <script src="../jqueryui/js/jquery-DT-pagination.js" type="text/javascript"></script>
    <link href="../CSS/jquery-DT-pagination.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/jquery.datetimepicker.css" rel="stylesheet" type="text/css" />
    <style type="text/css">
        .auto-style1
        {
            width: 112px;
        }
        .auto-style2
        {
            width: 132px;
        }
        .auto-style3
        {
            width: 109px;
        }
    </style>
<script type="text/javascript">
    // The code-behind registers these before the form's content, so each waits for the page to be ready.
    function updateDates() {
        $(function () { $('#txtFrom, #txtTo').datepicker({ dateFormat: 'dd/mm/yy' }); });
    }
    function SetDataTable() {
        $(function () { $('#PDCTable').DataTable({ paging: false, ordering: false, retrieve: true }); });
    }
    function ShowError(title, message) {
        $(function () { $('#divMessage').text(title + ': ' + message).show(); });
    }
    function viewSupplierWisePrint() {
        $(function () { window.print(); });
    }
    function ShowScheme() {
        $('#divViewSupplier').show();
    }
    $(document).on('change', '#chkAll', function () {
        $('#PDCTable td[data-SUcode] input:checkbox').prop('checked', this.checked);
    });
    $(document).on('click', '#btnShow', function () {
        var codes = $('#PDCTable td[data-SUcode]').filter(function () {
            return $(this).find('input:checkbox').prop('checked');
        }).map(function () { return $(this).attr('data-SUcode'); }).get();
        $('#divMessage').hide();
        $('#hdncode').val(codes.join(','));
        $('#btnhideshow').click();
    });
    $(document).on('click', '#cmdPrint', function () {
        window.print();
        return false;
    });
    $(document).on('click', '#btnclose, #cmdClose', function () {
        window.close();
        return false;
    });

    $(function () {
        $('#txtFrom').val('<%=DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)%>');
            //            $('#txtTo').val('<%=DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)%>');
       

        var Supplier = $.map(''.split(','), $.trim);
        var arrayList = [];
        $('#txtSupplier').autocomplete({
            source: Supplier,
            minLength: 0,
            change: function (event, ui) {
                if (arrayList.indexOf($("#txtSupplier").val()) == -1 && $("#txtSupplier").val() != "") {
                    $('#txtSupplier').val("");
                    return false;
                }
                else {

                    ShowScheme();

                }
            },
            close: function (event, ui) {
            },
            select: function (event, ui) {

                var aa = ui.item.label.split('-');

                $('#hdSupplier').val($.trim(aa[1]));

                ShowScheme();
            },
            position: { my: "left top", at: "left bottom", collision: "flip" },

        });


    });

        
</script>
</head>
<body>
    <form id="form1" runat="server">
    <asp:ScriptManager runat="server" ID="ScriptManager1">
    </asp:ScriptManager>
       <div id="div1" class="divLoadStatus" style="display: none; top: 40px">
        Refreshing....</div>
    <asp:UpdateProgress runat="server" ID="updateProgress1">
        <ProgressTemplate>
            <div class="divLoadStatus" style="top: 40px">
                Working...Please Wait...</div>
        </ProgressTemplate>
    </asp:UpdateProgress>
   
        <div id="divMessage" class="divNormalMessage" style="display: none">
        </div>
      
        <asp:UpdatePanel runat="server" ID="UpdatePanel1">
        <Triggers>
            <asp:AsyncPostBackTrigger ControlID="btnhideshow" EventName="Click" />
            <asp:AsyncPostBackTrigger ControlID="btnsearchshow" EventName="Click" />
        </Triggers>
        <ContentTemplate>
    <div class="modal-body" style="overflow: auto; margin-left: 300px">
                <table width="100%" cellpadding="2" cellspacing="0" border="0" style="height: 100%">
                    <tr>
                        <td colspan="2">
                            <div id="divsearch" runat="server" class="SubDivStyle LGBorder">
                                <div style="width: 1230px" class="col-md-12 nopadding">
                                    <table style="width: 100%;" border="0" cellspacing="0" cellpadding="2">
                                        <tr>
                                            <td rowspan="1" colspan="2">
                                                <table width="100%" border="0" cellpadding="2" cellspacing="0">
                                                   
                                                    <tr>
                                                        <td>
                                                            From Date
                                                        </td>
                                                        <td>
                                                            <input name="txtFrom" type="text" runat="server"
                                                                id="txtFrom" maxlength="10" placeholder="dd/mm/yyyy" />
                          </td>
                          <td>
                          To Date
                          </td>
                          <td>
                            <input name="txtTo" type="text" runat="server"
                                                                id="txtTo" maxlength="10" placeholder="dd/mm/yyyy" />
                                                        </td>
                                                       
                                                    </tr>
                                                    <tr>
                                                     
                                                      <td class="auto-style2">
                                                            Supplier
                                                        </td>
                                                    <td class="auto-style1">
                                                            <textarea id="txtSupplier" class="SmallTextBoxStyle LGBorder"></textarea>
                                                        </td>
                                                       
                                                    </tr>
                                                </table>
                                            </td>
                                        </tr>
                                    </table>
                                </div>
                            </div>
                        <div class="bedshift_popup_lft LGBorder" id="divsupplier1" runat="server">
                            <div id="divViewSupplier" runat="server" style="display: block;
                                overflow-y: auto; float: left;">
                            </div>
                    </div>

                   
           
               
                  <div id="divview" runat="server" style="height:480px; width:100%; overflow:auto; margin-top:2px;border: 1px rgb(208, 210, 211) inset;">
                  <input type="hidden" runat="server" id="fDate" />
                  <input type="hidden" runat="server" id="tDate" />
                   <input type="hidden" runat="server" id="hdncode1" />
                                <div style="margin-top:2px;">
                     <asp:Repeater ID="rptList" runat="server">
                                                <HeaderTemplate>
                                                    <table class="CommonTable" style="width:100%;" cellpadding="2">
                                                        <tr class="TableHeader">
                                                            <th style="text-align: left;">Sl No</th>
                                                            <th style="text-align: left;">Order Date</th>
                                                            <th style="text-align: left;">Alias</th>
                                                            <th style="text-align: left;">Item</th>
                                                            <th style="text-align: right; padding-right:25px;">Order No</th>
                                                        </tr>
                                                </HeaderTemplate>
                                                <ItemTemplate>
                                                        <tr class="TableData" style="height:20px;">
                                                            <td style="text-align: left; font-size:12px;">
                                                                <%#Container.ItemIndex +1%>
                                                            </td>
                                                            <td style="text-align: left;font-size:12px;">
                                                                <%#Container.DataItem("OR_DATE")%>
                                                            </td>
                                                            <td style="text-align: left;font-size:12px;">
                                                                <%#Container.DataItem("MCC_ALIAS")%>
                                                            </td>
                                                            <td style="text-align: left;font-size:12px;">
                                                                <%#StrConv(Container.DataItem("ITC_DESC"), VbStrConv.ProperCase)%>
                                                            </td>
                                                             <td style="text-align: left;font-size:12px; text-align:right; padding-right:25px;">
                                                                <%#Container.DataItem("ORN_MANUAL")%>
                                                            </td>
                                                        </tr>
                                                    </ItemTemplate>
                                                    <FooterTemplate>
                                                        </table>
                                                    </FooterTemplate>
                                            </asp:Repeater></div>
             </div>  

                <div id="DivBottomSave" runat="server" class="LGShadow" style="height: 40px; width: 100%;
                    overflow: hidden;">
                    <table width="100%" border="0" cellspacing="0" cellpadding="2" style="height: 100%;">
                        <tr>
                            <td>
                                <asp:Button ID="cmdPrint" runat="server" Style="width: 100px; cursor: pointer;" TabIndex="11" Text="Print [Alt+P]" CssClass="NewButton" AccessKey="P" />
                                <asp:Button ID="cmdClose" runat="server" Style="width: 100px; cursor: pointer;" Text="Close [Alt+O]" TabIndex="14" CssClass="NewButton" UseSubmitBehavior="False"
                                    AccessKey="O" />
                                     <asp:Button ID="btnsearchshow" runat="server" Style="width: 100px; cursor: pointer;" TabIndex="11" Text="Search" CssClass="NewButton"   />
                            </td>
                        </tr>
                    </table>
                </div>
              </div>
                <div class="footerStyle LGBorder" >
                 <input type="button" id="btnShow" value="Print [Alt+P]" class="NewButton"  accesskey="P"/>
                        <asp:Button ID="btnhideshow" runat="server" Style="display:none;"
                           TabIndex="11" Text="Show" CssClass="NewButton"      />
                                <asp:Button ID="btnclose" runat="server" 
                                    Text="Close [Alt+O]" TabIndex="14" CssClass="NewButton" 
                                    UseSubmitBehavior="False" AccessKey="O"/>
                                    <input type="hidden" id="hdncode" runat="server" /> 
                    </div>
            </ContentTemplate>
    </asp:UpdatePanel>
    
    </form>
</body>
</html>
