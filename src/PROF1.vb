''' <summary>
''' The main window. Load records the start time, shows Form2 and points the browser at SitStr.
''' Shown keeps Form2 up for at least two seconds, then opens the INTERNET4 login modally. Picking
''' an entry in ComboBox2 sets the global CLASSES, which the windows opened by the two buttons
''' share.
''' </summary>
Public Class PROF1
    Dim Horloge As New Horlg, Demarrage As Date

    Private Sub PROF1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Demarrage = Now
        Form2.Show()
        Form2.Refresh()
        Label2.Text = Format(Now, "dd/MM/yyyy")
        Dim Cadre As New Labclas
        Cadre.TraceLab(Label2, 10, PaintCadre.PaintBleuVet, Pens.SteelBlue, Pens.White, True, False)
        Cadre.SetLabText(Label2.Text)
        Cadre.SetLabForColor(Color.Navy)
        GetUrl(SitStr, 0)
    End Sub

    Private Sub PROF1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' As My.Application's splash screen: two seconds at least, over the main window.
        Form2.BringToFront()
        ' DoEvents lets Form2 paint during the wait, and the Sleep keeps the loop from spinning a
        ' core.
        While Now < Demarrage.AddSeconds(2)
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Form2.Close()
        INTERNET4.ShowDialog(Me)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Horloge.GetHeureDigit(PictureBox1, 20)
    End Sub

    ' Keeps the page in NomUrl and shows it.
    Public Sub GetUrl(ByVal Url As String, ByVal Pos As Integer)
        NomUrl.NoMUrl = Url
        NomUrl.PosUrl = Pos
        WebBrowser1.Navigate(Url)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        CLASSES.Classe = ComboBox2.SelectedItem.ItemData
        ' The item text is split at the subject separator, so "class  المادة  subject" gives the
        ' subject; text without the separator has no index 1 and throws.
        CLASSES.Matier = Split(ComboBox2.SelectedItem.ToString, "  المادة  ")(1)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        HtmlForm.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        DEVOIR.Show()
    End Sub
End Class
