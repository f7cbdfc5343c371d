<%@ Page Language="VB" AutoEventWireup="false" Inherits="LabResult_ReagentStockNotification" CodeBehind="~/LabResult/ReagentStockNotification.aspx.vb" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <title></title>
    <link rel="shortcut icon" href="../Img/favicon.ico" />
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />
    <link href="../CSS/jquery-DT-pagination.css" rel="stylesheet" type="text/css" />

    <link href="../jqueryui/css/listbox.css" rel="stylesheet" />

    <style type="text/css">
        body {
            font-size: 11px;
        }
    </style>
    <script src="../Scripts/jquery-latest.min.js"></script>
    <script src="../Scripts/jquery.js"></script>
    <script src="../Scripts/jquery-ui.js"></script>
    <script src="../Scripts/jquery.blockUI.js"></script>
    <script src="../Scripts/Basepage.js"></script>
    <script type="text/javascript" src="../Scripts/Lab/ReagentStockNotification.js"></script>

</head>
<body>
    <form id="form1" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:UpdatePanel ID="UpdatePanel2" runat="server">
        <ContentTemplate>
            <div id="SummaryDiv" class="LGBorder" style="width: 100%; box-sizing: border-box;
                padding: 3px; overflow: auto; height: auto; margin-top: 35px;">
                <asp:UpdateProgress ID="updateProgress1" runat="server">
                    <ProgressTemplate>
                        <div class="divLoadStatus" style="top: 4px">
                            Working...Please Wait...
                        </div>
                    </ProgressTemplate>
                </asp:UpdateProgress>
                <table cellspacing="0" cellpadding="0" border="0" width="100%">
                    <tr style="height: 30px; background-color: #CEDFE7;">
                        <td style="width: 7%">
                            <span id="Span1" runat="server" class="UserName" style="cursor: default; margin-left: 1%;
                                    padding-right: 1%;">Outlet </span>&nbsp;&nbsp;
                                <input id="txtOuletName" runat="server" type="text" class="serchdateclass" style="width: 75%; position: relative; background-color: white; cursor: default;" disabled="true" />
                                <input id="hidOucode" runat="server" type="hidden" value="" />
                            </td>
                            <td style="width: 6%">
                                <span id="Span2" runat="server" class="UserName" style="cursor: default; margin-left: 1%;
                                    padding-right: 1%;">Category </span>
                                <input id="txtCategory" runat="server" type="text" name="txtFDate" style="margin-left: 1%;"
                                    tabindex="2" class="clsDictList" />
                                <input id="hdnCategory" runat="server" type="hidden" />
                            </td>
                            <td style="width: 5%">
                                <input id="txtItemAlias" runat="server" type="text" name="txtItemAlias" style="margin-left: 1%;
                                    padding-right: 2%;" tabindex="3" class="clsDictList" />
                            </td>
                            <td style="width: 5%">
                                <span id="Span6" runat="server" class="UserName" style="cursor: default; margin-left: 1%;
                                    padding-right: 1%;">Item </span>
                                <input id="txtItem" runat="server" type="text" name="txtFDate" style="margin-left: 1%;"
                                    tabindex="4" class="clsDictList" />
                                <input id="hdnItemCode" runat="server" type="hidden" />
                            </td>
                            <td style="width: 2%">
                                <select id="selStockType" runat="server" style="width: 80px;">
                                    <option value="S">Stock</option>
                                    <option value="Z">Nil Stock</option>
                                    <option value="A">All</option>
                                </select>
                                
                            </td>
                            <td style="width: 1%">
                                <asp:Button ID="imgsearch" runat="server" Style="" CssClass="NewButton" Text="Search"
                                    TabIndex="6" />
                            </td>
                        </tr>
                    </table>
                <div id="div_Table" runat="server" style="width: 100%; box-sizing: border-box; height: 445px; overflow-y: auto;
                    margin-top: 3px;" class="LGBorder ">
                    <asp:Repeater ID="RptrStoreRequestTable" runat="server" Visible="true">
                        <HeaderTemplate>
                            <table id="tblstorerequestdetailview" style="width: 100%; border-collapse: collapse;">
                                <thead>
                                    <tr style="background-color: #cadef1; height: 30px;">
                                        <th style="width: 5%; text-align: left;">SL
                                        </th>
                                        <th style="text-align: left; width: 15%">Category
                                        </th>
                                        <th style="text-align: left; width: 15%">Alias
                                        </th>
                                        <th style="text-align: left; width: 35%">Item
                                        </th>
                                        <th style="text-align: right; width: 15%; padding-right: 10px;">Qty
                                        </th>
                                        <th style="text-align: right; width: 15%;">Loose
                                        </th>
                                    </tr>
                                </thead>
                                <tbody>
                        </HeaderTemplate>
                        <ItemTemplate>
                            <tr>
                                <td id="tdhidSlno" runat="server" style="text-align: left; width: 5%;">
                                    <%#StrConv(Container.DataItem("Sl"), vbProperCase)%>
                                </td>
                                <td id="tdhidSlno1" runat="server" style="text-align: left; width: 15%">
                                    <%#Container.DataItem("Category")%>
                                </td>
                                <td id="tdhidSlno3" runat="server" style="text-align: left; width: 15%">
                                    <%#Container.DataItem("Alias")%>
                                </td>
                                <td id="tdhidSlno2" runat="server" style="text-align: left; width: 35%">
                                    <%#Container.DataItem("Item")%>
                                </td>
                                <td id="tdhidSlno4" runat="server" style="text-align: right; width: 15%; padding-right: 10px;">
                                    <%#Container.DataItem("Qty")%>
                                </td>
                                <td id="tdhidSlno5" runat="server" style="text-align: right; width: 15%;">
                                    <%#Container.DataItem("Loose")%>
                                </td>
                            </tr>
                        </ItemTemplate>
                        <FooterTemplate>
                            </tbody> </table> </div>
                        </FooterTemplate>
                    </asp:Repeater>
                </div>
                <asp:Button ID="btnPrint1" runat="server" Text="Print" class="NewButton" Style="height: 30px;
                    width: 100px; display: none;" />
                <input id="viewList" runat="server" type="button" class="NewButton" value="View Previous"
                    style="height: 30px; width: 100px; display: none;" onclick="ChagePageView()" />
                <asp:Button ID="imgbtn_excel" runat="server" Text="Excel" class="NewButton" Style="height: 30px;
                    width: 100px;" Visible="false" />
                <asp:Button ID="btnWord" runat="server" Text="Word" class="NewButton" Style="height: 30px;
                    width: 100px;" Visible="false" />
                <asp:Button ID="imgbtn_print" runat="server" Text="Print[Alt+P]" class="NewButton" Style="height: 30px; width: 100px;" AccessKey="P" Visible="false" />
                <input id="btnhidCancel" runat="server" name="CloseButton" type="button" class="NewButton"
                    value="Close" style="height: 30px; width: 100px; display: none;" />
                <asp:Button ID="MsgButton" runat="server" Text="" class="NewButton" Style="height: 30px;
                    width: 100px; display: none" />
                <asp:Button ID="hidden_button" runat="server" Text="" ClientIDMode="Static" Style="display: none" />
                <asp:Button ID="btnFill" runat="server" Text="" class="NewButton" Style="height: 30px;
                    width: 100px; top: 0px; left: 0px; display: none" />
                <input type="hidden" id="hdnSerial" runat="server" value="" />
                <input type="hidden" id="hdntype" runat="server" value="" />
                <input type="hidden" id="hdn_value" runat="server" value="" />
                <input type="hidden" id="hdnusCode" runat="server" value="" />
                <input type="hidden" id="hdnMode" runat="server" value="" />
            </div>
        </ContentTemplate>
        <Triggers>
            <asp:PostBackTrigger ControlID="hidden_button" />
            <asp:PostBackTrigger ControlID="btnWord" />
        </Triggers>
    </asp:UpdatePanel>
    </form>
</body>
</html>
