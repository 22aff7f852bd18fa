<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Answers the modal windows (message boxes and dialogs) that open while a job runs.
Friend Module Modals
    ' Runs Job, then pumps messages until each reply has had its window (20 s at most). Each modal window that
    ' opens meanwhile goes, in order, to the next reply, which answers and closes it; one past the replies is
    ' closed. Returns the text of each window: a message box's message, else the window's name.
    Function Answer(ByVal Job As Action, ByVal ParamArray Replies() As Action(Of Form)) As List(Of String)
        Dim Texts As New List(Of String), Seen As New HashSet(Of Form), Count As Integer
        Dim Clock As New Timer With {.Interval = 50}
        AddHandler Clock.Tick,
            Sub()
                For Each Window As Form In Application.OpenForms.Cast(Of Form).Reverse()
                    If Window.Modal AndAlso Window.Visible AndAlso Seen.Add(Window) Then
                        Texts.Add(TextOf(Window))
                        Dim Reply As Action(Of Form) = If(Count < Replies.Length, Replies(Count), Sub(F) F.Close())
                        Count += 1
                        Window.BeginInvoke(Reply, Window)
                        Exit For
                    End If
                Next
            End Sub
        Clock.Start()
        Try
            Job()
            Dim Limit As Date = Now.AddSeconds(20)
            While Count < Replies.Length AndAlso Now < Limit
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            Application.DoEvents()
        Finally
            Clock.Dispose()
        End Try
        Return Texts
    End Function

    ' A reply that presses one button of a message box.
    Function Press(ByVal Result As DialogResult) As Action(Of Form)
        Return Sub(Box) Box.DialogResult = Result
    End Function

    Private Function TextOf(ByVal Window As Form) As String
        Dim Message = Window.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(Message Is Nothing, Window.Name, CStr(Message.GetValue(Window)))
    End Function

    ' A new main window as the program starts it: My.Forms makes PROF1, whose start opens the login, given to Login.
    Function StartProf1(ByVal Login As Action(Of Form), ByVal ParamArray Replies() As Action(Of Form)) As List(Of String)
        WinProf.My.MyProject.Forms.PROF1 = Nothing
        Return Answer(Sub() WinProf.My.MyProject.Forms.PROF1.Show(), {Login}.Concat(Replies).ToArray())
    End Function

    ' A reply to the login dialog: types the school code, user name and password, then Command1; closes it if it stays.
    Function Login(ByVal Code As String, ByVal User As String, ByVal Password As String) As Action(Of Form)
        Return Sub(Window)
                   Dim Dialog As INTERNET4 = Window
                   Dialog.Text1.Text = Code
                   Dialog.Text2.Text = User
                   Dialog.Text3.Text = Password
                   Dialog.Command1.PerformClick()
                   If Not Dialog.IsDisposed Then Dialog.Close()
               End Sub
    End Function

    ' The window that a button of PROF1 opens after the seeded teacher's login.
    Function OpenedBy(Of T As Form)(ByVal Button As Func(Of PROF1, Button)) As T
        Dim Main As PROF1 = LoggedIn()
        Answer(Sub() Button(Main).PerformClick())
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' The seeded teacher of stubs/Site logged in.
    Function LoggedIn() As PROF1
        StartProf1(Login("16001", "ahmed", "azerty1"))
        Return WinProf.My.MyProject.Forms.PROF1
    End Function
End Module
