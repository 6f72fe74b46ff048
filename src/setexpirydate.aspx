<%@ page language="VB" enableeventvalidation="true" autoeventwireup="false" codebehind="setexpirydate.aspx.vb" inherits="admin_privilegedaccounts_setexpirydate" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server" id="Head1">
    <link href="~/App_Themes/stylesheet-8000.css" rel="stylesheet" type="text/css" />
<script type="text/javascript" src="/App_JScript/jquery-1.9.1.min.js"></script>
<script type="text/javascript" src="/App_JScript/cs_library-8136.min.js"></script>
    <title></title><asp:Literal ID="litHead" runat="server"></asp:Literal>
    <telerik:RadCodeBlock runat="server">
        <style type="text/css">
        

            .background-image-and-hover-text
            {
                width: auto;
                float: left;
                font-size: 10pt;
                font-weight: bold;
                padding-right: 0px;
                padding-left: 0px;
                padding-bottom: 3px;
                vertical-align: middle;
                padding-top: 3px;
                color: #464646;
                font-family: 'Segoe UI', Helvetica, Arial, sans-serif;
            }
            
            .background-image-and-hover-text:hover
            {
                text-decoration: underline;
                background: url('<%= Telerik.Web.SkinRegistrar.GetWebResourceUrl(Page, GetType(Telerik.Web.UI.RadGrid), "Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png")%>') repeat-x;
                background-position: center top;
            }
        </style>
    </telerik:RadCodeBlock>
    <telerik:RadCodeBlock ID="RadCodeBlock1" runat="server">
        <script type="text/javascript">
            function initiateSave() {
                __doPostBack('<%= SaveChangesButton.UniqueID %>', '');
                return false;
            }

            function Cancel_Clicked() {
                GetRadWindow().close();
            }
        </script>
    </telerik:RadCodeBlock>
</head>
<body>
    <form id="form1" runat="server">
<telerik:RadScriptManager ID="RadScriptManager1" runat="server" AsyncPostBackTimeout="3600" >
         </telerik:RadScriptManager>
    <telerik:RadAjaxManager ID="RadAjaxManager1" runat="server"  AsyncPostBackTimeout="3600">
    </telerik:RadAjaxManager>
<div id="outerPageContainer" class="outerPageContainer" style="overflow: auto !important;">
        <telerik:RadAjaxPanel ID="MainPanel" runat="server" class="mainPanel" width="100%" height="100%">
        <div id="innerPageContainer" class="innerPageContainer">
     <div id="paddingContainer" class="paddingContainer">

    <div class="title"><asp:Image ID="Image2" runat="server" ImageUrl="~/images/black-user-accounts-16.png" ImageAlign="Baseline" />&nbsp;&nbsp;Modify Expiry Time</div> 
    <div class="line" style="width: 220px;"></div>  
        <div style="padding: 10px; padding-top: 15px;">
                        <telerik:RadCodeBlock ID="RadCodeBlock3" runat="server">
                            To set an expiry date and type for the selected Privileged Account Credential permission, please use the appropriate options below.<br /><br />
                        </telerik:RadCodeBlock>
                                <table cellpadding="0" cellspacing="0">
                                    <asp:RadioButtonList ID="TimeBasedRadioList" runat="server" 
                                        RepeatDirection="Vertical" AutoPostBack="True" 
                                        CellSpacing="10">
                                        <asp:ListItem Value="Expires_Never">Never</asp:ListItem>
                                        <asp:ListItem Value="Expires_In">In:</asp:ListItem>
                                        <asp:ListItem Value="Expires_At" Selected="True">At:</asp:ListItem>
                                    </asp:RadioButtonList>
                                    <tr>
                                        <td style="padding-left: 20px; padding-right: 5px;">Days:</td>
                                        <td style="padding-left: 5px; padding-right: 5px;"> <asp:TextBox ID="TBA_Expires_In_Days" runat="server" Width="20px" MaxLength="50" Text="0" Enabled="False"></asp:TextBox></td>
                                        <td>Hours:</td>
                                        <td style="padding-left: 5px; padding-right: 5px;"><asp:TextBox ID="TBA_Expires_In_Hours" runat="server" Width="20px" MaxLength="50" Text="0" Enabled="False"></asp:TextBox></td>
                                        <td>Minutes:</td>
                                        <td style="padding-left: 5px; padding-right: 5px;"><asp:TextBox ID="TBA_Expires_In_Minutes" runat="server" Width="20px" MaxLength="50" Text="0" Enabled="False"></asp:TextBox></td>
                                    </tr>
                                    </table>
                                   <div style="padding-top: 10px;"></div>
                                    <asp:Label ID="Label8" runat="server" Text="Date:"></asp:Label>&nbsp;<telerik:RadDatePicker ID="TBA_Expires_At_Date" runat="server" 
                                        Width="100px" Skin="Metro" Enabled="True" Style="vertical-align: middle;">
                                        <DateInput ID="DateEndPeriod" runat="server" 
                                        >
                                        </DateInput>
                                    </telerik:RadDatePicker>
                                    <asp:Label ID="Label10" runat="server" Text="Time:"></asp:Label>&nbsp;<telerik:RadTimePicker ID="TBA_Expires_At_Time" runat="server" 
                                        Width="100px" Skin="Metro" Enabled="True" PopupDirection="TopRight" 
                                        Style="vertical-align: middle;">
                                        <DateInput ID="TimeEndPeriod" runat="server" 
                                        >
                                        </DateInput>
                                    </telerik:RadTimePicker>
                                </table>
                    </div>
            
            
        </div>
                    <div align="right" style="padding-left: 10px; margin-bottom: 10px; padding-top: 10px;
                        border-top: #e0e0e0 1px solid;">
                        <div class="lft">
                        </div>
                        <div style="margin-right: 10px;" class="rgt">
                            <asp:LinkButton ID="SaveButton" runat="server" CssClass="stLink2" Text="Save" OnClientClick="return initiateSave();"></asp:LinkButton>
        <asp:LinkButton ID="SaveChangesButton" runat="server" Text="" style="display: none;"></asp:LinkButton>
        <asp:LinkButton ID="CancelButton" runat="server" CssClass="stLink2" Text="Cancel"
                                CausesValidation="False" OnClientClick="Cancel_Clicked();" 
                                style="margin-right: 25px;"></asp:LinkButton>
    </div> 
    </telerik:RadAjaxPanel>
    </div>
</form>
</body>
</html>
