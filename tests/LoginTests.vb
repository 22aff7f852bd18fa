''' <summary>
''' Drives the login dialog through the Modals helpers against the seeded teacher data. A good login
''' must fill PROF1's label, its class list and the globals. A wrong password must show the refusal
''' message, and an empty user name must be refused and take the focus. Each reply's window text
''' comes back in order, so the dialog's name precedes any message.
''' </summary>
Public Class LoginTests
    <Fact>
    Public Sub A_Login_Fills_PROF1_With_The_Teacher_And_Classes()
        Dim Main As PROF1 = LoggedIn()
        Assert.Equal("أحمد بن علي", Main.Label1.Tag)
        Assert.StartsWith("أحمد بن علي -  المادة  رياضيات  - مؤسسة العمل  ثانوية الأمير عبد القادر  -  رمزها    = 1600123", Main.Label1.Text)
        Assert.Equal({"السنة 1 علوم و تكنولوجيا 1  المادة  رياضيات", "السنة 2 رياضيات 1  المادة  رياضيات"}, Main.ComboBox2.Items.Cast(Of Object).Select(Function(I) I.ToString()))
        Assert.Equal("101", NUMERO)
        Assert.Equal(1600123, Codenat)
        Assert.Equal("ثانوية الأمير عبد القادر", LYCEE)
        Assert.Equal(11, CLASSES.Classe)
        Assert.Equal("رياضيات", CLASSES.Matier)
    End Sub

    <Fact>
    Public Sub A_Wrong_Password_Is_Refused()
        ' Press(OK) answers the error box that follows the login reply.
        Dim Texts = StartProf1(Login("16001", "ahmed", "wrong"), Press(DialogResult.OK))
        Assert.Equal({"INTERNET4", "إسم المستخدم أو كلمة المرور خاطئة"}, Texts)
        Assert.Equal("", NUMERO)
    End Sub

    <Fact>
    Public Sub An_Empty_Field_Is_Refused_And_Gets_The_Focus()
        Dim Focused As Boolean
        Dim Texts = StartProf1(Sub(Window)
                                   Dim Dialog As INTERNET4 = Window
                                   Dialog.Text1.Text = "16001"
                                   Dialog.Text3.Text = "azerty1"
                                   Dialog.Command1.PerformClick()
                                   ' The focus is read before Close, while the dialog still holds
                                   ' the control that the check focused.
                                   Focused = Dialog.ActiveControl Is Dialog.Text2
                                   Dialog.Close()
                               End Sub, Press(DialogResult.OK))
        Assert.Equal({"INTERNET4", "حدد إسم المستخدم"}, Texts)
        Assert.True(Focused)
    End Sub
End Class
