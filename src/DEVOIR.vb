Imports System.Text
Imports System.net
Imports Microsoft.VisualBasic.Compatibility

Public Class DEVOIR
    ''' <summary>
    ''' URL is rebuilt before every request to the epreuves.php service under Scolarite. Every
    ''' method shares it, so it only ever holds the most recent request address.
    ''' </summary>
    Dim URL As String
    ''' <summary>
    ''' responseArray receives the raw reply bytes from WebClient1.UploadData. Callers decode them
    ''' either with code page 1256 or with the default encoding, depending on the call.
    ''' </summary>
    Dim responseArray() As Byte
    ''' <summary>
    ''' postArray holds the form-urlencoded body, encoded with code page 1256, for the next
    ''' UploadData call.
    ''' </summary>
    Dim postArray() As Byte
    ''' <summary>
    ''' Drray holds a server reply split on the separator "DFXZ". Only the pieces that begin with
    ''' "FZ" are treated as records.
    ''' </summary>
    Dim Drray As Array

#Region "Procedure et fontion"

    ''' <summary>
    ''' Disposes the form once it has closed. On Error Resume Next swallows any failure, for example
    ''' when a close button has already disposed it.
    ''' </summary>
    Private Sub DEVOIR_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the status labels and the description box, records this form's name in FEN, and
    ''' selects the first branch and subject. If ComboBox1 starts with no selection, setting its
    ''' index to 0 raises SelectedIndexChanged, which loads the subject list and the table.
    ''' </summary>
    Private Sub DEVOIR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Label3.Text = ""
        Label7.Text = ""
        Label6.Text = ""
        Label4.Text = ""
        TextBox2.Clear()
        FEN = Me.Name
        ComboBox1.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Asks the server (sel=4) for the stored size of nomFic and uses it as the progress bar
    ''' maximum for a download. The number is the text between "BIEN" and "ALI". For example, the
    ''' reply "BIEN2048ALI" gives ANB6=5 and ANB2=9, so Mid takes 4 characters and yields 2048.
    ''' Without "BIEN" in the reply, the maximum keeps its previous value.
    ''' </summary>
    Private Sub GetLenFic(ByVal nomFic As String)
        On Error Resume Next
        URL = Scolarite & "epreuves.php?sel=4&fic=" & nomFic
        ACHAINE1 = ""
        ACHAINE1 = WebClient1.DownloadString(URL)
        If InStr(ACHAINE1, "BIEN") > 0 Then
            ANB6 = InStr(ACHAINE1, "BIEN") + 4
            ANB2 = InStr(ACHAINE1, "ALI")
            ANB7 = Val(Mid(ACHAINE1, ANB6, ANB2 - ANB6))
            Jauge2.Maximum = ANB7
        End If
    End Sub

    ''' <summary>
    ''' Dragging inside the top 20 pixels moves the form, acting as a custom title bar drawn in
    ''' DEVOIR_Paint.
    ''' </summary>
    Private Sub DEVOIR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Y < 20 Then MoveForm(Me)
    End Sub

    ''' <summary>
    ''' The hand cursor marks the same 20-pixel strip that MouseDown treats as draggable.
    ''' </summary>
    Private Sub DEVOIR_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If e.Y < 20 Then Me.Cursor = Cursors.Hand Else Me.Cursor = Cursors.Default
    End Sub

    Private Sub DEVOIR_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        On Error Resume Next
        CADREANCIEN.GetBarre(Me, e, 6)
    End Sub

    ''' <summary>
    ''' Closes and disposes the form. Errors are ignored because FormClosed disposes it too.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        GetUplFille()
    End Sub

    ''' <summary>
    ''' Lets the user pick a local file. The full path goes into Label3.Text and the bare file name
    ''' into Label3.Tag. Callers treat an empty Tag as "no file chosen", which is what a cancelled
    ''' dialog leaves, because the loop never runs on an empty name.
    ''' </summary>
    Private Sub GetUplFille()
        On Error Resume Next
        Label3.Text = ""
        Label3.Tag = ""
        ' Resetting first clears any earlier FileName, so a cancelled dialog cannot return the
        ' previous pick.
        PROF1.OpenFile1.Reset()
        PROF1.OpenFile1.ShowDialog()
        Label3.Text = PROF1.OpenFile1.FileName()
        ANB1 = Len(Label3.Text)
        ' Scans backwards for the last directory separator. For "C:\docs\sujet.pdf" the scan stops
        ' at position 8, and Tag becomes "sujet.pdf".
        While ANB1 >= 1
            If Mid(Label3.Text, ANB1, 1) = IO.Path.DirectorySeparatorChar Then
                Label3.Tag = Mid(Label3.Text, ANB1 + 1)
                Exit While
            End If
            ANB1 = ANB1 - 1
        End While
        If Len(Trim(Label3.Tag)) > 0 Then
            ' A file rejected by TestValidFic clears both the path and the name, so callers see no
            ' file.
            If TestValidFic(Label3.Tag, Label3.Text) = False Then
                Label3.Text = ""
                Label3.Tag = ""
            End If
        End If
    End Sub

    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        GET_FOC(Me.TextBox2)
    End Sub

    ''' <summary>
    ''' Submits Panel1. A positive Val(Button6.Tag), set to 11 by Button10, edits only the
    ''' description of the current row. Otherwise it creates a new entry, which needs a file to
    ''' upload.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        If Button2.Enabled = False Then Exit Sub
        GetCentre(Me, Panel1)
        Label4.Text = ""
        TextBox2.Text = Trim(TextBox2.Text)
        ' An empty description is refused before any request is sent, and focus goes back to the
        ' box.
        If Len(TextBox2.Text) = 0 Then
            ERREUR("خطأ", "حدد المحتوى", MsgBoxStyle.Critical)
            Me.TextBox2.Focus()
            Exit Sub
        End If
        ' Modification
        If Val(Button6.Tag) > 0 Then
            ' Cells(1).Tag holds the owner number loaded from field 11 in Button5_Click. Only the
            ' teacher whose NUMERO matches may edit the row.
            If NUMERO <> TABLE1.CurrentRow.Cells(1).Tag Then
                ERREUR("تعديل", "لا يمكنك تعديل ملف هذا الموضوع لأنك لم تضعه في الموقع", MsgBoxStyle.Critical)
                Exit Sub
            End If
            WebClient1.Headers.Clear()
            WebClient1.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
            URL = Scolarite & "epreuves.php"
            ANB1 = Val(TABLE1.CurrentRow.Cells(0).Tag.ToString)
            ' sel=8 posts the row id from Cells(0).Tag and the URL-encoded description. The
            ' subject and branch texts are appended without encoding.
            Me.postArray = System.Text.Encoding.GetEncoding(1256).GetBytes("sel=8&numero=" & ANB1 & "&contu=" & System.Web.HttpUtility.UrlEncode(TextBox2.Text, Encoding.GetEncoding(1256)) & "&matier=" & ComboBox3.Text & "&branche=" & Me.ComboBox4.Text)
            Me.responseArray = Nothing : ACHAINE1 = ""
            Me.responseArray = WebClient1.UploadData(URL, postArray)
            ACHAINE1 = System.Text.Encoding.Default.GetString(responseArray)
            ' Success is judged only by a fixed marker appearing anywhere in the reply, compared
            ' without regard to case.
            If InStr(ACHAINE1, "BINEALI19959", CompareMethod.Text) > 0 Then ERREUR("إرسال", "تم إرسال المعلومات بنجاح", MsgBoxStyle.Information) Else ERREUR("إرسال", "تم حصل خطأ أثناء النقل", MsgBoxStyle.Critical)
            ACHAINE1 = ""
            ' The grid row is updated locally rather than reloaded, so it shows the new subject
            ' and description right away.
            TABLE1.CurrentRow.Cells(1).Value = ComboBox3.Text
            TABLE1.CurrentRow.Cells(2).Value = Me.TextBox2.Text
            Panel1.Visible = False
            Exit Sub
        End If

        ' In create mode a file is required. Without one, Panel2 is hidden and nothing is sent,
        ' while Panel1 stays open.
        If Len(Trim(Label3.Tag)) = 0 Then
            Panel2.Visible = False
            Exit Sub
        End If
        ANB3 = 0
        ' ACHAINE2 takes everything after the first dot as the extension, so "td.v2.pdf" gives
        ' "v2.pdf". With no dot, InStr returns 0 and the whole name is kept.
        ANB2 = InStr(Label3.Tag, ".")
        ACHAINE2 = Mid(Label3.Tag, ANB2 + 1)

        ' Disables the inputs so the DoEvents loops below cannot start a second transfer while
        ' messages are being pumped.
        Ena(False)
        My.Application.DoEvents()

        ' sel=1 returns a number between "BIEN" and "ALI598". It becomes the id inside the stored
        ' file name. A value of 0, including an unparsable reply, aborts with an error and
        ' re-enables the form.
        URL = Scolarite & "epreuves.php" & "?sel=1"
        ACHAINE1 = WebClient1.DownloadString(URL)
        ANB3 = InStr(ACHAINE1, "BIEN") + 4
        ANB4 = InStr(ACHAINE1, "ALI598")
        ANB4 = Val(Mid(ACHAINE1, ANB3, ANB4 - ANB3))
        If ANB4 = 0 Then ERREUR("إرسال", "تم حصل خطأ أثناء النقل", MsgBoxStyle.Critical) : Ena(True) : Exit Sub
        ' The stored name is a prefix, NUMERO, the id and the extension. For example, the "ex"
        ' prefix, NUMERO 12, id 345 and pdf give "ex12345.pdf". The "co" prefix is used when
        ' Button6.Tag is non-zero.
        If Val(Button6.Tag) = 0 Then
            ANB3 = 0
            ACHAINE5 = "ex" & NUMERO & ANB4 & "." & ACHAINE2
        Else
            ANB3 = 1
            ACHAINE5 = "co" & NUMERO & ANB4 & "." & ACHAINE2
        End If
        GetCentre(Me, Panel2)
        Panel2.BringToFront()
        Panel2.Visible = True
        My.Application.DoEvents()
        ' sel=2 tells the server the stored name before the FTP upload starts. Its reply is read
        ' but never checked.
        URL = Scolarite & "epreuves.php?sel=2&fic=" & ACHAINE5
        ACHAINE1 = WebClient1.DownloadString(URL)
        WebClient2.Credentials = New System.Net.NetworkCredential("epreuves@files.example", Mps_epreuves)
        ' The upload runs asynchronously to FTP_C plus the stored name. The gauge maximum is set
        ' to the local file length so server-side sizes can be compared against it.
        WebClient2.UploadFileAsync(New Uri(FTP_C & ACHAINE5), Label3.Text)
        Jauge2.Maximum = FileLen(Label3.Text)
        ANB1 = 0
        ' Busy-waits while pumping messages. Every 11th pass it asks the server how many bytes
        ' have arrived, through GetSizeFill.
        While WebClient2.IsBusy
            Application.DoEvents()
            ANB1 += 1
            If ANB1 > 10 Then
                GetSizeFill()
                ANB1 = 0
            End If
        End While
        ' After the transfer, ANB7 is reset and the size is queried once more. If the server size
        ' differs from the local length, the record is not registered and the form is re-enabled.
        ANB7 = 0 : GetSizeFill()
        If ANB7 <> Jauge2.Maximum Then ERREUR("إرسال", "تم حصل خطأ أثناء النقل", MsgBoxStyle.Critical) : Panel2.Visible = False : Ena(True) : Exit Sub
        Jauge2.Value = Jauge2.Maximum
        Label4.Text = ""
        WebClient1.Headers.Clear()
        WebClient1.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
        URL = Scolarite & "epreuves.php"
        ' sel=3 registers the uploaded file with teacher, branch, subject, stored name, Codenat,
        ' encoded description, the teacher label plus LYCEE, and the encoded original name.
        ACHAINE5 = "sel=3&numprof=" & NUMERO & "&branche=" & ComboBox4.Text & "&matier=" & ComboBox3.Text & "&fic=" & ACHAINE5 & "&code=" & Codenat & "&contu=" & System.Web.HttpUtility.UrlEncode(TextBox2.Text, Encoding.GetEncoding(1256)) & "&nomprof=" & PROF1.Label1.Tag & " - " & LYCEE & "&nmilf=" & System.Web.HttpUtility.UrlEncode(Label3.Tag, Encoding.GetEncoding(1256))
        Me.postArray = System.Text.Encoding.GetEncoding(1256).GetBytes(ACHAINE5)
        Me.responseArray = Nothing : ACHAINE1 = ""
        Me.responseArray = WebClient1.UploadData(URL, postArray)
        ACHAINE1 = System.Text.Encoding.Default.GetString(responseArray)
        If InStr(ACHAINE1, "BINEALI19959", CompareMethod.Text) > 0 Then ERREUR("إرسال", "تم إرسال المعلومات بنجاح", MsgBoxStyle.Information) Else ERREUR("إرسال", "تم حصل خطأ أثناء النقل", MsgBoxStyle.Critical)
        ACHAINE1 = ""
        Panel1.Visible = False
        Label3.Tag = ""
        Label3.Text = ""
        TextBox2.Clear()
        Me.Panel2.Visible = False
        ' Refreshes PROF1's address and the subject list, then selects the subject matching
        ' ComboBox3, or else the first one. A change of index reloads the table through
        ' ComboBox2_SelectedIndexChanged.
        PROF1.GetUrl(NomUrl.NoMUrl, NomUrl.PosUrl)
        GetMaitier()
        ANB1 = Me.ComboBox2.FindString(ComboBox3.Text)
        If ANB1 > -1 Then Me.ComboBox2.SelectedIndex = ANB1 Else If Me.ComboBox2.Items.Count > 0 Then Me.ComboBox2.SelectedIndex = 0
        Ena(True)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same size query as GetLenFic, but for the name in ACHAINE5. It moves the gauge and leaves
    ''' the byte count in ANB7 for the final size check in the callers.
    ''' </summary>
    Private Sub GetSizeFill()
        On Error Resume Next
        URL = Scolarite & "epreuves.php?sel=4&fic=" & ACHAINE5
        ACHAINE1 = ""
        ACHAINE1 = WebClient1.DownloadString(URL)
        If InStr(ACHAINE1, "BIEN") > 0 Then
            ANB6 = InStr(ACHAINE1, "BIEN") + 4
            ANB2 = InStr(ACHAINE1, "ALI")
            ANB7 = Val(Mid(ACHAINE1, ANB6, ANB2 - ANB6))
            Jauge2.Value = ANB7
            ' Picks a unit by magnitude. For example, 2500 falls in the second case, is divided by
            ' 1000 and shows "02.50K". Values up to 999 show unscaled with "O".
            Select Case ANB7
                Case 0 To 999
                    Label4.Text = "المرسل  " & VB6.Format(CStr(ANB7), "00.00") & "O"
                Case 1000 To 999999
                    Label4.Text = "المرسل  " & VB6.Format(CStr(ANB7 / 1000), "00.00") & "K"
                Case Else
                    Label4.Text = "المرسل  " & VB6.Format(CStr(ANB7 / 1000000), "00.00") & "M"
            End Select
        End If
        ' Refresh repaints the label immediately, because the caller is inside a busy loop.
        Label4.Refresh()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        On Error Resume Next
        CADREANCIEN.GeCadre(Panel1, e, 4, Color.Azure, "", 20)
    End Sub

    ''' <summary>
    ''' A branch change reloads the subjects and selects the first one, which reloads the table.
    ''' ComboBox4, used in Panel1, mirrors the same index.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        GetMaitier()
        If Me.ComboBox2.Items.Count > 0 Then
            Me.ComboBox2.SelectedIndex = 0
        End If
        ComboBox4.SelectedIndex = ComboBox1.SelectedIndex
    End Sub

    ''' <summary>
    ''' Posts sel=5 with the branch and fills ComboBox2 with the text after "FZ" in each record. It
    ''' also clears TABLE1, so the table stays empty until a subject is selected.
    ''' </summary>
    Private Sub GetMaitier()
        On Error Resume Next
        Me.ComboBox2.Items.Clear()
        WebClient1.Headers.Clear()
        WebClient1.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
        URL = Scolarite & "epreuves.php"
        Me.postArray = System.Text.Encoding.GetEncoding(1256).GetBytes("sel=5&branche=" & Me.ComboBox1.Text)
        Me.responseArray = WebClient1.UploadData(URL, postArray)
        Drray = Split(System.Text.Encoding.GetEncoding(1256).GetString(responseArray), "DFXZ")
        Me.TABLE1.Rows.Clear()

        For ANB1 = 0 To (Drray.Length - 1)
            Select Case Mid(Drray(ANB1), 1, 2)

                ' Résultat de l 'Exécution
                Case "FZ"
                    ACHAINE1 = Mid(Drray(ANB1), 3)
                    ComboBox2.Items.Add(ACHAINE1)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Reloads the table for the chosen subject. ComboBox3 is then set to the first item starting
    ''' with the same text, since FindString matches by prefix.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        On Error Resume Next
        Button5_Click(Button5, Nothing)
        ANB1 = Me.ComboBox3.FindString(ComboBox2.Text)
        If ANB1 > -1 Then Me.ComboBox3.SelectedIndex = ANB1
    End Sub

    Private Sub TABLE1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TABLE1.CellContentClick

    End Sub

    ''' <summary>
    ''' Posts sel=0 with teacher, branch, subject and "tout" set to the checkbox state. Each "FZ"
    ''' record is comma-separated and needs at least 12 fields.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error Resume Next

        WebClient1.Headers.Clear()
        WebClient1.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
        URL = Scolarite & "epreuves.php"
        Me.postArray = System.Text.Encoding.GetEncoding(1256).GetBytes("sel=0&numprof=" & NUMERO & "&branche=" & ComboBox1.Text & "&matier=" & ComboBox2.Text & "&tout=" & CheckBox1.CheckState)
        Me.responseArray = WebClient1.UploadData(URL, postArray)
        Drray = Split(System.Text.Encoding.GetEncoding(1256).GetString(responseArray), "DFXZ")
        Me.TABLE1.Rows.Clear()
        ANB2 = 0
        For ANB1 = 0 To (Drray.Length - 1)
            Select Case Mid(Drray(ANB1), 1, 2)

                ' Résultat de l 'Exécution
                Case "FZ"
                    ACHAINE1 = Mid(Drray(ANB1), 3)
                    Rray = Split(ACHAINE1, ",")
                    ' Visible cells take fields 1, 8, 2, 9 and 10. Rows are inserted at an
                    ' increasing index, so the server's order is kept.
                    Me.TABLE1.Rows.Insert(ANB2, Rray(1), Rray(8), Rray(2), Rray(9), Rray(10))
                    ' The hidden tags carry field 0 (row id), 11 (owner number), 4 and 5 (stored
                    ' names of the files in columns 3 and 4), and 3 and 7 (authors shown by
                    ' GetPrvCoSujet).
                    Me.TABLE1.Rows(ANB2).Cells(0).Tag = Rray(0)
                    Me.TABLE1.Rows(ANB2).Cells(1).Tag = Rray(11)
                    Me.TABLE1.Rows(ANB2).Cells(3).Tag = Rray(4)
                    Me.TABLE1.Rows(ANB2).Cells(4).Tag = Rray(5)
                    Me.TABLE1.Rows(ANB2).Cells(5).Tag = Rray(3)
                    Me.TABLE1.Rows(ANB2).Cells(6).Tag = Rray(7)
                    ANB2 = ANB2 + 1
            End Select
        Next
        ' The replace, correction and edit buttons are enabled only while the table has rows.
        If Me.TABLE1.Rows.Count = 0 Then
            Button9.Enabled = False
            Button7.Enabled = False
            Button10.Enabled = False
        Else
            Button9.Enabled = True
            Button7.Enabled = True
            Button10.Enabled = True
        End If
        ' Refreshes the author labels for whatever row is now current.
        GetPrvCoSujet()
    End Sub

    ''' <summary>
    ''' Centres the title label and pins the close button to the top-right corner of the drawn title
    ''' bar.
    ''' </summary>
    Private Sub DEVOIR_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Label5.Left = (Me.Width - Label5.Width) / 2
        Label5.Top = 1
        Label5.BackColor = Color.Transparent
        Button4.Left = Me.Width - Button4.Width - 5
        Button4.Top = 2
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        On Error Resume Next
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub TABLE1_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles TABLE1.CellMouseMove
        ' Columns past index 2 hold downloadable files, so a hand cursor marks them as clickable.
        If (e.ColumnIndex > 2) Then
            TABLE1.Cursor = Cursors.Hand
        Else
            TABLE1.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens Panel1 in create mode. Tag 0 sends Button2 down the upload path, and the file picker
    ''' button is shown.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        On Error Resume Next
        Me.ComboBox4.SelectedIndex = ComboBox1.SelectedIndex
        Button6.Tag = 0
        Button3.Visible = True
        GetCentre(Me, Panel1)
        Panel1.BringToFront()
        Panel1.Visible = True
        TextBox2.Focus()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Replaces the subject file of the current row, and only its owner may do so. The new stored
    ''' name uses "ex", NUMERO and the row id. sel=6 records it together with the original name
    ''' before the same FTP upload as Button2.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        On Error Resume Next
        If TABLE1.RowCount = 0 Then
            Exit Sub
        End If
        If NUMERO <> TABLE1.CurrentRow.Cells(1).Tag Then
            ERREUR("تعديل", "لا يمكنك تعديل ملف هذا الموضوع لأنك لم تضعه في الموقع", MsgBoxStyle.Critical)
            Exit Sub
        End If

        GetUplFille()
        ' A cancelled or rejected pick stops here, before any control is disabled.
        If Len(Trim(Label3.Tag)) = 0 Then Exit Sub
        ANB2 = InStr(Label3.Tag, ".")
        ACHAINE2 = Mid(Label3.Tag, ANB2 + 1)
        Ena(False) : My.Application.DoEvents()

        '------------------------------- Supprime
        ACHAINE5 = "ex" & NUMERO & TABLE1.CurrentRow.Cells(0).Tag & "." & ACHAINE2
        GetCentre(Me, Panel2)
        Panel2.BringToFront()
        Panel2.Visible = True
        WebClient1.Headers.Clear()
        WebClient1.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
        URL = Scolarite & "epreuves.php"
        ANB1 = Val(TABLE1.CurrentRow.Cells(0).Tag.ToString)
        postArray = System.Text.Encoding.GetEncoding(1256).GetBytes("sel=6&numero=" & ANB1 & "&nintr=" & ACHAINE5 & "&lib=" & System.Web.HttpUtility.UrlEncode(Label3.Tag, Encoding.GetEncoding(1256)) & "")
        Me.responseArray = WebClient1.UploadData(URL, postArray)

        '------------------------------------------------------------ Ajoute nom fichier

        GetCentre(Me, Panel2)
        Panel2.BringToFront()
        Panel2.Visible = True
        My.Application.DoEvents()
        URL = Scolarite & "epreuves.php?sel=2&fic=" & ACHAINE5
        ACHAINE1 = WebClient1.DownloadString(URL)
        WebClient2.Credentials = New System.Net.NetworkCredential("epreuves@files.example", Mps_epreuves)
        WebClient2.UploadFileAsync(New Uri(FTP_C & ACHAINE5), Label3.Text)
        Jauge2.Maximum = FileLen(Label3.Text)
        ANB1 = 0
        While WebClient2.IsBusy
            Application.DoEvents()
            ANB1 += 1
            If ANB1 > 10 Then
                GetSizeFill()
                ANB1 = 0
            End If
        End While
        ANB7 = 0 : GetSizeFill()
        ' Unlike Button2, a size mismatch is only reported. The form still re-enables and reloads.
        If ANB7 <> Jauge2.Maximum Then ERREUR("إرسال", "تم حصل خطأ أثناء النقل", MsgBoxStyle.Critical)
        Jauge2.Value = Jauge2.Maximum

        '--------------------------------------------------------------------------------------

        Panel2.Visible = False

        Ena(True)
        ' Reloading the subjects and reselecting one refreshes the table with the new file name.
        GetMaitier()
        ANB1 = Me.ComboBox2.FindString(ComboBox3.Text)
        If ANB1 > -1 Then Me.ComboBox2.SelectedIndex = ANB1 Else If Me.ComboBox2.Items.Count > 0 Then Me.ComboBox2.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Attaches a correction file, column 4, with the "co" prefix and sel=7. It also sends the
    ''' corrector's name.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        On Error Resume Next
        If TABLE1.RowCount = 0 Then
            Exit Sub
        End If
        ' Ownership is checked only when a correction already exists, so any teacher may add the
        ' first correction to a row.
        If Len(Trim(TABLE1.CurrentRow.Cells(4).Value.ToString)) > 0 Then
            If NUMERO <> TABLE1.CurrentRow.Cells(1).Tag Then
                ERREUR("تعديل", "لا يمكنك تعديل ملف هذا الموضوع لأنك لم تضعه في الموقع", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        GetUplFille()
        If Len(Trim(Label3.Tag)) = 0 Then Exit Sub
        ANB2 = InStr(Label3.Tag, ".")
        ACHAINE2 = Mid(Label3.Tag, ANB2 + 1)
        Ena(False) : My.Application.DoEvents()
        ACHAINE5 = "co" & NUMERO & TABLE1.CurrentRow.Cells(0).Tag & "." & ACHAINE2
        GetCentre(Me, Panel2)
        Panel2.BringToFront()
        Panel2.Visible = True

        '------------------------------- Supprime
        My.Application.DoEvents()
        WebClient1.Headers.Clear()
        WebClient1.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
        URL = Scolarite & "epreuves.php"
        ANB1 = Val(TABLE1.CurrentRow.Cells(0).Tag.ToString)
        Me.postArray = System.Text.Encoding.GetEncoding(1256).GetBytes("sel=7&numero=" & ANB1 & "&nintr=" & ACHAINE5 & "&lib=" & System.Web.HttpUtility.UrlEncode(Label3.Tag, Encoding.GetEncoding(1256)) & "&nomcort=" & PROF1.Label1.Tag & " - " & LYCEE)
        Me.responseArray = WebClient1.UploadData(URL, postArray)


        '------------------------------------------------------------ Ajoute nom fichier

        GetCentre(Me, Panel2)
        Panel2.BringToFront()
        Panel2.Visible = True
        My.Application.DoEvents()
        URL = Scolarite & "epreuves.php?sel=2&fic=" & ACHAINE5
        ACHAINE1 = WebClient1.DownloadString(URL)
        WebClient2.Credentials = New System.Net.NetworkCredential("epreuves@files.example", Mps_epreuves)
        WebClient2.UploadFileAsync(New Uri(FTP_C & ACHAINE5), Label3.Text)
        Jauge2.Maximum = FileLen(Label3.Text)
        ANB1 = 0
        While WebClient2.IsBusy
            Application.DoEvents()
            ANB1 += 1
            If ANB1 > 10 Then
                GetSizeFill()
                ANB1 = 0
            End If
        End While
        ANB7 = 0 : GetSizeFill()
        If ANB7 <> Jauge2.Maximum Then ERREUR("إرسال", "تم حصل خطأ أثناء النقل", MsgBoxStyle.Critical)
        Jauge2.Value = Jauge2.Maximum

        '--------------------------------------------------------------------------------------

        Panel2.Visible = False

        Ena(True)
        GetMaitier()
        ANB1 = Me.ComboBox2.FindString(ComboBox3.Text)
        If ANB1 > -1 Then Me.ComboBox2.SelectedIndex = ANB1 Else If Me.ComboBox2.Items.Count > 0 Then Me.ComboBox2.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Enables or disables every input on this form and the whole PROF1 form, so nothing can
    ''' interrupt a transfer in progress.
    ''' </summary>
    Private Sub Ena(ByVal Valeur As Boolean)
        On Error Resume Next
        ComboBox1.Enabled = Valeur
        ComboBox2.Enabled = Valeur
        CheckBox1.Enabled = Valeur
        Button5.Enabled = Valeur
        Button2.Enabled = Valeur
        Button3.Enabled = Valeur
        Button8.Enabled = Valeur
        TextBox2.Enabled = Valeur
        PROF1.Enabled = Valeur
        ComboBox3.Enabled = Valeur
    End Sub

    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        On Error Resume Next
        CADREANCIEN.GeCadre(Panel2, e, 4, Color.Azure, "", 20)
    End Sub

    ''' <summary>
    ''' Downloads the file of the current row. Column 3 is the subject and column 4 the correction.
    ''' The cell Value is the suggested save name, and the Tag is the stored name on the server.
    ''' </summary>
    Private Sub TABLE1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TABLE1.DoubleClick
        On Error Resume Next
        ' Hides the context menu, since its item click also lands here.
        WDMEENU.Visible = False
        Label4.Text = "" : My.Application.DoEvents()
        If TABLE1.RowCount = 0 Then Exit Sub
        Select Case TABLE1.CurrentCellAddress.X
            Case 3
                If Len(Trim(TABLE1.CurrentRow.Cells(3).Value.ToString)) = 0 Then Exit Sub
                PROF1.SaveFile1.FileName = TABLE1.CurrentRow.Cells(3).Value
                ' The gauge maximum comes from the server size before the save dialog opens, so
                ' percentages can be computed during the download.
                GetLenFic(TABLE1.CurrentRow.Cells(3).Tag)
                If PROF1.SaveFile1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
                GetCentre(Me, Panel2)
                Panel2.BringToFront()
                Panel2.Visible = True
                My.Application.DoEvents()
                ACHAINE1 = TABLE1.CurrentRow.Cells(3).Tag
                ACHAINE5 = PROF1.SaveFile1.FileName
                WebClient2.Credentials = New System.Net.NetworkCredential("epreuves@files.example", Mps_epreuves)
                WebClient2.DownloadFileAsync(New Uri(FTP_C & ACHAINE1), ACHAINE5)
                ANB1 = 0
                ' Every 5th pass reads the growing local file. For example, 512 of 2048 bytes
                ' gives "25.00 %".
                Do While WebClient2.IsBusy
                    System.Windows.Forms.Application.DoEvents()
                    ANB1 += 1
                    If ANB1 > 4 Then
                        Jauge2.Value = FileLen(ACHAINE5)
                        Label4.Text = VB6.Format(Jauge2.Value / Jauge2.Maximum * 100, "00.00") & " %"
                        ANB1 = 0
                    End If
                Loop
                Label4.Text = "100%"
                ERREUR("تحميل", "تم تحميل موضوع " & PROF1.SaveFile1.FileName & " بنجاح ", MsgBoxStyle.Information)
                Panel2.Visible = False
                If Message(MsgBoxStyle.YesNo, "فتح", "هل تريد فتح الملف المحمل ؟", MsgBoxStyle.Information, Bouton1.YesBoton) = MsgBoxResult.No Then Exit Sub
                ' ShellExecute with the "open" verb and show mode 1 opens the saved file in its
                ' associated program.
                ShellExecute(Me.Handle.ToInt32, "open", PROF1.SaveFile1.FileName, "", "", 1)
            Case 4
                If Len(Trim(TABLE1.CurrentRow.Cells(4).Value.ToString)) = 0 Then Exit Sub
                PROF1.SaveFile1.FileName = TABLE1.CurrentRow.Cells(4).Value
                GetLenFic(TABLE1.CurrentRow.Cells(4).Tag)
                If PROF1.SaveFile1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
                GetCentre(Me, Panel2)
                Panel2.BringToFront()
                Panel2.Visible = True
                My.Application.DoEvents()
                ACHAINE1 = TABLE1.CurrentRow.Cells(4).Tag
                ACHAINE5 = PROF1.SaveFile1.FileName
                WebClient2.Credentials = New System.Net.NetworkCredential("epreuves@files.example", Mps_epreuves)
                WebClient2.DownloadFileAsync(New Uri(FTP_C & ACHAINE1), ACHAINE5)
                ANB1 = 0
                Do While WebClient2.IsBusy
                    System.Windows.Forms.Application.DoEvents()
                    ANB1 += 1
                    If ANB1 > 4 Then
                        Jauge2.Value = FileLen(ACHAINE5)
                        Label4.Text = VB6.Format(Jauge2.Value / Jauge2.Maximum * 100, "00.00") & " %"
                        ANB1 = 0
                    End If
                Loop
                Label4.Text = "100%"
                ERREUR("تحميل", "تم تحميل موضوع " & PROF1.SaveFile1.FileName & " بنجاح ", MsgBoxStyle.Information)
                Panel2.Visible = False
                If Message(MsgBoxStyle.YesNo, "فتح", "هل تريد فتح الملف المحمل ؟", MsgBoxStyle.Information, Bouton1.YesBoton) = MsgBoxResult.No Then Exit Sub
                ShellExecute(Me.Handle.ToInt32, "open", PROF1.SaveFile1.FileName, "", "", 1)
        End Select
    End Sub

    ''' <summary>
    ''' Keyboard moves change the current row, so the author labels are refreshed.
    ''' </summary>
    Private Sub TABLE1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TABLE1.KeyUp
        On Error Resume Next
        GetPrvCoSujet()
    End Sub

    Private Sub TABLE1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TABLE1.MouseUp
        On Error Resume Next
        GetPrvCoSujet()
        ' The context menu is skipped on an empty correction cell and shown only for a right-click
        ' in a file column.
        If TABLE1.CurrentCellAddress.X = 4 And Len(Trim(TABLE1.CurrentCell.Value.ToString)) = 0 Then Exit Sub
        If TABLE1.CurrentCellAddress.X > 2 And e.Button = Windows.Forms.MouseButtons.Right Then WDMEENU.Show(TABLE1, e.Location)
    End Sub

    ''' <summary>
    ''' Any menu item triggers the download of the current cell.
    ''' </summary>
    Private Sub WDMEENU_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles WDMEENU.ItemClicked
        TABLE1_DoubleClick(TABLE1, Nothing)
    End Sub

    ''' <summary>
    ''' Toggling "tout" reloads the table with the new filter.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Button5_Click(Button5, Nothing)
    End Sub
#End Region

    ''' <summary>
    ''' Sets the menu item text to the current cell's value. It shows the subject author from
    ''' Cells(5).Tag and the correction author from Cells(6).Tag, clearing each label when its tag
    ''' is blank.
    ''' </summary>
    Private Sub GetPrvCoSujet()
        On Error Resume Next
        TAHMIL1.Text = "تحميل الملف المسمى  " & TABLE1.CurrentCell.Value.ToString
        If Len(Trim(TABLE1.CurrentRow.Cells(5).Tag)) > 0 Then
            Label6.Text = "الموضوع من طرف  " & TABLE1.CurrentRow.Cells(5).Tag
        Else
            Label6.Text = ""
        End If
        If Len(Trim(TABLE1.CurrentRow.Cells(6).Tag)) > 0 Then
            Label7.Text = "الحل النمودجي من طرف  " & TABLE1.CurrentRow.Cells(6).Tag
        Else
            Label7.Text = ""
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens Panel1 in edit mode. Tag 11 makes Button2 take the description-only branch, the file
    ''' picker is hidden, and the current description is prefilled. Only the row's owner gets this
    ''' far.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        On Error Resume Next
        If TABLE1.RowCount = 0 Then
            Exit Sub
        End If
        ComboBox4.SelectedIndex = ComboBox1.SelectedIndex
        If NUMERO <> TABLE1.CurrentRow.Cells(1).Tag Then
            ERREUR("تعديل", "لا يمكنك تعديل ملف هذا الموضوع لأنك لم تضعه في الموقع", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Button3.Visible = False
        Label3.Text = " "
        Button6.Tag = 11
        TextBox2.Text = TABLE1.CurrentRow.Cells(2).Value
        GetCentre(Me, Panel1)
        Panel1.BringToFront()
        Panel1.Visible = True
        TextBox2.Focus()
    End Sub

End Class
