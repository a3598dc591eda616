<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Experiences_All.aspx.vb" Inherits="Travelling_Alone.Experiences_All" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>All experiences</title></head>
<body>
    <form id="form1" runat="server">
        <h1>All experiences</h1>
        <asp:GridView ID="GridView1" runat="server" DataSourceID="SqlDataSource1" />
        <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:TravellingAloneConnectionString %>"
            ProviderName="<%$ ConnectionStrings:TravellingAloneConnectionString.ProviderName %>" SelectCommand="SELECT * FROM experiences" />
        <p><a href="Experiences.aspx">Experiences</a></p>
    </form>
</body>
</html>
