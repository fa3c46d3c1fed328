<%@ Page Title="" Async="true" Language="vb" AutoEventWireup="false" MasterPageFile="~/ClientLibraryMasterPage.Master"
    CodeBehind="host.aspx.vb" Inherits="hosts_host" %>

<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<%@ MasterType VirtualPath="~/ClientLibraryMasterPage.Master" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">

    <!-- CollapsiblePanel extender -->
    <telerik:RadCodeBlock ID="RadCodeBlock1" runat="server">

        <div id="content" style="min-height: 540px;">
            <div id="contentShortWide">

                <script>
                    // Used for big browser screens, this will set a smaller padding on the left and right of the screen
                    // This is to allow for more real-estate for displaying more columns when available
                    if (screen.width >= 1920) {
                        document.getElementById("contentShortWide").id = 'content';
                    }
                </script>

                <div class="MainContainerHeader">

                    <telerik:RadPane
                        ID="RadPane5" runat="server" Scrolling="None" Height="33px" BorderStyle="None"
                        BorderWidth="0">
                        <div class="CollapsablePanelHeader">
                            <asp:Panel ID="SearchYourDocumentsPanel" runat="server"
                                CssClass="panelTitleBoxCollapsable">
                                Search Your Documents

                                    <div id="FilterDiv" runat="server" style="float: right; padding-right: 5px;">
                                    </div>

                                <div style="float: right; padding-right: 5px;">
                                    <asp:ImageButton ID="AddDocumentImageButton" runat="server" ImageAlign="AbsMiddle"
                                        ImageUrl="~/images/icon_add.png" PostBackUrl="~/hosts/hosts.aspx?action=addnewdocument" />
                                </div>

                                <div style="float: right; padding-right: 5px;">
                                    <asp:ImageButton ID="ViewLogsImageButton" runat="server" ImageAlign="AbsMiddle" ImageUrl="~/images/view_logs.png"
                                        OnClick="ViewLogsImageButton_click"
                                        PostBackUrl="~/logs.aspx?str=2" ToolTip="View Document Logs" />
                                </div>

                                <div style="float: right; padding-left: 15px; padding-right: 15px;">
                                    <span class="TextFilterContainer" style="float: right;">
                                        <asp:TextBox ID="FilterTextBox" CssClass="searchTextbox" runat="server" placeholder="search document risk..."
                                            AutoPostBack="True"></asp:TextBox>
                                    </span>
                                </div>

                            </asp:Panel>
                        </div>


                    </telerik:RadPane>
                </div>

                <div class="padding">
                    <asp:Panel ID="GridViewPanel" runat="server" DefaultButton="FilterButton">
                        <telerik:RadSplitter ID="RadWindowManager1" runat="server" Orientation="Vertical" Width="100%">

                            <telerik:RadPane
                                ID="RadPane1" runat="server" Scrolling="None" Height="52px" BorderStyle="None"
                                BorderWidth="0">
                                <telerik:RadSplitter ID="RadSplitter1" runat="server">

                                    <telerik:RadPane ID="RadPane2" runat="server" BorderSize="0">

                                        <span class="filter">Filter 
                                            <telerik:RadComboBox ID="FilterRadComboBox" runat="server"
                                                DropDownAutoWidth="Enabled"
                                                EmptyMessage="Filter"
                                                OnSelectedIndexChanged="FilterRecords"
                                                AutoPostBack="True">
                                                <Items>
                                                    <telerik:RadComboBoxItem Text="All" Value="0" />
                                                </Items>
                                                <Items>
                                                    <telerik:RadComboBoxItem Text="Shared" Value="1" />
                                                </Items>
                                                <Items>
                                                    <telerik:RadComboBoxItem Text="Personal" Value="2" />
                                                </Items>
                                            </telerik:RadComboBox></span>

                                        <asp:PlaceHolder runat="server" ID="pageSizePlaceholder1"></asp:PlaceHolder>

                                        <asp:CustomValidator
                                            ID="CustomValidator1"
                                            OnServerValidate="TextFilterValidation"
                                            runat="server"
                                            ValidationGroup="2"
                                            Display="None"
                                            ForeColor=""></asp:CustomValidator>

                                        <asp:ValidationSummary ID="ValidationSummary1" runat="server" ShowMessageBox="true" ShowSummary="false"
                                            ValidationGroup="2" />

                                        <asp:RegularExpressionValidator
                                            ID="FilterTextboxValidator"
                                            ControlToValidate="FilterTextBox"
                                            ValidationGroup="1"
                                            ValidationExpression="^[a-zA-Z0-9.\s]*$"
                                            Enabled="true"
                                            EnableClientScript="false"
                                            Display="Dynamic"
                                            SetFocusOnError="True"
                                            ErrorMessage="Risk Value Can Only Contain Alphanumeric Characters Or Fullstops"
                                            runat="server" />


                                    </telerik:RadPane>

                                </telerik:RadSplitter>

                            </telerik:RadPane>

                        </telerik:RadSplitter>

                    </asp:Panel>

                    </td>
                </div>
            </div>

            <br /><br />

            <div class="homePageTitle" style="height: 32px;">
                <div class="HomePageHeader" style="height: 27px !important; padding-top: 5px;">
                <asp:Image ID="Image2" runat="server" ImageUrl="~/images/black-copy-16.png" ImageAlign="Baseline" style="padding-left: 3px;" />&nbsp;Documents
                </div>
            </div>

            <div class="yesGrid" id="divHostDocumentGrid" style="margin-left: 15px; margin-right: 15px; position: relative;"
                runat="server">
                <telerik:RadGrid ID="HostDocumentGrid"
                    runat="server" GridLines="None"
                    AutoGenerateColumns="False"
                    CellSpacing="0"
                    Skin="Metro"
                    AllowAutomaticDeletes="false"
                    AllowAutomaticUpdates="false"
                    AllowAutomaticInserts="false"
                    AllowFilteringByColumn="true"
                    AllowPaging="true" PageSize="15" AllowSorting="true" ShowGroupPanel="false">
                    <GroupingSettings ShowUnGroupButton="False" CollapseAllTooltip="Collapse all groups"></GroupingSettings>
                    <ClientSettings AllowKeyboardNavigation="True" ReorderColumnsOnClient="True" AllowColumnsReorder="True">
                        <Scrolling AllowScroll="False" SaveScrollPosition="False" />
                        <Selecting AllowRowSelect="True" />
                        <Resizing AllowColumnResize="True" EnableRealTimeResize="True" AllowRowResize="False" ResizeGridOnColumnResize="True" />
                    </ClientSettings>
                    <MasterTableView TableLayout="Fixed" ShowFooter="true" DataKeyNames="DocumentID">
                        <FooterStyle Wrap="False" />
                        <PagerStyle Mode="NextPrevAndNumeric" Position="Bottom" AlwaysVisible="true" />
                        <Columns>

                            <telerik:GridTemplateColumn UniqueName="ActionsColumn" HeaderText="Actions" AllowFiltering="false" HeaderStyle-HorizontalAlign="Center"
                                ItemStyle-HorizontalAlign="Left" HeaderStyle-Width="60px" ItemStyle-Width="60px" >

                                <ItemTemplate>
                                    <telerik:RadMenu ID="RadMenu1" runat="server" ClickToOpen="true" Skin="Metro" OnItemClick="RadMenu1_ItemClick" BackColor="Transparent"
                                        BorderColor="Transparent" ForeColor="Transparent" OnClientItemClicking="onGridMenuClicked" style="padding-left: 15px; z-index: 10;">
                                        <Items>
                                            <telerik:RadMenuItem PostBack="false" Style="height: 18px; margin-top: -2px; cursor: pointer;"
                                                ImageUrl="~/images/action3.png" HoveredImageUrl="~/images/action3_hover.png" ExpandedImageUrl="~/images/action3_expanded.png" Value="RootMenu">
                                                <GroupSettings OffsetX="1" OffsetY="2" />
                                                <Items>
                                                    <telerik:RadMenuItem FocusedCssClass="BaseColor" style="cursor: pointer;" Text="Delete" ImageUrl="~/images/black-delete-16.png"></telerik:RadMenuItem>
                                                    <telerik:RadMenuItem FocusedCssClass="BaseColor" style="cursor: pointer;" Text="Download Document" ImageUrl="~/images/black-download-16.png"></telerik:RadMenuItem>
                                                    <telerik:RadMenuItem FocusedCssClass="BaseColor" style="cursor: pointer;" Text="Edit Properties" ImageUrl="~/images/black-edit-16.png"></telerik:RadMenuItem>
                                                    <telerik:RadMenuItem FocusedCssClass="BaseColor" style="cursor: pointer;" Text="Upload Updated Document" ImageUrl="~/images/black-upload-16.png"></telerik:RadMenuItem>

                                                </Items>
                                            </telerik:RadMenuItem>

                                        </Items>
                                        <ExpandAnimation Duration="1"></ExpandAnimation>
                                        <CollapseAnimation Duration="1"></CollapseAnimation>
                                    </telerik:RadMenu>
                                </ItemTemplate>

                            </telerik:GridTemplateColumn>


                            <telerik:GridTemplateColumn DataField="DocumentID" UniqueName="DocumentID" SortExpression="DocumentID"
                                HeaderText="DocumentID" DataType="System.Int32" HeaderStyle-Width="90px" ItemStyle-Width="90px"
                                HeaderStyle-HorizontalAlign="Center" ItemStyle-HorizontalAlign="Center"  Visible="False"
                                HeaderStyle-ForeColor="#ff3333" ItemStyle-ForeColor="#ff3333">

                                <ItemTemplate><%#Eval("DocumentID")%></ItemTemplate>
                                <ItemStyle />

                            </telerik:GridTemplateColumn>

                            <telerik:GridTemplateColumn DataField="DocumentName" UniqueName="DocumentName" SortExpression="DocumentName"
                                HeaderText="Document Name" DataType="System.String" AutoPostBackOnFilter="True" CurrentFilterFunction="Contains">

                                <ItemTemplate>
                                    <asp:Image ID="DocumentImage" ImageUrl='<%# Passwordstate.Common.ReturnFileTypeImage(Eval("DocumentName")) %>' style="margin-bottom: -1px; width: 14px; height: 14px;"
                                                    runat="server" BorderWidth="0" />
                                    <asp:LinkButton runat="server" ID="LinkButton1" CssClass="GridHyperlink" CommandName="OpenDocument" CommandArgument='<%#HttpUtility.HtmlEncode(Eval("DocumentID").ToString()) %>'><%#HttpUtility.HtmlEncode(Eval("DocumentName")) %></asp:LinkButton>

                                </ItemTemplate>
                            </telerik:GridTemplateColumn>

                            <telerik:GridTemplateColumn UniqueName="DocumentDescription" DataField="DocumentDescription" SortExpression="DocumentDescription" AutoPostBackOnFilter="True" CurrentFilterFunction="Contains"
                                HeaderText="Description" HeaderStyle-HorizontalAlign="Left" ItemStyle-HorizontalAlign="Left">
                                <ItemTemplate>
                                    <%# IIf(HttpUtility.HtmlEncode(DataBinder.Eval(Container.DataItem, "DocumentDescription").ToString()) = "", "&nbsp;", HttpUtility.HtmlEncode(Eval("DocumentDescription").ToString())) %>
                                </ItemTemplate>
                            </telerik:GridTemplateColumn>


                            <telerik:GridTemplateColumn UniqueName="DocumentFolder" DataField="DocumentFolder" SortExpression="DocumentFolder" AutoPostBackOnFilter="True" CurrentFilterFunction="Contains"
                                HeaderText="Folder" ItemStyle-HorizontalAlign="Left" ItemStyle-Width="175px" HeaderStyle-Width="175px">
                                <ItemTemplate>
                                    <asp:Literal runat="server" Text='<%# Convert.ToString(IIf(HttpUtility.HtmlEncode(DataBinder.Eval(Container.DataItem, "DocumentFolder").ToString()) = "", "&nbsp;", HttpUtility.HtmlEncode(Eval("DocumentFolder").ToString()))) %>'></asp:Literal>
                                </ItemTemplate>
                            </telerik:GridTemplateColumn>

                        </Columns>
                    </MasterTableView>
                    <HeaderStyle Font-Bold="True" />
                </telerik:RadGrid>
            </div>
        </div>

        <asp:ObjectDataSource ID="HostDocuments1" runat="server" TypeName="PasswordManager.PrimarySqlDataSource" OldValuesParameterFormatString="{0}"
            SelectMethod="GetHostDocuments">
            <SelectParameters>
                <asp:SessionParameter Name="Filter" SessionField="HostFilterValue" DefaultValue="" Type="String" />
                <asp:SessionParameter Name="SortExpression" SessionField="HostSortExpression" DefaultValue="" Type="String" />
                <asp:SessionParameter Name="FilterForLastAccessed" SessionField="HostFilterLastAccessed" DefaultValue="0" Type="Int32" />
            </SelectParameters>
        </asp:ObjectDataSource>

        <asp:Button ID="PrivacyViewerButton" runat="server" OnClick="PrivacyViewerButton_Click" Style="visibility: hidden;" />
        <asp:HiddenField ID="PrivacyViewerButtonHidden" runat="server" />
        <asp:HiddenField ID="IDofRecordToLoad" runat="server" />
        <asp:HiddenField ID="HostForeColor" runat="server" />
    </telerik:RadCodeBlock>

</asp:Content>
