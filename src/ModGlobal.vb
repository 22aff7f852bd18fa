''' <summary>
''' Holds the program's shared globals and small UI helpers. The configuration values are read once,
''' when the module is first used, and are Nothing for a missing key. PROF1.GetUrl fills NomUrl with
''' the page it opened, and PROF1's class list fills CLASSES. The helpers show message boxes, focus
''' and centre controls, drag a form, check a chosen file and open a file with its desktop program.
''' </summary>
Module ModGlobal
    ''' <summary>
    ''' In VB.NET an As clause types every name before it, so all five are String, not Object as in
    ''' VB6.
    ''' </summary>
    Public ACHAINE1, ACHAINE2, ACHAINE3, ACHAINE4, ACHAINE5 As String
    Public ANB1, ANB2, ANB3, ANB4, ANB5, ANB6, ANB7 As Integer
    Public Rray(), TableRay() As String
    Public NUMERO, LYCEE, MATIER, AdrIp, CodTetab, FEN As String
    Public Codenat As Long
    Public ACADE, ECOLE As Integer

    Public SitStr As String = ConfigurationManager.AppSettings("SitStr")
    Public Scolarite As String = ConfigurationManager.AppSettings("Scolarite")
    Public FTP_C As String = ConfigurationManager.AppSettings("FTP_C")
    Public Mps_irsal As String = ConfigurationManager.AppSettings("Mps_irsal")
    Public Mps_epreuves As String = ConfigurationManager.AppSettings("Mps_epreuves")

    Public Structure PageSite
        Public NoMUrl As String
        Public PosUrl As Integer
    End Structure
    Public NomUrl As PageSite

    Public Structure ClasseChoisie
        Public Classe As Integer
        Public Matier As String
    End Structure
    Public CLASSES As ClasseChoisie

    Public Enum Bouton1
        YesBoton
        NoBoton
    End Enum

    Public Sub ERREUR(ByVal Titre As String, ByVal Texte As String, ByVal Style As MsgBoxStyle)
        MsgBox(Texte, Style, Titre)
    End Sub

    ' Boutons sets the buttons, as MsgBoxStyle.YesNo; NoBoton makes No the default button.
    Public Function Message(ByVal Boutons As MsgBoxStyle, ByVal Titre As String, ByVal Texte As String, ByVal Style As MsgBoxStyle, ByVal Defaut As Bouton1) As MsgBoxResult
        ' For a YesNo box, No is the second button: Critical (16) Or DefaultButton2 (256) gives
        ' 272, and with YesNo (4) MsgBox gets 276.
        If Defaut = Bouton1.NoBoton Then Style = Style Or MsgBoxStyle.DefaultButton2
        Return MsgBox(Texte, Boutons Or Style, Titre)
    End Function

    ' Gives the text box the focus with all its text selected.
    Public Sub GET_FOC(ByVal Texte As TextBox)
        Texte.Focus()
        Texte.SelectionStart = 0
        Texte.SelectionLength = Len(Texte.Text)
    End Sub

    Public Sub GetCentre(ByVal Frm As Form, ByVal Ctl As Control)
        ' Integer division keeps whole pixels: a 300-wide control in an 800-wide client gets Left
        ' 250, and a control wider than the client gets a negative offset.
        Ctl.Left = (Frm.ClientSize.Width - Ctl.Width) \ 2
        Ctl.Top = (Frm.ClientSize.Height - Ctl.Height) \ 2
    End Sub

    ' Drags a borderless form for as long as the left mouse button is held.
    Public Sub MoveForm(ByVal Frm As Form)
        Dim Depart As Point = Cursor.Position, Origine As Point = Frm.Location
        ' Call this while the left button is down, as from MouseDown, or the loop ends at once;
        ' DoEvents keeps the form repainting while it polls.
        While Control.MouseButtons = MouseButtons.Left
            Frm.Location = New Point(Origine.X + Cursor.Position.X - Depart.X, Origine.Y + Cursor.Position.Y - Depart.Y)
            Application.DoEvents()
        End While
    End Sub

    ' The chosen file must exist, not be empty and have an extension.
    Public Function TestValidFic(ByVal NomFic As String, ByVal Chemin As String) As Boolean
        ' OrElse stops at the first failed test, so FileLen runs only on a file that exists; the
        ' dot is looked for in NomFic, not in the path.
        If Not IO.File.Exists(Chemin) OrElse FileLen(Chemin) = 0 OrElse InStr(NomFic, ".") = 0 Then
            ERREUR("خطأ", "الملف المختار غير صالح", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ' Opens the file with the desktop's program for it.
    Public Function ShellExecute(ByVal hwnd As Integer, ByVal Verbe As String, ByVal Fichier As String, ByVal Parametres As String, ByVal Dossier As String, ByVal Affichage As Integer) As Integer
        Try
            Process.Start(New ProcessStartInfo(Fichier) With {.Verb = Verbe, .Arguments = Parametres, .UseShellExecute = True})
            ' A result above 32 means started and 2 means failed, as with the Windows ShellExecute
            ' function.
            Return 33
        Catch
            Return 2
        End Try
    End Function
End Module
