<%@ Page Language="VB" MasterPageFile="~/defaultresponsive.master" AutoEventWireup="false" Inherits="hosts_host"
    EnableEventValidation="false" ValidateRequest="false" EnableViewState="true" EnableViewStateMac="false" CodeFile="host.aspx.vb" Debug="True" %>

<asp:Content ID="Content2" runat="server" ContentPlaceHolderID="head">
</asp:Content>

<asp:Content ID="Content1" runat="server" ContentPlaceHolderID="navBar">

    <telerik:RadSkinManager ID="RadSkinManager1" ShowChooser="true" VisibleWhenEmpty="false" runat="server">
        <Skins>
            <telerik:SkinInfo Text="Metro" Value="Metro" />
            <telerik:SkinInfo Text="Black" Value="Black" />
        </Skins>
    </telerik:RadSkinManager>
    <link href="/css/host.css" rel="stylesheet" type="text/css" />
    <link href="css/ddlevelsfiles/ddlevelsmenu-base.css" rel="stylesheet" type="text/css" />
    <link href="css/ddlevelsfiles/ddlevelsmenu-topbar.css" rel="stylesheet" type="text/css" />
    <link href="css/ddlevelsfiles/ddlevelsmenu-sidebar.css" rel="stylesheet" type="text/css" />
    <style type="text/css">
        #hostMetricsDiv .item-box { width: 23%; margin: 0 1% 1% 1%; }
        #hostMetricsDiv .item { padding: 12px; height: 66px; vertical-align: middle; }
        #hostMetricsDiv .item .icon { float: left; width: 25%; height: 66px; }
        #hostMetricsDiv .item .icon span { margin-top: 14px !important; }
        #hostMetricsDiv .item .label { font-size: 2.0em; font-family: Arial,Sans-serif; margin-top: 2px; margin-bottom: -10px; color: #f9f9f9; }
    </style>
</asp:Content>

