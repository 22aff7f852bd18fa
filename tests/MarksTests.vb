''' <summary>
''' Opens HtmlForm from PROF1 after the seeded login and checks its round trips with the site. Marks
''' that are sent must come back. A class change must switch columns and move PROF1's list and
''' CLASSES with it. A class that the site cannot send must empty the grid, a mark over 20 must
''' become zero, and clearing then fetching again must give empty marks. Modals turns off parallel
''' tests, because these tests share the site's data.
''' </summary>
Public Class MarksTests
    ' The marks window as PROF1 opens it after the seeded teacher's login, on the first class.
    Private Shared Function OpenMarks() As HtmlForm
        Return OpenedBy(Of HtmlForm)(Function(Main) Main.Button1)
    End Function

    Private Shared Function Column(ByVal Marks As HtmlForm, ByVal Index As Integer) As String()
        ' The cells of one grid column as strings, one per row.
        Return Marks.TABLE1.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells(Index).Value)).ToArray()
    End Function

    <Fact>
    Public Sub Marks_Sent_Come_Back_When_The_Class_Is_Chosen_Again()
        Dim Marks = OpenMarks()
        Assert.Equal({"بلقاسم مراد", "زهرة بوعلام", "يوسف عمراني"}, Column(Marks, 0))
        ' Random.Next(1, 20) gives 1 to 19, so the mark is "01.50" to "19.50"; it differs between
        ' runs, so marks kept from an earlier run are unlikely to match.
        Dim Mark As String = Format(New Random().Next(1, 20), "00") & ".50"
        Marks.TABLE1.Rows(0).Cells(1).Value = Mark
        Marks.TABLE1.Rows(1).Cells(2).Value = "14"
        Marks.Check7.Checked = True
        Marks.ComboBox1.SelectedIndex = 2
        ' Yes confirms the send and OK closes the success box; Texts holds both messages in that
        ' order.
        Dim Texts = Answer(Sub() Marks.Button2.PerformClick(), Press(DialogResult.Yes), Press(DialogResult.OK))
        Assert.Equal({"هل تريد إرسال النتائج الموقع ؟ ", "تم إرسال النتائج الى الموقع بنجاح"}, Texts)
        Marks.ComboBox1.SelectedIndex = 0
        Marks.Check7.Checked = False
        ' The other class is chosen and then the first one again, so that the values checked below
        ' are the ones fetched anew from the site rather than those left in the controls.
        Marks.ComboBox2.SelectedIndex = 1
        Assert.Equal(2, Marks.TABLE1.Rows.Count)
        Marks.ComboBox2.SelectedIndex = 0
        Assert.Equal(Mark, Marks.TABLE1.Rows(0).Cells(1).Value)
        ' The "14" that was typed comes back with two decimals.
        Assert.Equal("14.00", Marks.TABLE1.Rows(1).Cells(2).Value)
        Assert.True(Marks.Check7.Checked)
        ' The checkbox and the ComboBox1 choice are sent with the marks and restored with them.
        Assert.Equal(2, Marks.ComboBox1.SelectedIndex)
        Marks.Button1.PerformClick()
        Assert.True(Marks.IsDisposed)
    End Sub

    <Fact>
    Public Sub The_Class_Shows_Its_Test_And_Guidance_Columns()
        Dim Marks = OpenMarks()
        Assert.True(Marks.TABLE1.Columns(2).Visible)
        Assert.True(Marks.TABLE1.Columns(6).Visible)
        Marks.ComboBox2.SelectedIndex = 1
        ' Changing HtmlForm's class moves PROF1's ComboBox2 too, and its handler sets
        ' CLASSES.Classe from the item's ItemData, here 12.
        Assert.Equal(1, WinProf.My.MyProject.Forms.PROF1.ComboBox2.SelectedIndex)
        Assert.Equal(12, CLASSES.Classe)
        Assert.False(Marks.TABLE1.Columns(2).Visible)
        Assert.False(Marks.TABLE1.Columns(6).Visible)
        Marks.Close()
    End Sub

    <Fact>
    Public Sub A_Class_That_The_Site_Fails_To_Send_Leaves_No_Marks_Of_The_Class_Before()
        Dim Marks = OpenedBy(Of HtmlForm)(Function(Main)
                                              ' Class 99 is not in the site's seed, so its
                                              ' noteprof request throws there and the site answers
                                              ' with status 500 and an error text.
                                              Main.ComboBox2.Items.Add(New Microsoft.VisualBasic.Compatibility.VB6.ListBoxItem("السنة 3 آداب  المادة  رياضيات", 99))
                                              Return Main.Button1
                                          End Function)
        Assert.Equal(3, Marks.TABLE1.Rows.Count)
        Dim Texts = Answer(Sub() Marks.ComboBox2.SelectedIndex = 2, Press(DialogResult.OK))
        Assert.Equal({"خطأ في الإتصال بالموقع"}, Texts)
        ' The failed fetch leaves an empty grid and the class list enabled again.
        Assert.Equal(0, Marks.TABLE1.Rows.Count)
        Assert.True(Marks.ComboBox2.Enabled)
        Marks.Close()
    End Sub

    <Fact>
    Public Sub A_Mark_Over_20_Becomes_0_With_Its_Message()
        Dim Marks = OpenMarks()
        Dim Texts = Answer(Sub()
                               ' The value goes through the editing control and EndEdit, as a
                               ' user's typing would, rather than being set on the cell directly.
                               Marks.TABLE1.CurrentCell = Marks.TABLE1.Rows(0).Cells(1)
                               Marks.TABLE1.BeginEdit(True)
                               Marks.TABLE1.EditingControl.Text = "25"
                               Marks.TABLE1.EndEdit()
                           End Sub, Press(DialogResult.OK))
        Assert.Equal({"لقد أدخلت قيمة أكبر من 20 ستحول الى 0"}, Texts)
        ' 25 is refused and the cell shows zero with two digits before the point.
        Assert.Equal("00.00", Marks.TABLE1.Rows(0).Cells(1).Value)
        Marks.Close()
    End Sub

    <Fact>
    Public Sub Clear_And_Fetch_Again_Gives_Empty_Marks()
        Dim Marks = OpenMarks()
        Marks.TABLE1.Rows(0).Cells(1).Value = "10.00"
        ' A mark is sent first, so that the clearing has something to remove.
        Answer(Sub() Marks.Button2.PerformClick(), Press(DialogResult.Yes), Press(DialogResult.OK))
        Dim Texts = Answer(Sub() Marks.Command2.PerformClick(), Press(DialogResult.Yes), Press(DialogResult.OK))
        Assert.Equal({"تؤدي عملية المسح الى حذف النقاط المسجلة ثم تحيين القائمة " & vbCrLf & "هل تريد أن تواصل ؟", "تم مسح و إعادة جلب التلاميذ"}, Texts)
        ' After clearing, the students are fetched again with an empty first mark for each.
        Assert.Equal({"", "", ""}, Column(Marks, 1))
        Marks.Close()
    End Sub
End Class
