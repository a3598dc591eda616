Partial Public Class Warnings_All
    
    '''<summary>
    '''GridViewExpByTag control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridViewExpByTag As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''SqlDataSource_Exp_By_Tag control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SqlDataSource_Exp_By_Tag As Global.System.Web.UI.WebControls.SqlDataSource
    
    '''<summary>
    '''GridViewExperienceTagView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridViewExperienceTagView As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''SqlDataSourceExperienceTagView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SqlDataSourceExperienceTagView As Global.System.Web.UI.WebControls.SqlDataSource
    
    '''<summary>
    '''GridViewGuideByTag control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridViewGuideByTag As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''SqlDataSource_Guide_By_Tag control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SqlDataSource_Guide_By_Tag As Global.System.Web.UI.WebControls.SqlDataSource
    
    '''<summary>
    '''GridViewGuideTagView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridViewGuideTagView As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''SqlDataSourceGuideTagView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SqlDataSourceGuideTagView As Global.System.Web.UI.WebControls.SqlDataSource
    
    '''<summary>
    '''GridViewTipsByTag control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridViewTipsByTag As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''SqlDataSource_By_Tag control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SqlDataSource_By_Tag As Global.System.Web.UI.WebControls.SqlDataSource
    
    '''<summary>
    '''GridViewTipTagView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridViewTipTagView As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''SqlDataSourceTipTagView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SqlDataSourceTipTagView As Global.System.Web.UI.WebControls.SqlDataSource
    
    '''<summary>
    '''GridView1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridView1 As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''SqlDataSource1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SqlDataSource1 As Global.System.Web.UI.WebControls.SqlDataSource
    
    '''<summary>
    '''GridViewWarnByTag control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridViewWarnByTag As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''SqlDataSource_Warning_By_Tag control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SqlDataSource_Warning_By_Tag As Global.System.Web.UI.WebControls.SqlDataSource
    
    '''<summary>
    '''GridViewWarningTagView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridViewWarningTagView As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''SqlDataSourceWarningTagView control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SqlDataSourceWarningTagView As Global.System.Web.UI.WebControls.SqlDataSource
End Class
