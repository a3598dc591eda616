<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Warnings_All.aspx.vb" Inherits="Travelling_Alone.Warnings_All" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Warnings</title></head>
<body>
    <form id="form1" runat="server">
        <h1>Warnings</h1>
        <asp:GridView ID="GridView1" runat="server" DataSourceID="SqlDataSource1" />
        <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:TravellingAloneConnectionString %>"
            ProviderName="<%$ ConnectionStrings:TravellingAloneConnectionString.ProviderName %>" SelectCommand="SELECT * FROM warnings" />

        <h2>Experiences by tag</h2>
        <asp:GridView ID="GridViewExpByTag" runat="server" DataSourceID="SqlDataSource_Exp_By_Tag" DataKeyNames="tag" AutoGenerateSelectButton="True" />
        <asp:SqlDataSource ID="SqlDataSource_Exp_By_Tag" runat="server" ConnectionString="<%$ ConnectionStrings:TravellingAloneConnectionString %>"
            ProviderName="<%$ ConnectionStrings:TravellingAloneConnectionString.ProviderName %>" SelectCommand="SELECT DISTINCT tag FROM experiences ORDER BY tag" />
        <asp:GridView ID="GridViewExperienceTagView" runat="server" DataSourceID="SqlDataSourceExperienceTagView" />
        <asp:SqlDataSource ID="SqlDataSourceExperienceTagView" runat="server" ConnectionString="<%$ ConnectionStrings:TravellingAloneConnectionString %>"
            ProviderName="<%$ ConnectionStrings:TravellingAloneConnectionString.ProviderName %>" SelectCommand="SELECT * FROM experiences WHERE tag = @tag">
            <SelectParameters><asp:ControlParameter Name="tag" ControlID="GridViewExpByTag" PropertyName="SelectedValue" /></SelectParameters>
        </asp:SqlDataSource>

        <h2>Guides by tag</h2>
        <asp:GridView ID="GridViewGuideByTag" runat="server" DataSourceID="SqlDataSource_Guide_By_Tag" DataKeyNames="tag" AutoGenerateSelectButton="True" />
        <asp:SqlDataSource ID="SqlDataSource_Guide_By_Tag" runat="server" ConnectionString="<%$ ConnectionStrings:TravellingAloneConnectionString %>"
            ProviderName="<%$ ConnectionStrings:TravellingAloneConnectionString.ProviderName %>" SelectCommand="SELECT DISTINCT tag FROM guides ORDER BY tag" />
        <asp:GridView ID="GridViewGuideTagView" runat="server" DataSourceID="SqlDataSourceGuideTagView" />
        <asp:SqlDataSource ID="SqlDataSourceGuideTagView" runat="server" ConnectionString="<%$ ConnectionStrings:TravellingAloneConnectionString %>"
            ProviderName="<%$ ConnectionStrings:TravellingAloneConnectionString.ProviderName %>" SelectCommand="SELECT * FROM guides WHERE tag = @tag">
            <SelectParameters><asp:ControlParameter Name="tag" ControlID="GridViewGuideByTag" PropertyName="SelectedValue" /></SelectParameters>
        </asp:SqlDataSource>

        <h2>Tips by tag</h2>
        <asp:GridView ID="GridViewTipsByTag" runat="server" DataSourceID="SqlDataSource_By_Tag" DataKeyNames="tag" AutoGenerateSelectButton="True" />
        <asp:SqlDataSource ID="SqlDataSource_By_Tag" runat="server" ConnectionString="<%$ ConnectionStrings:TravellingAloneConnectionString %>"
            ProviderName="<%$ ConnectionStrings:TravellingAloneConnectionString.ProviderName %>" SelectCommand="SELECT DISTINCT tag FROM tips ORDER BY tag" />
        <asp:GridView ID="GridViewTipTagView" runat="server" DataSourceID="SqlDataSourceTipTagView" />
        <asp:SqlDataSource ID="SqlDataSourceTipTagView" runat="server" ConnectionString="<%$ ConnectionStrings:TravellingAloneConnectionString %>"
            ProviderName="<%$ ConnectionStrings:TravellingAloneConnectionString.ProviderName %>" SelectCommand="SELECT * FROM tips WHERE tag = @tag">
            <SelectParameters><asp:ControlParameter Name="tag" ControlID="GridViewTipsByTag" PropertyName="SelectedValue" /></SelectParameters>
        </asp:SqlDataSource>

        <h2>Warnings by tag</h2>
        <asp:GridView ID="GridViewWarnByTag" runat="server" DataSourceID="SqlDataSource_Warning_By_Tag" DataKeyNames="tag" AutoGenerateSelectButton="True" />
        <asp:SqlDataSource ID="SqlDataSource_Warning_By_Tag" runat="server" ConnectionString="<%$ ConnectionStrings:TravellingAloneConnectionString %>"
            ProviderName="<%$ ConnectionStrings:TravellingAloneConnectionString.ProviderName %>" SelectCommand="SELECT DISTINCT tag FROM warnings ORDER BY tag" />
        <asp:GridView ID="GridViewWarningTagView" runat="server" DataSourceID="SqlDataSourceWarningTagView" />
        <asp:SqlDataSource ID="SqlDataSourceWarningTagView" runat="server" ConnectionString="<%$ ConnectionStrings:TravellingAloneConnectionString %>"
            ProviderName="<%$ ConnectionStrings:TravellingAloneConnectionString.ProviderName %>" SelectCommand="SELECT * FROM warnings WHERE tag = @tag">
            <SelectParameters><asp:ControlParameter Name="tag" ControlID="GridViewWarnByTag" PropertyName="SelectedValue" /></SelectParameters>
        </asp:SqlDataSource>
        <p><a href="Experiences.aspx">Experiences</a></p>
    </form>
</body>
</html>
