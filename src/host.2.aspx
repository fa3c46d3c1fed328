<%@  Title="Hosts" Language="VB" MasterPageFile="~/MasterPage.master" AutoEventWireup="false" Inherits="hosts_host" CodeFile="host.aspx.vb" %>
<%@ MasterType VirtualPath="~/MasterPage.master" %>

<%@ Import Namespace="System.Data" %>
<%@ Import Namespace="System.Data.SqlClient" %>
<%@ Import Namespace="System.Net.Mail" %>
<%@ Import Namespace="System.IO" %>
<%@ Import Namespace="Microsoft.VisualBasic" %>
<%@ Import Namespace="System.Web" %>

<asp:Content ContentPlaceHolderID="MasterHeaderScriptPlaceHolder" runat="server">
    <script type="text/javascript" src="../js/jquery.min.js"></script>
    <script type="text/javascript" src="../js/jquery-ui.min.js"></script>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="MasterContentPlaceHolder" runat="Server">

        <!-- Page Content -->
        <div class="container-fluid">

            <!-- Page Heading -->
            <div class="row">
                <div class="col-sm-12">
                    <div class="page-header" style="margin-top: 4px; margin-bottom: 0px; float: left;">
                        <h3><a href="#" class="sidebar-toggle" style="text-decoration: none; float: left; padding-right: 2px; color:inherit;">
                            </a><asp:Label ID="PageTitle" runat="server" /></h3>
                    </div>
                    <ol class="breadcrumb" style="margin-bottom: 0px; margin-top: 25px;">
                        <li><i class="fa fa-home"></i>  <a href="login.aspx?logout=true">Login</a></li>
                        <li><a href="search.aspx">Search</a></li>
                        <li style="display:none;"><a href="#" id="NavResultsLink">Results</a></li>
                        <li class="fa-bold">Current: <%=SiteTitle + PageTitle.Text%></li>
                    </ol>
                </div>    
                <div class="col-sm-12">
                    <asp:PlaceHolder ID="MessagePlaceHolder" runat="server" />
                </div>            
            </div>
            <!-- /.row -->
            <div class="row">
                <div class="col-sm-10">
                    <div class="panel panel-default">                     
                        <div class="panel-heading" style="min-height:48px;">
                            <div style="display:inline;float:left;margin-top:14px;"><h4><strong>Host Information</strong></h4></div>
                            <div id="FormResetToolbar" class="pull-right">
                                <asp:Button type="button" ID="ResetButton" runat="server" Text="Reset" class="btn btn-sm" ToolTip="Reset to current host" UseSubmitBehavior="False" data-toggle="modal" data-target="" />
         
                                <button type="button" class="btn btn-sm dropdown-toggle" data-toggle="dropdown" aria-haspopup="true" aria-expanded="false" style="margin-left: -1px; margin-right: 10px;">
                                    <span class="caret"></span>
                                    <span class="sr-only">Toggle Dropdown</span>
                                </button>
                                <ul class="dropdown-menu">
                                    <li><asp:LinkButton ID="ResetLink" data-toggle="modal" data-target="" runat="server" Text="Reset" /></li>
                                </ul>  
                                <asp:Button type="button" ID="SaveButton" runat="server" Text="Save" class="btn btn-primary btn-sm" ToolTip="Save current host" data-toggle="modal" data-target="#save" />
                                <button type="button" class="btn btn-primary btn-sm dropdown-toggle" data-toggle="dropdown" aria-haspopup="true" aria-expanded="false" style="margin-left: -1px;">
                                    <span class="caret"></span>
                                    <span class="sr-only">Toggle Dropdown</span>
                                </button>
                                <ul class="dropdown-menu">
                                    <li>
                                        <a data-toggle="modal" data-target="#save">Save</a>
                                    </li>
                                </ul>

                            </div>
                        </div>
                        <div id="SearchPanel" class="panel-body" style="background-color: #f7f7f7;">
                            <div class="dataTable_wrapper">

                                <table class="table table-striped table-hover">
                            <tbody>
                                <asp:PlaceHolder ID="DeactivatedPlaceHolder" runat="server" Visible="false">
                                    <tr>
                                        <td colspan="2" class="bg-danger">
                                            <div style="width: 100%; padding-left: 6px; text-align: center">
                                                <asp:Label runat="server" ID="DeactivationMessageLabel">This host has been deactivated.</asp:Label>
                                            </div>
                                        </td>
                                    </tr>
                                </asp:PlaceHolder>
                                        <tr class="active">
                                            <td style="width: 124px; padding-top: 6px;" colspan="2">
                                                <label class="control-label" for="HostName">Name</label>
                                            </td>
                                        </tr>

                                        <tr class="active">
                                            <td colspan="2">
                                                <asp:TextBox ID="HostName" runat="server" class="form-control text-uppercase" placeholder="Host name" aria-describedby="HostNameAddon" MaxLength="128" />
                                                <input type="button" ID="ValidateHostNameButton" title="Check for e-mail address" value="Check" onclick="HostNameValidation()" style="position:absolute; top:4px; right:7px; display:none;border:none;color:#2c9cdd;" />                                                
                                            </td>
                                        </tr>
                                        <tr>
                                            <td colspan="2">
                                                <asp:PlaceHolder ID="HostNameMessagePlaceHolder" runat="server" />
                                            </td>
                                        </tr>
                                        <tr>
                                            <td colspan="2">
                                                <asp:RequiredFieldValidator
                                                    ID="HostNameRequired"
                                                    runat="server"
                                                    ErrorMessage="Required"
                                                    ControlToValidate="HostName"
                                                    SetFocusOnError="True" Display="None" />
                                                <asp:RegularExpressionValidator
                                                    ID="HostNameLength"
                                                    runat="server"
                                                    ErrorMessage="Exceeds maximum length"
                                                    ControlToValidate="HostName"
                                                    ValidationExpression="^[\s\S]{1,128}$"
                                                    SetFocusOnError="True" Display="None" />
                                                <asp:RegularExpressionValidator
                                                    ID="HostNameChars"
                                                    runat="server"
                                                    ErrorMessage="Contains invalid characters"
                                                    ControlToValidate="HostName"
                                                    ValidationExpression="^[a-zA-Z'.\s]{1,128}$"
                                                    SetFocusOnError="True" Display="None" />
                                            </td>
                                        </tr>

                                        <tr class="success">
                                            <td colspan="2">
                                                <div style="display: inline; float: left; margin-top: 6px;"><strong>Building</strong></div>
                                                <div style="display: inline; float: right;">
                                                    <asp:PlaceHolder ID="BuildingMessagePlaceHolder" runat="server" />
                                                </div>
                                            </td>
                                        </tr>
                                        <tr>
                                            <td colspan="2">
                                                <asp:TextBox ID="Building" MaxLength="255" CssClass="form-control" ValidationGroup="host" placeholder="Building" ToolTip="Spell out or use accepted abbreviation. Choose from list or create new." runat="server" />
                                            </td>
                                        </tr>
                                        <tr>
                                            <td colspan="2">
                                                <asp:RequiredFieldValidator
                                                    ID="BuildingRequired"
                                                    runat="server"
                                                    ErrorMessage="Required"
                                                    ControlToValidate="Building"
                                                    SetFocusOnError="True" Display="None" />
                                                <asp:RegularExpressionValidator
                                                    ID="BuildingLength"
                                                    runat="server"
                                                    ErrorMessage="Exceeds maximum length"
                                                    ControlToValidate="Building"
                                                    ValidationExpression="^[\s\S]{1,255}$"
                                                    SetFocusOnError="True" Display="None" />
                                                <asp:RegularExpressionValidator
                                                    ID="BuildingChars"
                                                    runat="server"
                                                    ErrorMessage="Contains invalid characters"
                                                    ControlToValidate="Building"
                                                    ValidationExpression="^[a-zA-Z'.\s]{1,255}$"
                                                    SetFocusOnError="True" Display="None" />
                                            </td>
                                        </tr>
                                        <tr>
                                            <td colspan="2" style="padding-top: 10px;">
                                                <div style="width: 100%; padding-left: 6px; text-align: center">
                                                    <i>If you need additional fields, use notes.<br />
                                                        Developers: Add to DB later.</i>
                                                </div>
                                            </td>
                                        </tr>
                                    </tbody>
                                </table>
                            </div>
                        </div>

                        <div class="panel-heading bg-primary" style="min-height: 48px;">
                            <div style="float:left; margin-top: 4px;">

                                    <div class="dropdown btn-group" style="margin-right: -1px;">
                                      <button type="button" class="btn btn-primary dropdown-toggle" id="EditMenu" data-toggle="dropdown" aria-haspopup="true" aria-expanded="false">
                                        <span id="EditMenuText">Properties</span>
                                        <span class="caret"></span>
                                      </button>
                                      <ul class="dropdown-menu" aria-labelledby="EditMenu">
                                        <li><a href="#ContactPlaceHolder" aria-controls="ContactPlaceHolder" onclick="LoadContacts()">Contact Information</a></li>
                                        <li><a href="#OSPlaceHolder" aria-controls="OSPlaceHolder" onclick="LoadHostOS()">Operating Systems</a></li>
                                        <li><a href="#VMHostPlaceHolder" aria-controls="VMHostPlaceHolder" onclick="LoadVMHosts()">Virtual Machines</a></li>
                                        <li><a href="#VMHostPlaceHolder" aria-controls="VMHostPlaceHolder" onclick="LoadVMHostNetwork()">Virtual Machine Network</a></li>
                                        <li><a href="#DocumentsPanel" aria-controls="DocumentsPanel" onclick="LoadSetContext(); LoadDocuments();">Documents</a></li>
                                      </ul>
                                    </div>

                            </div>
                                             
                            <div id="ButtonToolbar" style="float: right;">
                                <div id="ButtonToolbarGroup" class="btn-group mr-2" role="group" aria-label="First group">

                                </div>
                            </div>

                            <div id="Toolbar2" style="float: right;">

                            </div>                            
                        </div>

                        <div id="HostPanel" class="panel-body" style="background-color: #f7f7f7;">
                            
                                <div style="background-color: white;">
                                    <i class="fa fa-spinner fa-pulse"></i> Loading...                         
                                </div>       
                            
                        </div>

                        <!-- START HAS PROPERTIES -->
                        <asp:PlaceHolder ID="HostPropertyPlaceHolder" runat="server" Visible="false">

                            <div class="panel-heading" style="background-color: #337ab7;">
                                <asp:LinkButton ID="HostPropertyHeaderLink" runat="server" data-toggle="collapse" href="#HostPropertyPanel" aria-controls="HostPropertyPanel" aria-expanded="false" ClientIDMode="Static" OnClientClick="ExpandIcon('HostPropertyHeaderLink', 'HostPropertyIcon')"><h4 style="color:#fff;font-weight:bold;vertical-align:central;"><span id="HostPropertyIcon" class="fa fa-caret-right" style="margin-right:6px;" aria-hidden="true" />Has Properties</h4></asp:LinkButton>
                            </div>

                            <div id="HostPropertyPanel" class="panel-collapse collapse" role="tabpanel" aria-labelledby="HostPropertyHeaderLink">
                                <div class="panel-body" style="background-color: #f7f7f7;">
                                    <div>
                                            <i class="fa fa-spinner fa-pulse"></i> Loading...
                                    </div>
                                </div>
                            </div>

                        </asp:PlaceHolder>
                        <!-- END HAS PROPERTIES -->

                        <!-- START HOST IS -->
                        <asp:PlaceHolder ID="HostIsPlaceHolder" runat="server" Visible="false">

                            <div class="panel-heading" style="background-color: #337ab7;">
                                <asp:LinkButton ID="HostIsHeaderLink" runat="server" data-toggle="collapse" href="#HostIsPanel" aria-controls="HostIsPanel" aria-expanded="false" ClientIDMode="Static" OnClientClick="ExpandIcon('HostIsHeaderLink', 'HostIsIcon')"><h4 style="color:#fff;font-weight:bold;vertical-align:central;"><span id="HostIsIcon" class="fa fa-caret-right" style="margin-right:6px;" aria-hidden="true" />Host is a...</h4></asp:LinkButton>
                            </div>

                            <div id="HostIsPanel" class="panel-collapse collapse" role="tabpanel" aria-labelledby="HostIsHeaderLink">
                                <div class="panel-body" style="background-color: #f7f7f7;">
                                    <div>
                                            <i class="fa fa-spinner fa-pulse"></i> Loading...
                                    </div>
                                </div>
                            </div>

                        </asp:PlaceHolder>
                        <!-- END HOST IS -->
                        </div>
                
                </div>

                <div class="col-sm-2">
                    <div class="panel panel-default">
                        <div class="panel-heading bg-primary">
                            <div style="float:left;margin-top:10px;"><h4><strong>Timestamps</strong></h4></div>
                        </div>
                        <div class="panel-body">
                            <div id="TimePanel" class="dataTable_wrapper">
                            </div>
                        </div>                     
                    </div>                    
                </div>    
            </div>

            <!-- MODAL SECTION -->

            <!-- Modal - Reset -->
            <div class="modal fade" id="reset" role="dialog" tabindex="-1" aria-hidden="true" aria-labelledby="modalLabelDelete">
                    <div class="modal-dialog modal-default vertical-align-bottom">
                        <div class="modal-content">
                            <div class="modal-header">
                                <button type="button" class="close" data-dismiss="modal" aria-label="Reset Modal">
                                    <span aria-hidden="true">&times;</span>
                                </button>

                                <h4 class="modal-title" id="modalLabelDelete">Reset Form Changes</h4>
                            </div>
                            <div class="modal-body">
                                Are you sure you want to lose all changes? Changes to all panels will be removed.
                            </div>
                            <div class="modal-footer">                                
                                <asp:Button type="button" class="btn btn-danger btn-default btn-sm" ID="ResetModalButton" runat="server" data-dismiss="modal" Text="Reset" UseSubmitBehavior="False" OnClick="ResetAll_Click" />
                                <asp:Button type="button" class="btn btn-default btn-sm" data-dismiss="modal" runat="server" Text="Close" UseSubmitBehavior="False" />
                                
                            </div>
                        </div>
                    </div>
            </div>            

            <!-- Modal - Save -->
            <div class="modal fade" id="save" role="dialog" tabindex="-1" aria-hidden="true" aria-labelledby="modalLabelSave">
                <div class="modal-dialog modal-default vertical-align-top">
                    <div class="modal-content">
                        <div class="modal-header">
                            <asp:LinkButton runat="server" type="button" class="close" data-dismiss="modal" aria-label="Close">
                                <span aria-hidden="true">&times;</span>
                            </asp:LinkButton>
                            <h4 class="modal-title" id="modalLabelSave">Save Changes</h4>
                        </div>
                        <div class="modal-body">
                            <div class="form-group">
                                <label for="ChangeLogTextBox">Change Log</label> <span class="small"><i>(required for saving)</i></span>
                                <textarea class="form-control" id="ChangeLogTextBox" rows="3"></textarea>
                                <label>
                                    There must be changes to submit a change log. If only adding documents or contacts, no change log is necessary.
                                </label>
                            </div>
                        </div>
                        <div class="modal-footer">
                            <button type="button" class="btn btn-default btn-sm" data-dismiss="modal">Close</button>
                            <asp:Button type="button" class="btn btn-primary btn-default btn-sm" ID="SaveButtonPanels" runat="server" data-dismiss="modal" Text="Save" OnClick="SaveAllButton_Click" OnClientClick="return ChangeLogRequired()" UseSubmitBehavior="False" />
                        </div>
                    </div>
                </div>
            </div>
                
        </div>

        <!-- /.container-fluid -->
            
    <telerik:RadWindowManager ID="WindowManager2" runat="server" EnableShadow="true">
        <Windows>
            <telerik:RadWindow ID="SaveWarning" Modal="true" runat="server" Behaviors="Close" Skin="Metro" Width="400px" Height="120px"
                Title="Save Warning" VisibleStatusbar="false" ReloadOnShow="False" ShowContentDuringLoad="True" VisibleTitlebar="False">
                <ContentTemplate>
                    <div style="padding: 10px 10px 10px 10px;">                       
                        <p>Save all panels when saving the host.</p>                                               
                    </div>
                </ContentTemplate>
            </telerik:RadWindow>
        </Windows>
    </telerik:RadWindowManager>

    <telerik:RadWindowManager ID="WindowManager1" runat="server" EnableShadow="true">
        <Windows>
            <telerik:RadWindow ID="OSProp" Modal="true" runat="server" Behaviors="Close" Skin="Metro" Width="540px" Height="140px"
                Title="Operating System Warning" VisibleStatusbar="false" ReloadOnShow="False" ShowContentDuringLoad="True" VisibleTitlebar="False">
                <ContentTemplate>
                    <div style="padding: 10px 10px 10px 10px;">
                        <p><b>Server Operating System (3 version limit)</b><br><br>
                            <i>An error has occured while processing.</i><br>                                               
                        </p>
                    </div>
                </ContentTemplate>
            </telerik:RadWindow>
                
            <telerik:RadWindow ID="VMProp" Modal="true" runat="server" Behaviors="Close" Skin="Metro" Width="373px" Height="192px"
                Title="Virtual Machine Warning" VisibleStatusbar="false" ReloadOnShow="False" ShowContentDuringLoad="True" VisibleTitlebar="False">
                <ContentTemplate>
                    <div style="padding: 10px 10px 10px 10px;">
                        <p><b>VMware 7 Version Limit</b><br /><br />
                            <i>An error has occured while processing.</i><br /> 
                            The version already exists. Please choose another version.<br />
                        </p>
                    </div>
                </ContentTemplate>
            </telerik:RadWindow>                   
                    
            <telerik:RadWindow ID="Alert" Modal="true" runat="server" Behaviors="Close" Skin="Metro" Width="300px" Height="130px"
                Title="Warning" VisibleStatusbar="false" ReloadOnShow="True" ShowContentDuringLoad="True" VisibleTitlebar="False">
                <ContentTemplate>
                    <div style="padding: 10px 10px 10px 10px;">
                        <asp:Label ID="AlertBox" runat="server" />
                    </div>
                </ContentTemplate>
            </telerik:RadWindow>
                        
        </Windows>
    </telerik:RadWindowManager>

    <telerik:RadWindowManager RenderMode="Lightweight" EnableViewState="false" ID="AddRadWindowManager" runat="server" EnableShadow="true">
        <Windows>
            <telerik:RadWindow ID="Docs" Modal="true" runat="server" Behaviors="Close" Skin="Metro" Width="420px" Height="580px"
                Title="Add Document" VisibleStatusbar="false" ReloadOnShow="True" ShowContentDuringLoad="False" VisibleTitlebar="False">
                <ContentTemplate>
                    <div style="padding: 10px 10px 10px 10px;">
                        <p>Add document</p>
                    </div>
                </ContentTemplate>
            </telerik:RadWindow>
        </Windows>
    </telerik:RadWindowManager>

            <asp:PlaceHolder ID="HiddenPlaceHolder" runat="server" Visible="false">                    

                <asp:Button ID="AddDocumentButton" runat="server" OnClick="AddDocumentButton_Click" Text="test" />

                <asp:DropDownList ID="DocTypeDropDownList" ValidationGroup="host" runat="server" CssClass="input-tooltip text-uppercase form-control" placeholder="Document Type">
                </asp:DropDownList>   
               
                <asp:TextBox ID="DocumentLink" CssClass="text-uppercase form-control" runat="server" MaxLength="1024" />

                <asp:HiddenField runat="server" ID="AddDocumentID" />  
                <asp:HiddenField ID="AddDocumentName" runat="server" />
                <asp:HiddenField ID="EditDocumentID" runat="server" />
                <asp:HiddenField ID="EditDocumentName" runat="server" />

                <asp:Button runat="server" ID="UpdateButton" OnClick="UpdateButton_Click" />

                <!-- Hidden dynamic controls for delete update resetting -->
                <asp:GridView ID="VMGrid" runat="server" />
                <asp:GridView ID="OSGrid" runat="server" />
                <asp:GridView ID="VMHostNetworkGrid" runat="server" />
                <asp:GridView ID="ContactGrid" runat="server" />

            </asp:PlaceHolder>

            <asp:PlaceHolder ID="GridPlaceHolder" runat="server" />

            <asp:GridView ID="DocumentsDataGrid" runat="server">
            </asp:GridView>

            <asp:HiddenField ID="ReportType" runat="server" />

            <asp:HiddenField ID="SavedEmbed" runat="server" />
            <asp:HiddenField ID="SavedFileName" runat="server" />           

            <telerik:RadWindow ID="ReportWindow" Modal="false" runat="server" Behaviors="Close" Skin="Metro" Width="300px" Height="300px"
                Title="View Report" VisibleStatusbar="false">
                <ContentTemplate>
                    <div style="padding: 10px 10px 10px 10px;">
                        <p>Report PDF</p>
                    </div>
                </ContentTemplate>
            </telerik:RadWindow>


        <!-- CHANGELOG Grids -->
        <div>
            <asp:GridView ID="HostLogGrid" runat="server" />
            <asp:GridView ID="PropertyLogGrid" runat="server" />
            <asp:GridView ID="HostToProperyLogGrid" runat="server" />
            <asp:GridView ID="HostToIsLogGrid" runat="server" />
            <asp:GridView ID="HostIsLogGrid" runat="server" />
            <asp:GridView ID="CoolingLogGrid" runat="server" />

            <asp:HiddenField ID="AddHostIsCount" runat="server" />
        </div>   

        <div id="PrintDiv" style="display:none;">
            <div>
                <h4>Host Form Print</h4>
            </div>
        </div>   

    <!-- Notice Modal -->
    <asp:PlaceHolder ID="NoticePlaceHolder" runat="server" />
</asp:Content>

<asp:Content ID="Content3" ContentPlaceHolderID="MasterFooterScriptPlaceHolder" runat="server">
    <script>

        $(document).ready(function () {


        });

        function ExpandIcon(LinkEle, IconEle)
        {
            var TopLink = $("#" + LinkEle);
            var LinkIcon = $("#" + IconEle);

            if (TopLink.attr("aria-expanded") == "false") {               
                LinkIcon.addClass("fa-caret-right");
                LinkIcon.removeClass("fa-caret-down");
            }
            else {               
                LinkIcon.removeClass("fa-caret-right");
                LinkIcon.addClass("fa-caret-down");
            }
        }
    </script>
</asp:Content>
