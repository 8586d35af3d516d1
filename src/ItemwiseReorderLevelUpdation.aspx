<%@ Page Title="Opening Stock" Language="VB" AutoEventWireup="false" Inherits="PharmacyStore_ItemwiseReorderLevelUpdation"
    CodeFile="ItemwiseReorderLevelUpdation.aspx.vb" %>

<!DOCTYPE html>
<html>
<head id="Head1" runat="server">
    <title>Opening Stock</title>
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet"
        type="text/css" />
    <link href="../jqueryui/css/listbox.css" rel="stylesheet" />
    <script type="text/javascript" src="../jqueryui/js/listbox.js"></script>
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="../js/ItemwiseReorderLevelUpdation.js"></script>
</head>
<body>
    <div id="divErrorMessage" style="">
    </div>
    <form id="form1" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:UpdateProgress ID="divLoadMessage" runat="server">
        <ProgressTemplate>
            <div class="divLoadStatus" style="top: 4px">
                Working...Please Wait...
            </div>
        </ProgressTemplate>
    </asp:UpdateProgress>
    <asp:UpdatePanel ID="UpdatePanel1" runat="server">
        <ContentTemplate>
            <input type="hidden" id="hidFocus" value="input[aria-controls=tblCategory]" runat="server" />
            <div id="SummaryDiv" class="LGBorder" style="width: 100%; box-sizing: border-box;
                padding: 3px; overflow: auto; height: auto; margin-top: 35px;">
                <div id="divReorderUpdation" runat="server" style="width: 100%; height: 100%;">
                    <table style="width: 100%; border-collapse: collapse;">
                        <tr>
                            <td style="width: 100%">
                                <div style="width: 100%;">
                                    <div style="width: 98%; margin: 0px auto;">
                                        <div id="DivReorderUpdation" class="LGBorder" style="width: 100%">
                                            <table id="TableUpdationHead" width="100%">
                                                <thead style="width: 100%; box-sizing: border-box;">
                                                    <tr>
                                                        <th align="left">
                                                            <asp:Repeater ID="rptCategory" runat="server">
                                                                <HeaderTemplate>
                                                                    <table id="tblCategory">
                                                                        <thead>
                                                                            <tr style="background: #B9CEF0">
                                                                                <th style="width: 90%;">
                                                                                    <asp:CheckBox ID="chkSelectAll" runat="server" ToolTip="Select All" Style="margin-right: 30px;"
                                                                                        CssClass="SelAll" />
                                                                                </th>
                                                                                <th style="width: 10%; text-align: center;">
                                                                                </th>
                                                                            </tr>
                                                                        </thead>
                                                                        <tbody>
                                                                </HeaderTemplate>
                                                                <ItemTemplate>
                                            <tr>
                                                <td style="width: 90%;">
                                                    <%# Container.DataItem("MEDCATDESC")%>
                                                    <input type="hidden" id="hdnCatCode" runat="server" value='<%# Container.DataItem("MEDCATCODE")%>' />
                                                </td>
                                                <td style="width: 10%; text-align: center;">
                                                    <asp:CheckBox ID="chkRoWSelect" runat="server" ApplyStyleSheetSkin="true" Style="margin-right: 18px;"
                                                        class="chkboxClass" />
                                                </td>
                                            </tr>
                                        </ItemTemplate>
                                                                <FooterTemplate>
                                            </tbody> </table>
                                        </FooterTemplate>
                                                            </asp:Repeater>
                                                        </th>
                                                    </tr>
                                                </thead>
                                            </table>
                                        </div>
                                    </div>
                                    <br />
                                    <div style="width: 100%">
                                        <asp:Button ID="btnShow" Style="width: 100px; height: 30px;" runat="server" ApplyStyleSheetSkin="true"
                                            CssClass="NewButton EditClass" Text=" Show [Alt+H] " AccessKey="H" ToolTip="Show" />
                                        <asp:Button ID="btnCancel" Style="width: 100px; height: 30px;" runat="server" ApplyStyleSheetSkin="true"
                                            CssClass="NewButton" Text="Close [Alt+O]" ToolTip="Close" AccessKey="O" />
                                    </div>
                                </div>
                            </td>
                        </tr>
                    </table>
                </div>
                <div id="divReorderUpdationEntry" runat="server" style="width: 100%; height: 98%;
                    box-sizing: border-box;">
                    <div id="DivRpt" class="LGBorder" style="width: 100%; box-sizing: border-box; overflow: auto;
                        margin-left: 0px; margin-top: 3px;">
                        <asp:Repeater ID="rptReorderUpdation" runat="server">
                            <HeaderTemplate>
                                <table id="TblSummary" width="100%">
                                    <thead style="width: 100%; box-sizing: border-box;">
                                        <tr id="trItem" style="width: 100%;">
                                            <th style="width: 4%;">
                                                Sl. No.
                                            </th>
                                            <th style="width: 11%;">
                                                Category
                                            </th>
                                            <th style="width: 23%;">
                                                Item
                                            </th>
                                            <th style="width: 5%; text-align: right;">
                                                Pack (Nos)
                                            </th>
                                            <th style="width: 5%; text-align: right;">
                                                Strip (Nos)
                                            </th>
                                            <th style="width: 12%; text-align: right;">
                                                Quantity
                                            </th>
                                            <th style="width: 8%; text-align: right;">
                                                Min. Stk. Level
                                            </th>
                                            <th style="width: 8%; text-align: right;">
                                                Max. Stk. Level
                                            </th>
                                            <th style="width: 8%; text-align: right;">
                                                Reorderlevel Min.
                                            </th>
                                            <th style="width: 8%; text-align: right;">
                                                Reorderlevel Medium
                                            </th>
                                            <th style="width: 8%; text-align: right; padding-right: 10px;">
                                                Reorderlevel Max.
                                            </th>
                                        </tr>
                                    </thead>
                                    <tbody>
                            </HeaderTemplate>
                            <ItemTemplate>
                                <tr>
                                    <td style="width: 4%;">
                                        <%#Container.ItemIndex + 1%>
                                        <input id="hidSlno" type="hidden" runat="server" value='<%#Container.ItemIndex + 1%>' />
                                    </td>
                                    <td style="width: 11%;">
                                        <%# Container.DataItem("MCC_DESC")%>
                                    </td>
                                    <td style="width: 23%;">
                                        <asp:Label ID="lblItem" ApplyStyleSheetSkin="true" runat="server" Text='<%# Container.DataItem("ITC_DESC")%>' />
                                        <input id="hdnItemcode" type="hidden" runat="server" value='<%# Container.DataItem("IT_CODE")%>' />
                                    </td>
                                    <td style="width: 5%; text-align: right;">
                                        <%# Container.DataItem("ITN_PACK")%>
                                    </td>
                                    <td style="width: 5%; text-align: right;">
                                        <%# Container.DataItem("ITN_STRIP")%>
                                    </td>
                                    <td style="width: 12%; text-align: right;">
                                        <%# Container.DataItem("QTY")%>
                                    </td>
                                    <td style="width: 8%; text-align: right;">
                                        <input type="text" class="NumOnly" id="txtMinStock" runat="server" value='<%# If(Convert.ToInt32(Int(Container.DataItem("MINSTOCK"))) <> 0, Convert.ToInt32(Int(Container.DataItem("MINSTOCK"))), "")%>'
                                            onkeypress="return numbersonly(event);" onfocus="this.select();"
                                            style="width: 88%; text-align: right;" />
                                    </td>
                                    <td style="width: 8%; text-align: right;">
                                        <input type="text" class="NumOnly" id="txtMaxStock" runat="server" value='<%# If(Convert.ToInt32(Int(Container.DataItem("MAXSTOCK"))) <> 0, Convert.ToInt32(Int(Container.DataItem("MAXSTOCK"))), "")%>'
                                            onkeypress="return numbersonly(event);" onfocus="this.select();"
                                            style="width: 88%; text-align: right;" />
                                    </td>
                                    <td style="width: 8%; text-align: right;">
                                        <input type="text" class="NumOnly" id="txtReorderMin" runat="server" value='<%# If(Convert.ToInt32(Int(Container.DataItem("MINROL"))) <> 0, Convert.ToInt32(Int(Container.DataItem("MINROL"))), "")%>'
                                            onkeypress="return numbersonly(event);" onfocus="this.select();"
                                            style="width: 88%; text-align: right;" />
                                    </td>
                                    <td style="width: 8%; text-align: right;">
                                        <input type="text" id="txtReorderMedium" runat="server" value='<%# If(Convert.ToInt32(Int(Container.DataItem("MEDROL"))) <> 0, Convert.ToInt32(Int(Container.DataItem("MEDROL"))), "")%>'
                                            onkeypress="return numbersonly(event);" onfocus="this.select();" style="width: 88%;
                                            text-align: right;" />
                                    </td>
                                    <td style="width: 8%; text-align: right; padding-right: 10px;">
                                        <input type="text" id="txtReorderMax" runat="server" value='<%# If(Convert.ToInt32(Int(Container.DataItem("MAXROL"))) <> 0, Convert.ToInt32(Int(Container.DataItem("MAXROL"))), "")%>'
                                            onkeypress="return numbersonly(event);" onfocus="this.select();" style="width: 88%;
                                            text-align: right;" />
                                    </td>
                                </tr>
                            </ItemTemplate>
                            <FooterTemplate>
                                </tbody> </table>
                            </FooterTemplate>
                        </asp:Repeater>
                        <asp:Button ID="btSave" Style="display: none;" runat="server" ApplyStyleSheetSkin="true"
                            CssClass="NewButton" Text="Save [Alt+S]" ToolTip="Save" />
                        <asp:Button ID="btnClose" Style="height: 30px; width: 100px;" runat="server" ApplyStyleSheetSkin="true"
                            CssClass="NewButton" Text="Cancel [Alt+L]" ToolTip="Cancel" AccessKey="L" />
                        <asp:Button ID="btnWindowClose" Style="width: 100px; height: 30px;" runat="server"
                            ApplyStyleSheetSkin="true" CssClass="NewButton" Text="Close [Alt+O]" ToolTip="Close"
                            AccessKey="O" />
                    </div>
                </div>
                <div class="cssNoContent" id="infodiv" style="margin-top: 59px; display: none">
                    No Data Found !
                </div>
                <input type="hidden" id="hdnCategoryCode" runat="server" />
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
    </form>
</body>
</html>
