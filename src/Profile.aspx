<%@ Page Language="vb" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Profile</title></head>
<body>
    <form id="form1" runat="server">
        <h1>Profile</h1>
        <asp:DetailsView ID="DetailsView1" runat="server" DataSourceID="SqlDataSource1">
            <Fields><asp:ImageField DataImageUrlField="picture" HeaderText="Photo" /></Fields>
        </asp:DetailsView>
        <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:TravellingAloneConnectionString %>"
            ProviderName="<%$ ConnectionStrings:TravellingAloneConnectionString.ProviderName %>" SelectCommand="SELECT * FROM profile WHERE traveller_name = @traveller_name">
            <SelectParameters><asp:QueryStringParameter Name="traveller_name" QueryStringField="TravellerName" /></SelectParameters>
        </asp:SqlDataSource>
    </form>
</body>
</html>
