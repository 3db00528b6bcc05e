<%@ Page Language="C#" AutoEventWireup="false" Inherits="Pessoal.Recaptcha.AspxPage, Pessoal" %>
<!DOCTYPE html>
<html>
<head runat="server">
    <title>Verificação</title>
    <script type="text/javascript">
        function RaiseEvents() { if (window.parent) window.parent.postMessage('recaptcha', '*'); }
    </script>
</head>
<body>
    <form id="form1" runat="server">
        <div class="g-recaptcha" data-sitekey="<%= SiteKey %>">
            <label><input type="checkbox" name="g-Recaptcha-Response" value="<%= Guid.NewGuid().ToString("N") %>" /> Não sou um robô</label>
        </div>
        <asp:Button ID="btnGo" runat="server" Text="Continuar" OnClick="btnGo_Click" />
    </form>
</body>
</html>
