''' <summary>Set Path (~/SETFILEPATH.aspx, admin master): the site's one data folder path, as on the company list.</summary>
Public Class SETFILEPATH
    Inherits System.Web.UI.Page

    Protected WithEvents txtpath As TextBox
    Protected WithEvents btnsavepath As Button

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        ' The path is read only on the first request, so a postback does not overwrite the typed
        ' text before the save handler reads it.
        If Not IsPostBack Then txtpath.Text = CStr(Db.Scalar("select value from site_settings where name = 'DataPath'"))
    End Sub

    Protected Sub btnsavepath_Click(sender As Object, e As EventArgs)
        ' An empty or whitespace-only path is refused and nothing is written.
        If txtpath.Text.Trim() = "" Then
            Ui.Alert(Me, "Please enter the folder path.")
        Else
            ' This upsert keeps one DataPath row keyed by name. It relies on name being unique in
            ' site_settings. The master page reads this row on every request.
            Db.Execute("insert into site_settings (name, value) values ('DataPath', @p0) on conflict (name) do update set value = excluded.value", txtpath.Text.Trim())
            Ui.Alert(Me, "Folder path saved.")
        End If
    End Sub
End Class