<asp:Content ID="Content3" runat="server" ContentPlaceHolderID="body">

    <div id="GridContainer">
        <div id="hostMetricsDiv" runat="server" visible="false"></div>
        <div id="ExternalLinksGridOptions" style="margin-top: 18px;">
            <telerik:RadAjaxPanel ID="ExternalLinksPanel" runat="server">
                <telerik:RadGrid ID="RadGrid2" runat="server" AllowPaging="True" AllowSorting="True" Skin="Metro" AutoGenerateColumns="False" AllowColumnResize="True" PageSize="10" ShowStatusBar="True" EnableLinqExpressions="false">
                    <MasterTableView DataKeyNames="LinkID,Description" ClientDataKeyNames="LinkID,Description" PagerStyle-Mode="NextPrev">
                        <Columns>
                            <telerik:GridTemplateColumn DataType="System.Int32" UniqueName="LinkID" DataField="LinkID" SortExpression="LinkID" HeaderText="LinkID" HeaderStyle-Width="90px" ItemStyle-Width="90px" ItemStyle-HorizontalAlign="Center" HeaderStyle-HorizontalAlign="Center" Visible="false">
                                <ItemTemplate><%#Eval("LinkID")%></ItemTemplate>
                            </telerik:GridTemplateColumn>
                            <telerik:GridTemplateColumn UniqueName="URL" SortExpression="URL" HeaderText="URL" DataField="URL" HeaderStyle-HorizontalAlign="Left"
                                ItemStyle-HorizontalAlign="Left" AutoPostBackOnFilter="true" CurrentFilterFunction="Contains">
                                <ItemTemplate>
                                    <a href="javascript: MM_openBrWindow('<%# System.Web.HttpUtility.JavaScriptStringEncode(Convert.ToString(Eval("URL"))).Replace("%", "\u0025")%>');" class="GridHyperlink" onmouseover="status=''; return true;">
                                        <%#IIf(System.Web.HttpUtility.HtmlEncode(DataBinder.Eval(Container.DataItem, "URL").ToString()) Is DBNull.Value Or System.Web.HttpUtility.HtmlEncode(DataBinder.Eval(Container.DataItem, "URL").ToString()) = "", "&nbsp;", System.Web.HttpUtility.HtmlEncode(Eval("URL")))%></a>
                                </ItemTemplate>
                            </telerik:GridTemplateColumn>

                            <telerik:GridTemplateColumn UniqueName="Description" DataField="Description" SortExpression="Description"
                                HeaderText="Description" DataType="System.String" AutoPostBackOnFilter="true" CurrentFilterFunction="Contains">
                                <ItemTemplate>
                                    <%#IIf(System.Web.HttpUtility.HtmlEncode(DataBinder.Eval(Container.DataItem, "Description").ToString()) = "", "&nbsp;", System.Web.HttpUtility.HtmlEncode(Eval("Description").ToString()))%>
                                </ItemTemplate>
                            </telerik:GridTemplateColumn>

                        </Columns>
                    </MasterTableView>
                    <GroupingSettings CaseSensitive="false" />
                    <ClientSettings AllowColumnsReorder="True" ReorderColumnsOnClient="False" ColumnsReorderMethod="Reorder"
                        EnableRowHoverStyle="True">
                        <Selecting AllowRowSelect="False" />
                        <Resizing AllowResizeToFit="true" AllowColumnResize="true" AllowRowResize="false" ResizeGridOnColumnResize="false"
                            ClipCellContentOnResize="false" EnableRealTimeResize="false" />
                    </ClientSettings>
                    <FilterMenu Skin="Metro" EnableTheming="True">
                        <CollapseAnimation Type="OutQuint" Duration="200"></CollapseAnimation>
                    </FilterMenu>
                </telerik:RadGrid>
            </telerik:RadAjaxPanel>

            <div style="margin-top: 8px; margin-bottom: 10px;">
                <asp:LinkButton ID="AddLinkButton" runat="server" CssClass="stLink" CausesValidation="false" OnClientClick="AddNewExternalLink(); return false;">Add Link</asp:LinkButton>&nbsp;|&nbsp;
                <div id="ResetGridContainer" runat="server">
                    <telerik:RadComboBox ID="GridActionsComboBox2" Skin="Metro" Width="160px" runat="server" OnClientSelectedIndexChanging="GridActionsIndexChanging" AutoPostBack="True">
                        <Items>
                            <telerik:RadComboBoxItem Text="Grid Layout Actions..." Font-Italic="true"></telerik:RadComboBoxItem>
                            <telerik:RadComboBoxItem Text="Save Grid Layout" Value="Save" ImageUrl="/images/black-save-16.png"></telerik:RadComboBoxItem>
                            <telerik:RadComboBoxItem Text="Reset to 10 Records" Value="10" ImageUrl="/images/black-bars-10-16.png"></telerik:RadComboBoxItem>
                            <telerik:RadComboBoxItem Text="Reset to 20 Records" Value="20" ImageUrl="/images/black-bars-20-16.png"></telerik:RadComboBoxItem>
                            <telerik:RadComboBoxItem Text="Reset to 30 Records" Value="30" ImageUrl="/images/black-bars-30-16.png"></telerik:RadComboBoxItem>
                            <telerik:RadComboBoxItem Text="Reset to 40 Records" Value="40" ImageUrl="/images/black-bars-40-16.png"></telerik:RadComboBoxItem>
                            <telerik:RadComboBoxItem Text="Reset to 50 Records" Value="50" ImageUrl="/images/black-bars-50-16.png"></telerik:RadComboBoxItem>
                            <telerik:RadComboBoxItem Text="Reset to All Records" Value="0" ImageUrl="/images/black-bars-all-16.png"></telerik:RadComboBoxItem>
                        </Items>
                    </telerik:RadComboBox>
                    </div>
            </div>
        </div>
        <div style="margin-top: 300px;">
        </div>
    </div>

</asp:Content>
