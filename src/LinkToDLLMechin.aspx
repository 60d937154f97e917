<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="LinkToDLLMechin.aspx.vb" Inherits="LinkOtherSystem_LinkValueDesignSetting" %>
<!DOCTYPE html>
<html>
<head id="Head1" runat="server">
    <title>Link To ValueDesign</title>
    <script type="text/javascript">
        function showRows(useAPI) {
            var ids = ["tr_HostIPAddress", "tr_HostPortNo", "tr_APIServiceURL", "tr_APIAccessKey", "tr_APIPinCode", "tr_APIVersion"];
            for (var i = 0; i < ids.length; i++)
                document.getElementById(ids[i]).style.display = (i < 2) == useAPI ? "none" : "";
        }
        window.onload = function () { showRows(document.getElementById("optUseAPI").checked); };
    </script>
</head>
<body>
<div id="showContent" runat="server">
<form id="mainForm" runat="server">
    <h3><asp:Label ID="lblHeader" runat="server" /></h3>
    <asp:Label ID="lblComputerSetting" runat="server" />
    <div id="dvUpdateText" runat="server"></div>
    <table>
        <tr><th><asp:Label ID="lblDescription" runat="server" /></th><th><asp:Label ID="lblValue" runat="server" /></th></tr>
        <tr><td><asp:Label ID="lblIsUseServiceAPI" runat="server" /></td>
            <td><asp:RadioButton ID="optUseAPI" runat="server" GroupName="UseValueDesign" onclick="showRows(true)" />
                <asp:RadioButton ID="optUseDLL" runat="server" GroupName="UseValueDesign" onclick="showRows(false)" /></td></tr>
        <tr id="tr_HostIPAddress" runat="server"><td><asp:Label ID="lblHostIPAddress" runat="server" /></td><td><asp:TextBox ID="txtHostIPAddress" runat="server" /></td></tr>
        <tr id="tr_HostPortNo" runat="server"><td><asp:Label ID="lblHostPortNo" runat="server" /></td><td><asp:TextBox ID="txtHostPortNo" runat="server" /></td></tr>
        <tr id="tr_APIServiceURL" runat="server"><td><asp:Label ID="lblAPIServiceURL" runat="server" /></td><td><asp:TextBox ID="txtAPIServiceURL" runat="server" /></td></tr>
        <tr id="tr_APIAccessKey" runat="server"><td><asp:Label ID="lblAPIAccessKey" runat="server" /></td><td><asp:TextBox ID="txtAPIAccessKey" runat="server" /></td></tr>
        <tr id="tr_APIPinCode" runat="server"><td><asp:Label ID="lblAPIPinCode" runat="server" /></td><td><asp:TextBox ID="txtAPIPinCode" runat="server" /></td></tr>
        <tr id="tr_APIVersion" runat="server"><td><asp:Label ID="lblAPIVersion" runat="server" /></td><td><asp:TextBox ID="txtAPIVersion" runat="server" /></td></tr>
    </table>
    <asp:Button ID="cmdSubmit" runat="server" />
</form>
<div id="dvErrorMsg" runat="server"></div>
</div>
</body>
</html>
