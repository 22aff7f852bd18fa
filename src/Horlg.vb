' Draws the current time into a picture box by copying 18-pixel glyph strips from a colour sheet
' into slots WhitDigit wide: two hour digits, glyph 11, two minute digits, glyph 11, two second
' digits. The sheet colour follows the current second. DechAli and DcodAli shift each character
' code down or up by two, so one undoes the other.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Horlg
    Dim Indice, X1, X2 As Integer
    Dim Orlg1 As Byte, Cdr3D As Integer
    Private DD As New PictureBox
    Public Sub GetHeureDigit(ByVal Pic As PictureBox, ByVal WhitDigit As Integer)
        ' Cdr3D is the glyph height; a 3D border takes five pixels off so the glyphs stay inside
        ' it.
        If Pic.BorderStyle = BorderStyle.Fixed3D Then : Cdr3D = Pic.Height - 5 : Else : Cdr3D = Pic.Height : End If
        ' Draws at most once per new second, so polling faster costs nothing.
        ' One reading of the clock, so that hour, minute and second agree.
        Dim Instant As Date = Now
        If Orlg1 = Instant.Second Then : Exit Sub : End If
        Orlg1 = Instant.Second
        ' Each frame starts from the noir resource, and the previous image is disposed first to
        ' release it.
        If Pic.Image IsNot Nothing Then Pic.Image.Dispose()
        Pic.Image = My.Resources.noir
        Indice = WhitDigit : X1 = 0 : X2 = 0
        '#######  Hear #######
        Dim Hr As String = Support.Format(Instant.Hour, "00")
        Dim Val1 As Integer = Mid$(Hr, 1, 1) : SetDigit(Val1, Indice * 0, Indice, Pic)
        Val1 = Mid$(Hr, 2, 1) : SetDigit(Val1, Indice * 1, Indice, Pic) : X2 = 3 : X1 = 2 : SetDigit(11, Indice * 2, Indice, Pic)
        '################
        X1 = -6
        '#######  Minut #######.
        Hr = Support.Format(Instant.Minute, "00")
        Val1 = Mid$(Hr, 1, 1) : SetDigit(Val1, Indice * 3, Indice, Pic)
        Val1 = Mid$(Hr, 2, 1) : SetDigit(Val1, Indice * 4, Indice, Pic) : X1 = -6 : SetDigit(11, Indice * 5, Indice, Pic)
        '################
        X1 = -14
        '#######  Second  #######.
        Hr = Support.Format(Instant.Second, "00")
        Val1 = Mid$(Hr, 1, 1) : SetDigit(Val1, Indice * 6, Indice, Pic)
        Val1 = Mid$(Hr, 2, 1) : SetDigit(Val1, Indice * 7, Indice, Pic)
        '################
    End Sub
    '
    'Leb Assatrat
    '
    Private Sub SetDigit(ByVal Xsource As Integer, ByVal Xdest As Integer, ByVal Whid2 As Integer, ByVal PictureBox1 As PictureBox)
        ' The blue sheet is read only for its size, which sets the strip height, so it is released
        ' at once.
        Using Bleu As Bitmap = My.Resources.bleu
            DD.Width = Bleu.Width
            DD.Height = Bleu.Height
        End Using
        ' Sheet colour by second: 0-20 red, 21-40 green, 41-59 blue.
        Select Case Now.Second
            Case 0 To 20
                DD.Image = My.Resources.rouge1
            Case 21 To 40
                DD.Image = My.Resources.vert
            Case Else
                DD.Image = My.Resources.bleu
        End Select

        Dim Cod1 As New Bitmap(DD.Image)
        Dim Cod2 As New Bitmap(PictureBox1.Image)
        '
        Dim Grap As Graphics = Graphics.FromImage(Cod2)
        ' Glyph n starts at n*18 px, so glyph 7 starts at 126. The 18-px strip is stretched to
        ' Whid2 by Cdr3D.
        Dim DrawSource2 As New Rectangle(GetCord(Xsource), 0, 18, DD.Height)
        Dim DrawDest2 As New Rectangle(Xdest + X1, 0, Whid2, Cdr3D)
        Grap.DrawImage(Cod1, DrawDest2, DrawSource2, GraphicsUnit.Pixel)
        ' Each call replaces the picture box image with a fresh copy, so the old image and the
        ' temporary bitmaps are disposed here.
        Grap.Dispose() : Cod1.Dispose() : DD.Image.Dispose() : PictureBox1.Image.Dispose()
        PictureBox1.Image = Cod2
    End Sub
    Private Function GetCord(ByVal Value As Integer) As Integer
        Return Value * 18
    End Function
    ''' <summary>
    ''' Subtracts 2 from each character code, so "CD" becomes "AB". Empty input returns an empty
    ''' string.
    ''' </summary>
    Public Function DechAli(ByRef SECR As String) As String
        Dim CodAl As String = "", ChA As String = "", CodCH1 As Short
        If Len(SECR) = 0 Then : Return CodAl : End If
        For I As Integer = 1 To Len(SECR)
            CodCH1 = Asc(Mid$(SECR, I, 1)) - 2
            ChA = ChA & Chr(CodCH1)
        Next : CodAl = ChA
        Return CodAl
    End Function

    ''' <summary>
    ''' Adds 2 to each code, reversing DechAli. Empty input exits early and returns Nothing rather
    ''' than an empty string.
    ''' </summary>
    Public Function DcodAli(ByRef SECR As String) As String
        On Error Resume Next
        Dim CodAl As String = "", ChA As String = "", CodCH1 As Short
        If Len(SECR) = 0 Then : Exit Function : End If
        For I As Short = 1 To Len(SECR)
            CodCH1 = Asc(Mid$(SECR, I, 1)) + 2
            ChA = ChA & Chr(CodCH1)
        Next : CodAl = ChA
        Return CodAl
    End Function
End Class
