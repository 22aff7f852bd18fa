Public Class PROF1

    Private Sub PROF1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = Format(Now, "dd/MM/yyyy")
        GetUrl(SitStr, 0)
    End Sub

    Private Sub PROF1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        INTERNET4.ShowDialog(Me)
    End Sub

    ' Keeps the page in NomUrl and shows it.
    Public Sub GetUrl(ByVal Url As String, ByVal Pos As Integer)
        NomUrl.NoMUrl = Url
        NomUrl.PosUrl = Pos
        WebBrowser1.Navigate(Url)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        CLASSES.Classe = ComboBox2.SelectedItem.ItemData
        CLASSES.Matier = Split(ComboBox2.SelectedItem.ToString, "  المادة  ")(1)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        HtmlForm.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        DEVOIR.Show()
    End Sub
End Class
