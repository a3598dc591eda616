' Lets the signed-in traveller view and edit their own profile row, found by matching
' traveller_name to their login name. On first load the text boxes are filled from that row. On
' save the boxes and an optional uploaded photo are written back, and the browser is sent to the
' profile page. Each handler opens and closes its own connection from the same configured
' connection string.
Imports System.Data
Imports System.Data.OleDb
Imports System.Configuration


Public Class Edit_Profile
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skipping on postback keeps the user's typed edits, so btn_save_Click reads them rather
        ' than the stored values.
        If IsPostBack Then
            Return
        End If

        Dim con As New OleDbConnection(ConfigurationManager.ConnectionStrings("TravellingAloneConnectionString").ConnectionString)
        Dim cmdString As String
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader

        cmdString = "Select * From profile Where traveller_name = @f1"
        cmd = New OleDbCommand(cmdString, con)

        cmd.CommandType = CommandType.Text

        cmd.Parameters.AddWithValue("@f1", User.Identity.Name)

        con.Open()
        dr = cmd.ExecuteReader()

        ' With no matching row, every box stays empty.
        If dr.HasRows Then
            dr.Read()

            ' Null columns are skipped, so their boxes stay empty.
            If Not IsDBNull(dr("first_name")) Then
                tb_first_name.Text = dr("first_name")
            End If

            If Not IsDBNull(dr("last_name")) Then
                tb_last_name.Text = dr("last_name")
            End If

            If Not IsDBNull(dr("nationality")) Then
                tb_nationality.Text = dr("nationality")
            End If

            If Not IsDBNull(dr("short_description")) Then
                tb_short_description.Text = dr("short_description")
            End If
        End If

        dr.Close()
        cmd.Dispose()
        con.Close()
        con.Dispose()
    End Sub

    Protected Sub btn_save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_save.Click
        ' A fresh GUID per save gives each stored file a unique name.
        Dim fileName As String = System.Guid.NewGuid().ToString() + ".jpg"
        ' The same generated name is used for the file on disk and for the path stored in the
        ' picture column.
        If f_photo.HasFile Then
            f_photo.SaveAs(Request.MapPath("Pictures") + "/" + fileName)
        End If
        Dim con As New OleDbConnection(ConfigurationManager.ConnectionStrings("TravellingAloneConnectionString").ConnectionString)
        Dim cmdString As String
        Dim cmd As OleDbCommand

        cmdString = "Update profile Set first_name = @f1, last_name = @f2, nationality = @f3, short_description = @f4, picture = COALESCE(@f5, picture) Where traveller_name = @f6"
        cmd = New OleDbCommand(cmdString, con)

        cmd.CommandType = CommandType.Text

        ' OleDb binds parameters by position, not name, so these calls must stay in the same order
        ' as @f1 to @f6 in the SQL.
        cmd.Parameters.AddWithValue("@f1", tb_first_name.Text)
        cmd.Parameters.AddWithValue("@f2", tb_last_name.Text)
        cmd.Parameters.AddWithValue("@f3", tb_nationality.Text)
        cmd.Parameters.AddWithValue("@f4", tb_short_description.Text)
        ' With no new file the stored picture stays.
        cmd.Parameters.AddWithValue("@f5", If(f_photo.HasFile, "Pictures/" & fileName, DBNull.Value))
        cmd.Parameters.AddWithValue("@f6", User.Identity.Name)


        con.Open()
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        con.Close()
        con.Dispose()
        ' The redirect still happens when the update matched no row.
        Response.Redirect("Profile.aspx?TravellerName=" & User.Identity.Name)
    End Sub

End Class
