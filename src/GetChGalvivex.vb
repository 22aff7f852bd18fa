' Decodes a string of three-digit groups through two list controls. Each group minus 58 is
' searched in Chifre, and the found index plus 60 picks an item of Lcara. GetChar must run first;
' GetChiF then returns the stored result.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class GetChGalvivex

    Dim NbX, Index As Integer
    Dim Ch1, Ch2 As String, ChGlb As String
    Public Sub GetChar(ByVal Value As String, ByVal S As String)
        ' Returns without touching ChGlb unless S matches a fixed string; GetChiF checks its own
        ' fixed string in the same way.
        If S <> "ZAFDGHR8mO" Then : Exit Sub : End If
        Ch1 = ""
        For Index = 1 To Value.Length Step 3
            'Lcara       Chifre
            Ch2 = Support.Format(Val(Mid$(Value, Index, 3)) - 58, "000")
            NbX = Chifre.FindString(Ch2)
            ' Groups that are not found in Chifre add nothing to the result.
            If NbX > -1 Then : Ch1 = Ch1 & Lcara.Items.Item(NbX + 60).ToString : End If
        Next : ChGlb = Ch1
    End Sub

    Public Function GetChiF(ByVal S As String) As String
        If S = "DDFD58DQS8,5" Then : Return ChGlb : Else : Return "Merci" : End If
    End Function

    Private Sub GetChGalvivex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
