Imports System.IO

''' <summary>
''' Drives the DEVOIR window only through its buttons, grid and PROF1's file dialogs. Answer runs an
''' action, replies to each window it opens in turn, and returns the message texts shown.
''' </summary>
Public Class SubjectsTests
    ' The subjects window as PROF1 opens it after the seeded teacher's login, on the first level.
    Private Shared Function OpenSubjects() As DEVOIR
        Return OpenedBy(Of DEVOIR)(Function(Main) Main.Button2)
    End Function

    ' A reply to a file dialog of PROF1 that types this file's name and presses its Open or Save button.
    Private Shared Function Choose(ByVal Dialog As FileDialog, ByVal FileName As String) As Action(Of Form)
        Return Sub(Window)
                   ' The dialog's name box and Open or Save button are private fields read by
                   ' name; if a name is missing, GetField gives Nothing and the reply throws.
                   Dim Field = Function(Name As String) GetType(FileDialog).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Dialog)
                   Field("fileNameComboBox").Text = FileName
                   Field("openSaveButton").PerformClick()
               End Sub
    End Function

    ' A file on the root of the files.example FTP stand-in.
    Private Shared Function OnFtpRoot(ByVal Name As String) As String
        ' Climbs four folders from the test output folder to stubs/data/files, where the uploaded
        ' files land.
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "data", "files", Name)
    End Function

    ' A double click of the user on the table's current cell.
    Private Shared Sub DoubleClick(ByVal Table As DataGridView)
        ' Calling the protected OnDoubleClick raises the grid's double click without a mouse; it
        ' acts on CurrentCell, so callers set that first.
        Table.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Table, {EventArgs.Empty})
    End Sub

    ' A subject file of a real subject's size: its content line, then 40 KB of random bytes.
    Private Shared Sub WriteSubject(ByVal FileName As String, ByVal Line As String)
        ' VB array bounds are upper indexes, so 40959 gives 40960 bytes, 40 KB.
        Dim Rest(40959) As Byte
        Dim Random As New Random()
        Random.NextBytes(Rest)
        File.WriteAllBytes(FileName, Text.Encoding.UTF8.GetBytes(Line & vbLf).Concat(Rest).ToArray())
    End Sub

    Private Shared Function Row(ByVal Subjects As DEVOIR, ByVal Content As String) As DataGridViewRow
        ' Column 2 holds the content; Nothing comes back when no row matches, which the refusal
        ' tests assert.
        Return Subjects.TABLE1.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(R) CStr(R.Cells(2).Value) = Content)
    End Function

    <Fact>
    Public Sub A_New_Subject_Is_Uploaded_Listed_And_Downloaded_Again()
        Dim Subjects = OpenSubjects(), Main = WinProf.My.MyProject.Forms.PROF1
        ' The random number keeps the content unique across runs, so Row finds this run's entry;
        ' the Arabic text and + = & must come back unchanged.
        Dim Content As String = "سلسلة 1+1=2 & " & New Random().Next(100000)
        Dim Upload As String = Path.Combine(Path.GetTempPath(), "سلسلة 1+1&2.txt"), Download As String = Upload & ".down"
        WriteSubject(Upload, Content & " - تمرين 1")
        Subjects.Button6.PerformClick()
        Subjects.ComboBox3.SelectedIndex = 0
        Subjects.TextBox2.Text = Content
        ' The file dialogs belong to PROF1, not DEVOIR; after the choice, Label3.Tag holds the
        ' bare file name.
        Answer(Sub() Subjects.Button3.PerformClick(), Choose(Main.OpenFile1, Upload))
        Assert.Equal("سلسلة 1+1&2.txt", Subjects.Label3.Tag)
        ' Press(OK) dismisses the single message box the send shows.
        Dim Texts = Answer(Sub() Subjects.Button2.PerformClick(), Press(DialogResult.OK))
        Assert.Equal({"تم إرسال المعلومات بنجاح"}, Texts)
        Dim Entry = Row(Subjects, Content)
        Assert.Equal("رياضيات", Entry.Cells(1).Value)
        Assert.Equal("سلسلة 1+1&2.txt", Entry.Cells(3).Value)
        ' The name on the server is built from "ex101", the tag of cell 0 and ".txt", not from the
        ' user's file name, while cell 3 shows the original name.
        Dim FtpName As String = Entry.Cells(3).Tag
        Assert.Equal("ex101" & Entry.Cells(0).Tag & ".txt", FtpName)
        Assert.Equal(File.ReadAllBytes(Upload), File.ReadAllBytes(OnFtpRoot(FtpName)))
        Assert.True(Main.Enabled)

        Subjects.TABLE1.CurrentCell = Entry.Cells(3)
        File.Delete(Download)
        ' The replies go in order: the save dialog, OK on the result, then No to the question
        ' about opening the file; the first recorded text is empty.
        Texts = Answer(Sub() DoubleClick(Subjects.TABLE1),
                       Choose(Main.SaveFile1, Download), Press(DialogResult.OK), Press(DialogResult.No))
        Assert.Equal({"", "تم تحميل موضوع " & Download & " بنجاح ", "هل تريد فتح الملف المحمل ؟"}, Texts)
        Assert.Equal(File.ReadAllBytes(Upload), File.ReadAllBytes(Download))

        WriteSubject(Upload, Content & " - الحل")
        ' Button9 uploads the solution for the same entry; its server name sits in the tag of cell
        ' 4 with the "co101" prefix.
        Answer(Sub() Subjects.Button9.PerformClick(), Choose(Main.OpenFile1, Upload))
        Entry = Row(Subjects, Content)
        Assert.Equal("co101" & Entry.Cells(0).Tag & ".txt", Entry.Cells(4).Tag)
        Assert.Equal("أحمد بن علي - ثانوية الأمير عبد القادر", Entry.Cells(6).Tag)
        Subjects.TABLE1.CurrentCell = Entry.Cells(4)
        File.Delete(Download)
        Answer(Sub() DoubleClick(Subjects.TABLE1),
               Choose(Main.SaveFile1, Download), Press(DialogResult.OK), Press(DialogResult.No))
        Assert.Equal(File.ReadAllBytes(Upload), File.ReadAllBytes(Download))
        Subjects.Close()
    End Sub

    <Fact>
    Public Sub An_Own_Entry_Is_Edited_And_Its_File_Replaced()
        Dim Subjects = OpenSubjects(), Main = WinProf.My.MyProject.Forms.PROF1
        Dim Upload As String = Path.Combine(Path.GetTempPath(), "بديل+1&2.pdf")
        File.WriteAllText(Upload, "نسخة " & New Random().Next(100000))
        ' With CheckBox1 checked only the teacher's own entries are listed, so Rows(0) is one this
        ' teacher may edit.
        Subjects.CheckBox1.Checked = True
        Dim Entry = Subjects.TABLE1.Rows(0)
        Dim Content As String = "معدل 1+1=2 & " & New Random().Next(100000)
        Subjects.TABLE1.CurrentCell = Entry.Cells(0)
        ' Button10 loads the current row into the form, copying cell 2 into TextBox2.
        Subjects.Button10.PerformClick()
        Assert.Equal(Entry.Cells(2).Value, Subjects.TextBox2.Text)
        Subjects.TextBox2.Text = Content
        Assert.Equal({"تم إرسال المعلومات بنجاح"}, Answer(Sub() Subjects.Button2.PerformClick(), Press(DialogResult.OK)))
        ' The send updates the same row object in place.
        Assert.Equal(Content, Entry.Cells(2).Value)
        Answer(Sub() Subjects.Button7.PerformClick(), Choose(Main.OpenFile1, Upload))
        Entry = Row(Subjects, Content)
        Assert.Equal("بديل+1&2.pdf", Entry.Cells(3).Value)
        Assert.Equal(File.ReadAllBytes(Upload), File.ReadAllBytes(OnFtpRoot(Entry.Cells(3).Tag)))
        Subjects.Close()
    End Sub

    <Fact>
    Public Sub Another_Teachers_Entry_Cannot_Be_Edited_Nor_Shown_With_Own_Subjects()
        Dim Subjects = OpenSubjects()
        Subjects.TABLE1.CurrentCell = Row(Subjects, "تمارين في المادة والطاقة").Cells(0)
        ' Button10 on another teacher's row only shows a refusal and leaves Panel1 hidden.
        Dim Texts = Answer(Sub() Subjects.Button10.PerformClick(), Press(DialogResult.OK))
        Assert.Equal({"لا يمكنك تعديل ملف هذا الموضوع لأنك لم تضعه في الموقع"}, Texts)
        Assert.False(Subjects.Panel1.Visible)
        Subjects.CheckBox1.Checked = True
        Assert.Null(Row(Subjects, "تمارين في المادة والطاقة"))
        Subjects.Close()
    End Sub

    <Fact>
    Public Sub A_Subject_Whose_File_The_Ftp_Server_Refuses_Is_Not_Registered()
        Dim Subjects = OpenSubjects(), Main = WinProf.My.MyProject.Forms.PROF1
        Dim Content As String = "مرفوض " & New Random().Next(100000)
        Dim Upload As String = Path.Combine(Path.GetTempPath(), "مرفوض.txt")
        WriteSubject(Upload, Content)
        Subjects.Button6.PerformClick()
        Subjects.TextBox2.Text = Content
        Answer(Sub() Subjects.Button3.PerformClick(), Choose(Main.OpenFile1, Upload))
        ' The shared Mps_epreuves is set wrong so the server refuses the file; Finally restores it
        ' even if the assert fails, keeping later tests working.
        Dim Password As String = Mps_epreuves
        Mps_epreuves = "wrong"
        Try
            Dim Texts = Answer(Sub() Subjects.Button2.PerformClick(), Press(DialogResult.OK))
            Assert.Equal({"تم حصل خطأ أثناء النقل"}, Texts)
        Finally
            Mps_epreuves = Password
        End Try
        ' After the failed send no row holds the content, and PROF1 is enabled again.
        Subjects.Button5.PerformClick()
        Assert.Null(Row(Subjects, Content))
        Assert.True(Main.Enabled)
        Subjects.Close()
    End Sub

    <Fact>
    Public Sub A_Send_With_No_Content_Is_Refused()
        Dim Subjects = OpenSubjects()
        Subjects.Button6.PerformClick()
        ' Content of only spaces counts as empty.
        Subjects.TextBox2.Text = "  "
        Dim Texts = Answer(Sub() Subjects.Button2.PerformClick(), Press(DialogResult.OK))
        Assert.Equal({"حدد المحتوى"}, Texts)
        Subjects.Close()
    End Sub
End Class
