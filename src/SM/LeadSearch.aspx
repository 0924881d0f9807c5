<%@ Page Language="VB" EnableEventValidation="true" AutoEventWireup="false" CodeFile="LeadSearch.aspx.vb" Inherits="LeadSearch"
    EnableViewState="True" %>

<%@ Import Namespace="System.Web.UI" %>
<%@ Import Namespace="System.Web.Services.Description" %>
<%@ Import Namespace="System.Web.UI.WebControls" %>
<html>
<head>
    <link rel="stylesheet" type="text/css" href="../node_modules/jquery-ui/dist/themes/base/jquery-ui.min.css" />
    <script type="text/javascript" src="../node_modules/jquery/dist/jquery.min.js"></script>
    <script type="text/javascript" src="../node_modules/jquery-ui/dist/jquery-ui.min.js"></script>
    <script type="text/javascript" src="../Scripts/LeadSearch.js"></script>
    <style type="text/css">
        body
        {
            background-color: #fff;
            background: none;
        }
    </style>
</head>
<body>
    <form id="frmPatientSearch" runat="server">
        <asp:ScriptManager ID="ScriptManger1" runat="server">
        </asp:ScriptManager>
        <asp:UpdateProgress ID="UpdateProgess1" runat="server">
            <ProgressTemplate>
                <div class="divLoadStatus" style="top: -30px;">
                    Processing.. Please Wait...
                </div>
            </ProgressTemplate>
        </asp:UpdateProgress>
        <div id="SummaryDiv" style="width: 100%; margin-top: 0px; height: 530px; padding: 3px; overflow: hidden; box-sizing: border-box;">
            <input type="hidden" id="hidHeight" runat="server" />
            <asp:UpdatePanel ID="UpdatePanel1" runat="server" UpdateMode="Conditional">
                <ContentTemplate>
                    <div id="PatientSearch" runat="server" class="InnTable" style="width: 100%;box-sizing: border-box;height: 60px;">
                        <div class="input_div" style="margin-top: 14px; width: 15%">
                            <p>
                                <asp:DropDownList CssClass="NewText Mandatoryinpage" AutoPostBack="True" name="cmbEnqFr" size="1"
                                    ID="cmbEnqFr" runat="server" Style="padding: 5px;">
                                    <asp:ListItem Value="0">Select</asp:ListItem>
                                    <asp:ListItem Value="P">Self</asp:ListItem>
                                    <asp:ListItem Value="O">Others</asp:ListItem>
                                </asp:DropDownList>
                            </p>
                        </div>
                        <div class="input_div" style="margin-top: 14px; width: 15%">
                            <input type="text" class="input_single " name="txtPatientID" id="txtPatientID" autofocusvalue=""
                                placeholder="Patient ID" runat="server" maxlength="10" />
                        </div>
                        <div class="input_div" style="margin-top: 14px; width: 30%">
                            <input type="text" class="input_single" name="txtPatientName" id="txtPatientName"
                                placeholder="3 characters are needed" value="" runat="server" maxlength="100" />
                            </p>
                        </div>
                        <div class="input_div" style="margin-top: 14px; width: 24%">
                            <input type="text" class="input_single" name="txtLeaddate" id="txtLeaddate" value=""
                                placeholder="Lead Date" runat="server" maxlength="10" />
                            </div>
                            <div class="input_div" style="margin-top: 14px; width: 24%">
                                <p>
                                </p>
                                <input type="hidden" id="hdnpage" runat="server" />
                                <asp:Button ID="btnPatientSearch" runat="server" CssClass="NewButton" AccessKey="R"
                                    Text="Search[Alt+R]" ToolTip="Search Lead" Style="height: 30px; min-width: 100px;"
                                    UseSubmitBehavior="True" />
                                <button id="btnClear" runat="server" type="button" tooltip="Clear" accesskey="C" class="NewButton"
                                    style="height: 30px; min-width: 100px; margin-left: 1%;">
                                    Clear [Alt+C]</button>
                        </div>
                    </div>
                    <!--End of Search Div-->
                    <div id="SearchListDiv" runat="server" style="margin-top: 22px; height: calc(100vh - 125px);
                        overflow: auto; box-sizing: border-box; width: 100%; padding: 0px;" class="LGBorder">

                        <asp:GridView ID="grdPatients" runat="server" CssClass="CommonTable dataTable grdPatient"
                            Style="margin-top: 0px;" BorderStyle="None" CellSpacing="0" CellPadding="0" AllowPaging="True"
                            AutoGenerateColumns="False" Width="100%" PageSize="10" GridLines="None" ShowHeaderWhenEmpty="true">
                            <RowStyle Height="22px" />
                            <AlternatingRowStyle Height="22px" />
                            <PagerSettings Mode="NumericFirstLast" FirstPageText="First" NextPageText="Next" PreviousPageText="Prev."
                                LastPageText="Last" />
                            <PagerStyle CssClass="pgr" />
                            <Columns>
                                <asp:TemplateField HeaderText="Sl#" HeaderStyle-HorizontalAlign="Left">
                                    <ItemTemplate>
                                        <%# Convert.ToString(Container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture)%>
                                    </ItemTemplate>
                                </asp:TemplateField>
                                <asp:BoundField DataField="LDD_DATE" HeaderText="Lead Date" HeaderStyle-HorizontalAlign="Left"
                                    ItemStyle-HorizontalAlign="Left" />
                                <asp:BoundField DataField="ldc_no" HeaderText="Lead#" HeaderStyle-HorizontalAlign="Left"
                                    ItemStyle-HorizontalAlign="Left" />
                                <asp:BoundField DataField="LeadFor" HeaderText="Lead For" HeaderStyle-HorizontalAlign="Left"
                                    ItemStyle-HorizontalAlign="Left" />
                                <asp:BoundField DataField="PTNO" HeaderText="Patient ID" HeaderStyle-HorizontalAlign="Left"
                                    ItemStyle-HorizontalAlign="Left" />
                                <asp:BoundField DataField="REFPTNO" HeaderText="Reffered Patient ID" HeaderStyle-HorizontalAlign="Left"
                                    ItemStyle-HorizontalAlign="Left" />
                                <asp:TemplateField HeaderText="Patient Name" HeaderStyle-HorizontalAlign="Left" ItemStyle-CssClass="PInfoTd"
                                    ItemStyle-HorizontalAlign="Left">
                                    <ItemTemplate>
                                        <input id="hdnldcslno" type="hidden" runat="server" value='<%# Convert.ToString(Eval("LDC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)%>'
                                            data-ldcslno='<%# Convert.ToString(Container.DataItem("LDC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)%>' />
                                       <input id="LDC_SLNO" type="hidden" data-ldcslno='<%# Convert.ToString(Eval("LDC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)%>' class="noclass" />
                                        <asp:Label ID="LDC_PTNAME" runat="server" Text='<%# System.Web.HttpUtility.HtmlEncode(Convert.ToString(Eval("SAC_ALIAS").ToString().Replace(".", "") & ". " & Eval("LDC_PTNAME"), System.Globalization.CultureInfo.CurrentCulture))%>'
                                            title='<%# Convert.ToString(Eval("SAC_ALIAS").ToString().Replace(".", "") & ". " & Eval("LDC_PTNAME"), System.Globalization.CultureInfo.CurrentCulture)%>'
                                            CssClass="spnPatientName"></asp:Label>
                                    </ItemTemplate>
                                </asp:TemplateField>
                                <asp:BoundField DataField="LDC_TITLE" HeaderText="LeadTitle" HeaderStyle-CssClass="Title"
                                    ItemStyle-CssClass="Title" HeaderStyle-HorizontalAlign="Left" ItemStyle-HorizontalAlign="Left" />
                                <asp:BoundField DataField="LDC_DESC" HeaderText="Description" HeaderStyle-HorizontalAlign="Left"
                                 HeaderStyle-CssClass="Description" ItemStyle-CssClass="Description" ItemStyle-HorizontalAlign="Right" />
                                <asp:BoundField DataField="USERNAME" HeaderText="User" HeaderStyle-HorizontalAlign="Left" ItemStyle-CssClass="UserName"
                                 HeaderStyle-CssClass="UserName"  ItemStyle-HorizontalAlign="Left" />
                            </Columns>
                        </asp:GridView>
                    </div>
                    
                    <div style="display: none;">
                        <div id="divTransHistory">
                        </div>
                    </div>
                </ContentTemplate>
                <Triggers>
                    <asp:AsyncPostBackTrigger ControlID="btnPatientSearch" EventName="Click" />
                    <asp:AsyncPostBackTrigger ControlID="btnClear" EventName="ServerClick" />
                </Triggers>
            </asp:UpdatePanel>

        </div>

    </form>
</body>
</html>
