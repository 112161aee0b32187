<%@ Page Language="C#" AutoEventWireup="false" Inherits="admin_passwordresetportal_passwordpolicies_edit" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<!DOCTYPE html>
<html>
<head id="Head1" runat="server">
    <title>Edit Password Policy</title>
    <asp:Literal ID="litHead" runat="server" />
</head>
<body>
    <form id="form1" runat="server">
        <telerik:RadScriptManager ID="RadScriptManager1" runat="server" />
        <telerik:RadCodeBlock ID="RadCodeBlock1" runat="server" />
        <telerik:RadAjaxManager ID="RadAjaxManager1" runat="server" />
        <asp:Image ID="Image2" runat="server" />
        <telerik:RadAjaxPanel ID="MainPanel" runat="server">
            <telerik:RadTabStrip ID="RadTabStrip1" runat="server"><h2>Policy Settings</h2></telerik:RadTabStrip>
            <telerik:RadMultiPage ID="RadMultiPage1" runat="server">
                <telerik:RadPageView ID="PolicySettings" runat="server">
                    <p>Policy Name<br /><asp:TextBox ID="PolicyName" runat="server" /></p>
                    <p>Policy Description<br /><asp:TextBox ID="PolicyDescription" runat="server" /></p>
                    <p>Minimum Lower Case Characters<br /><asp:TextBox ID="MinimumLowerCaseCharacters" runat="server" /></p>
                    <p>Minimum Upper Case Characters<br /><asp:TextBox ID="MinimumUpperCaseCharacters" runat="server" /></p>
                    <p>Minimum Numeric Characters<br /><asp:TextBox ID="MinimumNumericCharacters" runat="server" /></p>
                    <p>Minimum Symbol Characters<br /><asp:TextBox ID="MinimumSymbolCharacters" runat="server" /></p>
                    <p>Preferred Password Length<br /><asp:TextBox ID="PreferredPasswordLength" runat="server" /></p>
                    <p>Requires Upper and Lower Case<br />
                        <asp:RadioButtonList ID="RequiresUpperAndLowerCase" runat="server" RepeatDirection="Horizontal">
                            <asp:ListItem Text="Yes" Value="True" />
                            <asp:ListItem Text="No" Value="False" />
                        </asp:RadioButtonList></p>
                    <p>Failed Reset Message<br /><asp:TextBox ID="FailedResetMessage" runat="server" TextMode="MultiLine" Rows="5" Columns="60" /></p>
                </telerik:RadPageView>
            </telerik:RadMultiPage>
            <p>
                <asp:LinkButton ID="SaveButton" runat="server" CssClass="stLink2" Text="Save" />
                <asp:LinkButton ID="CancelButton" runat="server" CssClass="stLink2" Text="Cancel" CausesValidation="False" />
            </p>
            <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="PolicyName" ErrorMessage="Policy Name is required." Display="None" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="PolicyDescription" ErrorMessage="Policy Description is required." Display="None" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" ControlToValidate="MinimumLowerCaseCharacters" ErrorMessage="Minimum Lower Case Characters is required." Display="None" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" ControlToValidate="MinimumUpperCaseCharacters" ErrorMessage="Minimum Upper Case Characters is required." Display="None" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator5" runat="server" ControlToValidate="MinimumNumericCharacters" ErrorMessage="Minimum Numeric Characters is required." Display="None" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator10" runat="server" ControlToValidate="MinimumSymbolCharacters" ErrorMessage="Minimum Symbol Characters is required." Display="None" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator6" runat="server" ControlToValidate="PreferredPasswordLength" ErrorMessage="Preferred Password Length is required." Display="None" />
            <asp:RegularExpressionValidator ID="RegularExpressionValidator1" runat="server" ControlToValidate="MinimumLowerCaseCharacters" ValidationExpression="\d+" ErrorMessage="Minimum Lower Case Characters must be a whole number." Display="None" />
            <asp:RegularExpressionValidator ID="RegularExpressionValidator2" runat="server" ControlToValidate="MinimumUpperCaseCharacters" ValidationExpression="\d+" ErrorMessage="Minimum Upper Case Characters must be a whole number." Display="None" />
            <asp:RegularExpressionValidator ID="RegularExpressionValidator3" runat="server" ControlToValidate="MinimumNumericCharacters" ValidationExpression="\d+" ErrorMessage="Minimum Numeric Characters must be a whole number." Display="None" />
            <asp:RegularExpressionValidator ID="RegularExpressionValidator4" runat="server" ControlToValidate="MinimumSymbolCharacters" ValidationExpression="\d+" ErrorMessage="Minimum Symbol Characters must be a whole number." Display="None" />
            <asp:RegularExpressionValidator ID="RegularExpressionValidator5" runat="server" ControlToValidate="PreferredPasswordLength" ValidationExpression="\d+" ErrorMessage="Preferred Password Length must be a whole number." Display="None" />
            <asp:ValidationSummary ID="ValidationSummary1" runat="server" />
        </telerik:RadAjaxPanel>
    </form>
</body>
</html>
