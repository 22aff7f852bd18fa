' Turns a control into a framed label. TraceLab adds a docked, centred Label to the control,
' stores the pens and flags, and hooks the control's Paint event so that CADRE.GetLabelBarre
' redraws the frame on every repaint. SetLabText, GetText and SetLabForColor act on that inner
' label, so TraceLab must run before them.
Imports GalvivexDorlanex.PaintCadre

Public Class Labclas
    Dim IndexPaint, Grds As Integer
    Dim ColorBord1, ColorBord2 As Pen, Clfrm As Label
    Dim Cadr1, Cadr2 As Boolean
    Public Sub TraceLab(ByRef frm As Control, ByVal Grads As Integer, ByVal Paintall As GalvivexDorlanex.PaintCadre, ByVal PenColor1 As Pen, ByVal PenColor2 As Pen, ByVal Cadre1 As Boolean, ByVal Cadre2 As Boolean)

        Clfrm = New Label
        Cadr1 = Cadre1 : Cadr2 = Cadre2
        ' Dock Fill makes the label cover the whole control, and it inherits the control's text
        ' colour.
        frm.Controls.Add(Clfrm) : Clfrm.AutoSize = False : Clfrm.Dock = DockStyle.Fill
        Clfrm.AutoSize = False : Clfrm.TextAlign = ContentAlignment.MiddleCenter : Clfrm.ForeColor = frm.ForeColor
        frm.BackColor = Color.Transparent
        Grds = Grads
        ColorBord1 = PenColor1 : ColorBord2 = PenColor2 : IndexPaint = Paintall
        ' Calling TraceLab twice on one control adds a second label and a second Paint handler.
        AddHandler frm.Paint, AddressOf Me.TrLab
        frm.Refresh()
    End Sub

    Private Sub TrLab(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        On Error Resume Next
        ' Errors while drawing are ignored. sender.Height is resolved late-bound, and Cadr2 is
        ' passed before Cadr1.
        CADRE.GetLabelBarre(sender, e, Grds, sender.Height, IndexPaint, ColorBord1, ColorBord2, Cadr2, Cadr1)
    End Sub

    Public Sub SetLabText(ByVal Text As String)
        ' Blank or whitespace-only text is ignored, so this method cannot clear the label.
        If Len(Trim(Text)) = 0 Then : Exit Sub : Else
            Clfrm.Text = Text : Clfrm.BringToFront()
        End If
    End Sub

    Public Function GetText() As String
        Return Clfrm.Text
    End Function
    Public Sub SetLabForColor(ByVal Value As Color)
        Clfrm.ForeColor = Value
    End Sub
End Class
