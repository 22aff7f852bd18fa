' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which is not to be had here:
' only the members that WinProf calls.

Namespace VB6

    Public Module Support
        ' As VB6's Format: a numeric string is formatted as the number it holds, an empty one stays empty.
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If TypeOf Expression Is String AndAlso Len(Expression) = 0 Then Return ""
            If TypeOf Expression Is String AndAlso IsNumeric(Expression) Then Expression = CDbl(Expression)
            Return Strings.Format(Expression, Style)
        End Function

        Public Function GetItemData(ByVal List As Object, ByVal Index As Integer) As Integer
            Dim Item As ListBoxItem = TryCast(List.Items(Index), ListBoxItem)
            If Item Is Nothing Then Return 0
            Return Item.ItemData
        End Function
    End Module

    ' A list entry that carries a number beside its text, as VB6's ItemData.
    Public Class ListBoxItem
        Public ItemString As String
        Public ItemData As Integer

        Public Sub New(ByVal ItemString As String, ByVal ItemData As Integer)
            Me.ItemString = ItemString
            Me.ItemData = ItemData
        End Sub

        Public Overrides Function ToString() As String
            Return ItemString
        End Function
    End Class

    ' A VB6 control array of labels: keeps each label under its index.
    Public Class LabelArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly Labels As New Dictionary(Of Short, Label)

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal Item As Label, ByVal Index As Short)
            Labels(Index) = Item
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
