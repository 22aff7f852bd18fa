Option Strict Off
Option Explicit On
Friend Class INTERNET4
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Holds the request address built from the three fields in Command1_Click.
	''' </summary>
	Dim URL As String
	
	''' <summary>
	''' Checks the three fields in order (code, user name, password) and stops at the first empty
	''' one. It then sends them as query parameters to prf_elev.php under SitStr and reads the reply
	''' by searching for marker strings.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Command1.Click
		On Error Resume Next
		' Val keeps only the leading number, so "12ab" becomes "12". Text with no leading digits
		' becomes "0", which then passes the empty check below.
		If Len(Trim(Text1.text)) > 0 Then Text1.text = Val(Text1.text)
		If Len(Trim(Text1.text)) = 0 Then
			Call ERREUR("خطأ", "حدد رمز المؤسسة", MsgBoxStyle.Critical)
			Call GET_FOC(Text1)
			Exit Sub
		End If
		Text2.text = Trim(Text2.text)
		If Len(Trim(Text2.text)) = 0 Then
			Call ERREUR("خطأ", "حدد إسم المستخدم", MsgBoxStyle.Critical)
			Call GET_FOC(Text2)
			Exit Sub
		End If
		Text3.text = Trim(Text3.text)
		If Len(Trim(Text3.text)) = 0 Then
			Call ERREUR("خطأ", "حدد كلمة المرور", MsgBoxStyle.Critical)
			Call GET_FOC(Text3)
			Exit Sub
		End If
		' Each value is percent-escaped, so a space or an & in the password cannot break the query
		' string.
		URL = SitStr & "divers/prf_elev.php?sel=3&code=" & Uri.EscapeDataString(Text1.text) & "&user=" & Uri.EscapeDataString(Text2.text) & "&mps=" & Uri.EscapeDataString(Text3.text)
		
		' Clearing first matters under On Error Resume Next. If DownloadString throws, ACHAINE4
		' stays empty, no marker is found, and the connection error at the final Else is shown.
		ACHAINE4 = ""
		ACHAINE4 = PROF1.WebClient1.DownloadString(URL)
		
		' RIEN1959 is tested before BIEN1959, so a reply containing both markers is treated as a
		' rejection.
		ANB4 = InStr(1, ACHAINE4, "RIEN1959")
		If ANB4 > 0 Then
			Call ERREUR("خطأ", "إسم المستخدم أو كلمة المرور خاطئة", MsgBoxStyle.Critical)
			Text1.Focus()
			Exit Sub
		Else
			ANB4 = InStr(1, ACHAINE4, "BIEN1959")
			If ANB4 > 0 Then
				' Skips the 8-character marker so Mid starts at the first payload character, and
				' the payload ends just before TALI1959. For example, a marker at 10 and TALI1959
				' at 30 give a start of 18 and a length of 12.
				ANB4 = ANB4 + 8
				ANB5 = InStr(1, ACHAINE4, "TALI1959")
				ACHAINE3 = Mid(ACHAINE4, ANB4, ANB5 - ANB4)
				' Payload fields are separated by "F". Index 0 goes to NUMERO, 1 to the label tag,
				' 2 to MATIER, 3 to LYCEE, 4 to AdrIp, 5 to 7 to numeric codes and 8 to CodTetab.
				Rray = ACHAINE3.Split("F"c)
				TableRay = Rray
				NUMERO = Rray(0)
				PROF1.Label1.Tag = Rray(1)
				PROF1.Label1.Text = Rray(1) & " -  المادة  " & Rray(2) & "  - مؤسسة العمل  " & Rray(3) & "  -  رمزها    = " & Trim(Rray(5)) & "     **********          " & PROF1.Label2.Text
				
				LYCEE = Rray(3)
				MATIER = Rray(2)
				AdrIp = Trim(Rray(4))
				Codenat = Val(Trim(Rray(5)))
				ACADE = Val(Trim(Rray(6)))
				ECOLE = Val(Trim(Rray(7)))
				CodTetab = Trim(Rray(8))

				' Without an address the form stays open and PROF1 keeps the values already
				' assigned above.
				If Len(Trim(AdrIp)) = 0 Then
					Call ERREUR("خطأ", "تعذر الإتصال بالموقع", MsgBoxStyle.Critical)
					Exit Sub
				End If
				PROF1.ComboBox2.Items.Clear()
				ANB4 = InStr(1, ACHAINE4, "DBNE1895")
				If ANB4 > 0 Then
					ANB4 = ANB4 + 8
					ANB5 = InStr(1, ACHAINE4, "FINI1972")
					ACHAINE3 = Mid(ACHAINE4, ANB4, ANB5 - ANB4)
					' The loop starts at 1, so the text before the first "S" is skipped. Each item
					' splits on "F": parts 0 and 1 form the display text and part 2 becomes the
					' integer item data.
					Rray = ACHAINE3.Split("S"c)
					TableRay = Rray
					For ANB2 = 1 To Rray.Length - 1
						Dim tmpArray() As String = Split(Rray(ANB2), "F")
						PROF1.ComboBox2.Items.Add(New Microsoft.VisualBasic.Compatibility.VB6.ListBoxItem(tmpArray(0) & "  المادة  " & tmpArray(1), CInt(tmpArray(2))))
					Next ANB2
					If PROF1.ComboBox2.Items.Count > 0 Then PROF1.ComboBox2.SelectedIndex = 0
				End If
				' The form closes only on this success path.
				Me.Close()
				Me.Dispose()
			Else
				Call ERREUR("خطأ", "خطأ في الإتصال بالموقع", MsgBoxStyle.Critical)
			End If
		End If
		' Reached after success and after the connection error message, but not after the earlier
		' Exit Sub returns.
		PROF1.WebBrowser1.Visible = False
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Command2.Click
		' End terminates the whole application, not just this form.
		AdrIp = ""
		End
	End Sub
	
	Private Sub INTERNET4_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		Text1.Focus()
	End Sub
	
	Private Sub INTERNET4_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		On Error Resume Next
		Me.Dispose()
	End Sub
	
	Private Sub INTERNET4_Load(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		On Error Resume Next
		With New PelteNia
			.Ali(Me, Me.Text, 2, PelteNia.Corner.Bas, 20, PelteNia.BarreHaut.barrePetitBleu, False, PelteNia.PaintCadre.PaintBleuVet, System.Drawing.Pens.Magenta, True)
		End With
		' Clears the previous login's NUMERO and inputs, and records this form's name in FEN.
		NUMERO = ""
		Text2.text = ""
		Text1.text = ""
		Text3.text = ""
		
		FEN = Me.Name
		
		Text1.Focus()
	End Sub
	
	Private Sub Text1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
		On Error Resume Next
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Enter chains focus from Text1 to Text2, then Text3, then Command1.
		If KeyAscii = System.Windows.Forms.Keys.Return Then Text2.Focus()
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	Private Sub Text1_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Text1.Enter
		Call GET_FOC(Text1)
	End Sub
	
	Private Sub Text2_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Text2.Enter
		Call GET_FOC(Text2)
	End Sub
	
	Private Sub Text3_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Text3.Enter
		Call GET_FOC(Text3)
	End Sub
	
	Private Sub Text2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
		On Error Resume Next
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Return Then Text3.Focus()
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	Private Sub INTERNET4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		Call GetCadr(Me, e)
	End Sub
	
	Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
	
	Private Sub Text3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
		' Enter on the password moves focus to the button rather than submitting directly.
		If Asc(e.KeyChar) = Keys.Enter Then
			Command1.Focus()
		End If
	End Sub
End Class
