<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Edit_Profile.aspx.vb" Inherits="Travelling_Alone.Edit_Profile" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Edit profile</title></head>
<body>
    <form id="form1" runat="server">
        <h1>Edit profile</h1>
        <p><label for="tb_first_name">First name</label> <asp:TextBox ID="tb_first_name" runat="server" /></p>
        <p><label for="tb_last_name">Last name</label> <asp:TextBox ID="tb_last_name" runat="server" /></p>
        <p><label for="tb_nationality">Nationality</label> <asp:TextBox ID="tb_nationality" runat="server" /></p>
        <p><label for="f_photo">Photo</label> <asp:FileUpload ID="f_photo" runat="server" /></p>
        <p><label for="tb_short_description">About you</label> <asp:TextBox ID="tb_short_description" runat="server" TextMode="MultiLine" /></p>
        <asp:Button ID="btn_save" runat="server" Text="Save" />
    </form>
</body>
</html>
