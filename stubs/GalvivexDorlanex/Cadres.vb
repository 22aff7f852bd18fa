' Stand-in for the GalvivexDorlanex painting library, which is not to be had here: a plain painter that draws
' borders, caption bars with their text and gradients, with only the members that WinProf calls.

Public Enum PaintCadre
    PaintBleuVet
    PaintGris
End Enum

Public Module CADRE
    ' Fills the control with a gradient of Grads steps over Hauteur pixels and frames it with the two pens.
    Public Sub GetLabelBarre(ByVal Ctl As Control, ByVal e As PaintEventArgs, ByVal Grads As Integer, ByVal Hauteur As Integer, ByVal Paint As PaintCadre, ByVal Pen1 As Pen, ByVal Pen2 As Pen, ByVal Cadre1 As Boolean, ByVal Cadre2 As Boolean)
        Degrade(e.Graphics, New Rectangle(0, 0, Ctl.Width, Hauteur), Paint, Grads)
        If Cadre1 Then e.Graphics.DrawRectangle(Pen1, 0, 0, Ctl.Width - 1, Ctl.Height - 1)
        If Cadre2 Then e.Graphics.DrawRectangle(Pen2, 2, 2, Ctl.Width - 5, Ctl.Height - 5)
    End Sub

    ' Paints the form as PelteNia.Ali set it up.
    Public Sub GetCadr(ByVal Frm As Form, ByVal e As PaintEventArgs)
        Dim Style As PelteNia = Nothing
        If PelteNia.Styles.TryGetValue(Frm, Style) Then Style.Peindre(Frm, e.Graphics)
    End Sub

    Friend Sub Degrade(ByVal G As Graphics, ByVal Zone As Rectangle, ByVal Paint As PaintCadre, ByVal Grads As Integer)
        Dim Haut As Color = Color.LightSteelBlue, Bas As Color = Color.MediumAquamarine
        If Paint = PaintCadre.PaintGris Then Haut = Color.Gainsboro : Bas = Color.DimGray
        Grads = Math.Max(1, Grads)
        For I As Integer = 0 To Grads - 1
            Dim T As Double = I / Math.Max(1, Grads - 1)
            Dim Y0 As Integer = Zone.Top + Zone.Height * I \ Grads, Y1 As Integer = Zone.Top + Zone.Height * (I + 1) \ Grads
            Using Pinceau As New SolidBrush(Color.FromArgb(CInt(Haut.R + (CInt(Bas.R) - Haut.R) * T), CInt(Haut.G + (CInt(Bas.G) - Haut.G) * T), CInt(Haut.B + (CInt(Bas.B) - Haut.B) * T)))
                G.FillRectangle(Pinceau, Zone.Left, Y0, Zone.Width, Y1 - Y0)
            End Using
        Next
    End Sub

    Friend Sub Barre(ByVal G As Graphics, ByVal Zone As Rectangle, ByVal Fond As Color, ByVal Titre As String)
        Using Pinceau As New LinearGradientBrush(Zone, Fond, Color.White, LinearGradientMode.Vertical)
            G.FillRectangle(Pinceau, Zone)
        End Using
        TextRenderer.DrawText(G, Titre, SystemFonts.CaptionFont, Zone, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub
End Module

Public Class PelteNia
    Public Enum Corner
        Haut
        Bas
    End Enum

    Public Enum BarreHaut
        barrePetitBleu
        barreGrandBleu
    End Enum

    Public Enum PaintCadre
        PaintBleuVet
        PaintGris
    End Enum

    Friend Shared ReadOnly Styles As New Dictionary(Of Form, PelteNia)
    Private Titre As String, Epaisseur, Taille As Integer, Grande As Boolean, Fond As PaintCadre, Bord As Pen, Encadre As Boolean

    ' Sets up how GetCadr paints the form: a gradient, a caption bar of Taille pixels with the caption, and a border
    ' of Epaisseur pixels drawn with Bord when Cadre is set.
    Public Sub Ali(ByVal Frm As Form, ByVal Titre As String, ByVal Epaisseur As Integer, ByVal Coin As Corner, ByVal Taille As Integer, ByVal Barre As BarreHaut, ByVal Arrondi As Boolean, ByVal Fond As PaintCadre, ByVal Bord As Pen, ByVal Cadre As Boolean)
        Me.Titre = Titre : Me.Epaisseur = Epaisseur : Me.Taille = Taille : Me.Grande = (Barre = BarreHaut.barreGrandBleu)
        Me.Fond = Fond : Me.Bord = Bord : Me.Encadre = Cadre
        Styles(Frm) = Me
        AddHandler Frm.Disposed, Sub() Styles.Remove(Frm)
        Frm.Invalidate()
    End Sub

    Friend Sub Peindre(ByVal Frm As Form, ByVal G As Graphics)
        Dim Zone As Rectangle = Frm.ClientRectangle
        CADRE.Degrade(G, Zone, CType(Fond, GalvivexDorlanex.PaintCadre), 32)
        CADRE.Barre(G, New Rectangle(0, 0, Zone.Width, If(Grande, 2 * Taille, Taille)), Color.SteelBlue, Titre)
        If Encadre Then
            Using Trait As New Pen(Bord.Color, Epaisseur)
                G.DrawRectangle(Trait, Epaisseur \ 2, Epaisseur \ 2, Zone.Width - Epaisseur, Zone.Height - Epaisseur)
            End Using
        End If
    End Sub
End Class

Public Module CADREANCIEN
    ' An old-style raised frame of Epaisseur pixels around the control filled with Fond; a caption bar of Taille
    ' pixels holds Titre when it is not empty.
    Public Sub GeCadre(ByVal Ctl As Control, ByVal e As PaintEventArgs, ByVal Epaisseur As Integer, ByVal Fond As Color, ByVal Titre As String, ByVal Taille As Integer)
        e.Graphics.Clear(Fond)
        If Len(Titre) > 0 Then CADRE.Barre(e.Graphics, New Rectangle(0, 0, Ctl.Width, Taille), Color.SteelBlue, Titre)
        Relief(e.Graphics, Ctl.ClientRectangle, Epaisseur)
    End Sub

    ' The form's caption bar, 20 pixels high with its text, inside a raised border of Epaisseur pixels.
    Public Sub GetBarre(ByVal Frm As Form, ByVal e As PaintEventArgs, ByVal Epaisseur As Integer)
        CADRE.Barre(e.Graphics, New Rectangle(0, 0, Frm.ClientSize.Width, 20), Color.SteelBlue, "")
        Relief(e.Graphics, Frm.ClientRectangle, Epaisseur)
    End Sub

    Private Sub Relief(ByVal G As Graphics, ByVal Zone As Rectangle, ByVal Epaisseur As Integer)
        For I As Integer = 0 To Epaisseur - 1
            G.DrawLine(Pens.White, Zone.Left + I, Zone.Top + I, Zone.Right - 1 - I, Zone.Top + I)
            G.DrawLine(Pens.White, Zone.Left + I, Zone.Top + I, Zone.Left + I, Zone.Bottom - 1 - I)
            G.DrawLine(Pens.Gray, Zone.Left + I, Zone.Bottom - 1 - I, Zone.Right - 1 - I, Zone.Bottom - 1 - I)
            G.DrawLine(Pens.Gray, Zone.Right - 1 - I, Zone.Top + I, Zone.Right - 1 - I, Zone.Bottom - 1 - I)
        Next
    End Sub
End Module
