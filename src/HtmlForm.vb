Imports System.IO
Imports System.Net
Imports System.Text
Imports Microsoft.VisualBasic.Compatibility
Friend Class HtmlForm

    ''' <summary>
    ''' Holds the endpoint of the current request. Every handler reassigns it just before calling
    ''' `UploadData` or `DownloadString`.
    ''' </summary>
    Dim URL As String
    ''' <summary>
    ''' Holds the last load response split on "DFXZ". Element 0 is a header with the column-layout
    ''' flags, and each later element is a record tagged by its first two characters.
    ''' </summary>
    Dim Drray As Array

    ''' <summary>
    ''' Request body reused by every POST. It is rebuilt before each upload, so no earlier content
    ''' carries over.
    ''' </summary>
    Dim postArray As Byte()

    ''' <summary>
    ''' Copies the entries of `PROF1.ComboBox2` into the local list, with item data 0. The semester
    ''' combo is set to its first entry before the list is selected, so the load that follows
    ''' already has a semester value.
    ''' </summary>
    Private Sub HtmlForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ComboBox2.Items.Clear()
        ComboBox1.SelectedIndex = 0
        For ANB1 = 0 To PROF1.ComboBox2.Items.Count - 1
            ComboBox2.Items.Add(New VB6.ListBoxItem(PROF1.ComboBox2.Items(ANB1).ToString, 0))
        Next
        Me.Refresh()
        My.Application.DoEvents()
        ' Selecting the first entry raises `SelectedIndexChanged`, which fetches that entry's
        ' grid. The count check avoids setting an index on an empty list.
        If ComboBox2.Items.Count > 0 Then ComboBox2.SelectedIndex = 0
    End Sub

    Private Sub HtmlForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        On Error Resume Next
        ' `Enabled` works as a busy flag. The handler disables the list while it loads, so changes
        ' raised during a load return at once.
        If ComboBox2.Enabled = False Then Exit Sub
        PROF1.ComboBox2.SelectedIndex = ComboBox2.SelectedIndex
        ComboBox2.Enabled = False
        Command2.Enabled = False
        WebClient1.Headers.Clear()
        WebClient1.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
        URL = Scolarite & "noteprof.php"
        Dim Params As Array
        ' The `sel=6` request asks for the saved data of the selected entry. Values are joined
        ' into the body as they are, without URL encoding.
        postArray = System.Text.Encoding.UTF8.GetBytes("sel=6&classe=" & CLASSES.Classe & "&matier=" & CLASSES.Matier & "&code=" & Codenat & "&numprf=" & NUMERO)
        Dim Resp As Byte() = WebClient1.UploadData(URL, postArray)
        ' A missing response becomes an empty array. Splitting it then yields one empty header,
        ' and the grid is left cleared.
        If Resp Is Nothing Then Resp = New Byte() {} : ERREUR("خطأ", "خطأ في الإتصال بالموقع", MsgBoxStyle.Critical)
        ACHAINE1 = Encoding.Default.GetString(Resp)
        Drray = Split(System.Text.Encoding.UTF8.GetString(Resp), "DFXZ")
        TABLE1.Rows.Clear()
        ANB2 = 0
        ACHAINE4 = Replace(Drray(0), "FZ", "")
        ACHAINE4 = Trim(ACHAINE4)
        ' Example: header "FZ1AA0" becomes "1AA0", then {"1","0"}. `Params(0)` is 1, so column 2
        ' stays visible and column 3 becomes the narrow second mark.
        Params = Split(ACHAINE4, "AA")
        Params(0) = Val(Params(0))
        If Params(0) = 0 Then
            TABLE1.Columns(2).Visible = False
            TABLE1.Columns(3).Width = 90
            TABLE1.Columns(3).HeaderText = "الفرض"
        Else
            TABLE1.Columns(3).HeaderText = "ف2"
            TABLE1.Columns(3).Width = 45
            TABLE1.Columns(2).Visible = True
        End If
        ' A second flag of 1 hides column 6 and widens column 5 to 260. Any other value shows
        ' column 6, halves column 5 and renames columns 2 and 3.
        If Params(1) = 1 Then
            TABLE1.Columns(6).Visible = False
            TABLE1.Columns(5).Width = 260
        Else
            TABLE1.Columns(2).HeaderText = "تط/شف"
            TABLE1.Columns(3).HeaderText = "م.الفروض"
            TABLE1.Columns(5).Width = 130
            TABLE1.Columns(6).Visible = True
        End If
        ' Starts at 1 because element 0 was the header.
        For ANB1 = 1 To Drray.Length - 1
            Select Case Mid(Drray(ANB1), 1, 2)
                Case "FZ"
                    ACHAINE1 = Mid(Drray(ANB1), 3)
                    ' Skips "FZ" records that are 10 characters or shorter after trimming. Fields
                    ' 1–4 are formatted as marks, for example "12.5" becomes "12.50". Field 7 goes
                    ' into the first cell's `Tag`, where `Button2_Click` reads it back as the
                    ' row's key.
                    If Len(Trim(ACHAINE1)) > 10 Then
                        Rray = Split(ACHAINE1, ",")
                        TABLE1.Rows.Insert(ANB2, Rray(0), VB6.Format(Rray(1), "00.00"), VB6.Format(Rray(2), "00.00"), VB6.Format(Rray(3), "00.00"), VB6.Format(Rray(4), "00.00"), Rray(5), Rray(6))
                        TABLE1.Rows(ANB2).Cells(0).Tag = Rray(7)
                        ANB2 += 1
                    End If
                Case "YT"
                    ACHAINE1 = Mid(Drray(ANB1), 3)
                    ' A "YT" record is split on "A". Field 6 sets `Check7` and field 7 selects the
                    ' semester.
                    Rray = Split(ACHAINE1, "A")
                    Check7.CheckState = Rray(6)
                    ComboBox1.SelectedIndex = Rray(7)
            End Select
        Next
        Command2.Enabled = True
        ComboBox2.Enabled = True
        My.Application.DoEvents()
        ComboBox2.Focus()
    End Sub
    ''' <summary>
    ''' After confirmation, relabels columns 2 and 3 according to `ECOLE`, then sends `sel=5` with
    ''' the semester index. If a response arrives, it reloads the grid through the selection
    ''' handler.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        On Error Resume Next
        If Message(MsgBoxStyle.YesNo, "مسح ثم إعادة الجلب", "تؤدي عملية المسح الى حذف النقاط المسجلة ثم تحيين القائمة " & vbCrLf & "هل تريد أن تواصل ؟", MsgBoxStyle.Critical, Bouton1.NoBoton) = MsgBoxResult.No Then Exit Sub
        If ECOLE = 2 Then
            TABLE1.Columns(2).HeaderText = "تط/شف"
            TABLE1.Columns(3).HeaderText = "م.الفروض"
        Else
            TABLE1.Columns(2).HeaderText = "ف1"
            TABLE1.Columns(3).HeaderText = "ف2"

        End If
        ' Takes the text before "-" and after ":" of the selected entry. Example: "3A - X : 2"
        ' gives "3A" and "2".
        ANB1 = InStr(ComboBox2.Text, "-")
        ACHAINE1 = Trim(Mid(ComboBox2.Text, 1, ANB1 - 1))
        ANB1 = InStr(ComboBox2.Text, ":")
        ACHAINE2 = Trim(Mid(ComboBox2.Text, ANB1 + 1))
        WebClient1.Headers.Clear()
        WebClient1.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
        URL = Scolarite & "noteprof.php"
        postArray = System.Text.Encoding.UTF8.GetBytes("sel=5&classe=" & CLASSES.Classe & "&matier=" & CLASSES.Matier & "&code=" & Codenat & "&sem=" & ComboBox1.SelectedIndex & "&numprf=" & NUMERO)
        Dim Resp As Byte() = WebClient1.UploadData(URL, postArray)
        ' With no response it exits before the reload and the confirmation message.
        If Resp Is Nothing Then ERREUR("خطأ", "خطأ في الإتصال بالموقع", MsgBoxStyle.Critical) : Exit Sub
        ACHAINE1 = Encoding.Default.GetString(Resp)
        ' Called directly, so it runs even though the selection did not change. `ComboBox2` is
        ' enabled at this point, so the guard lets it through.
        ComboBox2_SelectedIndexChanged(ComboBox2, Nothing)
        ERREUR("جلب", "تم مسح و إعادة جلب التلاميذ", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Writes the grid to a local file and notifies the server with `sel=7`. It then uploads the
    ''' file by FTP while polling for progress, and finalizes with `sel=8`. Success is judged by the
    ''' "BIEN1959" marker in the final response.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        If TABLE1.Rows.Count = 0 Then Exit Sub
        If Button2.Enabled = False Then Exit Sub
        ComboBox2.Enabled = False
        If Message(MsgBoxStyle.YesNo, "إرسال", "هل تريد إرسال النتائج الموقع ؟ ", MsgBoxStyle.Information, Bouton1.YesBoton) = MsgBoxResult.No Then
            ComboBox2.Enabled = True
            Exit Sub
        End If
        ' `Button2` stays disabled until the end, so a second click cannot start another send.
        Button2.Enabled = False
        Jauge1.Visible = True
        GetCentre(Me, Zalnotro3D1)
        Zalnotro3D1.Visible = True
        Zalnotro3D1.BringToFront()
        Zalnotro3D1.Refresh()
        My.Application.DoEvents()
        ACHAINE3 = My.Application.Info.DirectoryPath & "\ali.trs"
        ' Deleting first matters because binary mode writes over existing bytes without
        ' truncating. Without it, a shorter new file would keep the tail of the old one.
        If File.Exists(ACHAINE3) Then Kill(ACHAINE3)
        FileOpen(1, ACHAINE3, OpenMode.Binary, OpenAccess.Write)
        ACHAINE1 = "11FAL" & VB6.GetItemData(ComboBox2, ComboBox2.SelectedIndex)
        FilePut(1, ACHAINE1 & vbCrLf)
        ACHAINE1 = "14FAL0A0A0A0A0A0A" & Check7.CheckState & "A" & ComboBox1.SelectedIndex
        FilePut(1, ACHAINE1 & vbCrLf)
        For ANB1 = 0 To TABLE1.Rows.Count - 1
            ' Builds one line per row: the key from `Tag`, the four marks passed through `Val`,
            ' and the two text cells in single quotes. Example: key 57 with
            ' "12.50","08.00","00.00","15.25","ok","" gives "10FAL57,12.5,8,0,15.25,'ok',''".
            ACHAINE1 = "10FAL" & TABLE1.Rows(ANB1).Cells(0).Tag & "," & Val(TABLE1.Rows(ANB1).Cells(1).Value.ToString) & "," & Val(TABLE1.Rows(ANB1).Cells(2).Value.ToString) & "," & Val(TABLE1.Rows(ANB1).Cells(3).Value.ToString) & "," & Val(TABLE1.Rows(ANB1).Cells(4).Value.ToString) & ",'" & TABLE1.Rows(ANB1).Cells(5).Value.ToString & "','" & TABLE1.Rows(ANB1).Cells(6).Value.ToString & "'"
            FilePut(1, ACHAINE1 & vbCrLf)
        Next
        ACHAINE1 = "19FAL" & Check7.CheckState
        FilePut(1, ACHAINE1 & vbCrLf)
        FileClose(1)
        ACHAINE5 = "p" & Codenat & ".prf"
        ' The progress bar is scaled to the file size in bytes, to match the progress values the
        ' server reports.
        Jauge1.Maximum = FileLen(ACHAINE3)
        WebClient1.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
        URL = Scolarite & "noteprof.php"
        ' This body is encoded with code page 1256, where the earlier requests used UTF-8.
        postArray = System.Text.Encoding.GetEncoding(1256).GetBytes("sel=7&mps=" & ACHAINE5)
        Dim Resp As Byte() = WebClient1.UploadData(URL, postArray)
        ACHAINE1 = Encoding.Default.GetString(Resp)

        WebClient2.Credentials = New NetworkCredential("upload@results.example", Mps_irsal)
        ' `UploadFileAsync` returns immediately. The loop below pumps messages until the upload is
        ' no longer busy.
        WebClient2.UploadFileAsync(New Uri("ftp://results.example/" & ACHAINE5), ACHAINE3)
        Do Until WebClient2.IsBusy = False
            Application.DoEvents()
            ANB1 += 1
            ' When the counter passes 5 it resets to 0, so after the first check the server is
            ' queried every sixth pass.
            If ANB1 > 5 Then
                URL = SitStr & "divers/updbelrinor.php?code=" & Codenat & "&sel=1&fic=" & ACHAINE5
                ACHAINE1 = WebClient1.DownloadString(URL)
                ANB1 = 0
                If InStr(ACHAINE1, "BIEN") > 0 Then
                    ' The progress number sits between "BIEN" and "ALI". Example: "BIEN2048ALI"
                    ' gives `Mid` starting after "BIEN" for 4 characters, so the value is 2048.
                    ANB6 = InStr(ACHAINE1, "BIEN") + 4 : ANB2 = InStr(ACHAINE1, "ALI")
                    ANB5 = Val(Mid(ACHAINE1, ANB6, ANB2 - ANB6))
                    Jauge1.Value = ANB5
                End If
            End If
        Loop
        ANB1 = InStr(ComboBox2.Text, "-")
        ACHAINE1 = Trim(Mid(ComboBox2.Text, 1, ANB1 - 1))
        ANB1 = InStr(ComboBox2.Text, ":")
        ACHAINE2 = Trim(Mid(ComboBox2.Text, ANB1 + 1))
        WebClient1.Headers.Clear()
        WebClient1.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
        URL = Scolarite & "noteprof.php"
        ' The `sel=8` request names the uploaded file so the server can take it in.
        postArray = System.Text.Encoding.GetEncoding(1256).GetBytes("sel=8&classe=" & CLASSES.Classe & "&matier=" & CLASSES.Matier & "&code=" & Codenat & "&numprf=" & NUMERO & "&fic=" & ACHAINE5)
        Resp = WebClient1.UploadData(URL, postArray)
        ACHAINE1 = Encoding.Default.GetString(Resp)
        If InStr(ACHAINE1, "BIEN1959") > 0 Then
            ERREUR("النتائج", "تم إرسال النتائج الى الموقع بنجاح", MsgBoxStyle.Information)
        Else
            ERREUR("النتائج", "حصل خطأ في إرسال النتائج الى الموقع", MsgBoxStyle.Critical)
        End If
        ' Hides the progress panel and re-enables both controls whatever the outcome.
        Zalnotro3D1.Visible = False
        ComboBox2.Enabled = True
        Button2.Enabled = True

    End Sub
    Private Sub Zalnotro3D1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Zalnotro3D1.Paint
        ' dessine un 3D dans la boite
        On Error Resume Next
        ' Draws the frame of the progress panel on each repaint.
        CADREANCIEN.GeCadre(Zalnotro3D1, e, 4, Color.Azure, "", 20)
    End Sub
    ''' <summary>
    ''' Marks in columns 1–3 above 20 are reset to 0 with a message, and column 4 above 60 is reset
    ''' silently. Columns 1–4 are then reformatted, for example "7.5" becomes "07.50" and "25"
    ''' becomes "00.00".
    ''' </summary>
    Private Sub TABLE1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TABLE1.CellEndEdit
        On Error Resume Next
        If e.ColumnIndex > 0 And e.ColumnIndex < 4 Then
            If Val(TABLE1.CurrentCell.Value) > 20 Then
                ERREUR("خطأ", "لقد أدخلت قيمة أكبر من 20 ستحول الى 0", MsgBoxStyle.Critical)
                TABLE1.CurrentCell.Value = 0
            End If
        End If
        If e.ColumnIndex = 4 And Val(TABLE1.CurrentCell.Value) > 60 Then TABLE1.CurrentCell.Value = 0
        If e.ColumnIndex > 0 And e.ColumnIndex < 5 Then TABLE1.CurrentCell.Value = VB6.Format(Val(TABLE1.CurrentCell.Value), "00.00")
    End Sub
End Class
