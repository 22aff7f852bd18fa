''' <summary>
''' Checks start-up and four helper classes, each test standing alone. The first starts PROF1
''' through StartProf1, whose callback gets the login window; it samples the splash and clock at
''' that moment, then closes the login so start-up can finish. The others call Horlg, Labclas and
''' GetChGalvivex directly and check results worked out from their own inputs.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub PROF1_Shows_The_Splash_Then_Opens_The_Login_Over_Its_Clock()
        Dim SplashOpen As Boolean = True, Clock As Image = Nothing
        ' The callback runs while the login is open, so the splash must already be gone and the
        ' clock drawn by then.
        Dim Texts = StartProf1(Sub(Login)
                                   SplashOpen = Application.OpenForms.OfType(Of Form2).Any()
                                   Clock = WinProf.My.MyProject.Forms.PROF1.PictureBox1.Image
                                   Login.Close()
                               End Sub)
        Assert.Equal({"INTERNET4"}, Texts)
        Assert.True(WinProf.My.MyProject.Forms.m_Form2.IsDisposed)
        Assert.False(SplashOpen)
        Assert.NotNull(Clock)
        Assert.Equal(SitStr, NomUrl.NoMUrl)
        Dim DateLabel = WinProf.My.MyProject.Forms.PROF1.Label2.Controls(0)
        Assert.Equal(Format(Now, "dd/MM/yyyy"), DateLabel.Text)
        Assert.Equal(Color.Navy, DateLabel.ForeColor)
    End Sub

    <Fact>
    Public Sub The_Clock_Draws_Once_A_Second()
        Dim Clock As New Horlg, Picture As New PictureBox With {.Size = New Size(160, 30)}
        ' Waiting for the second to change leaves almost a full second, so the two calls below
        ' fall in the same second.
        Dim Second As Integer = Now.Second
        While Now.Second = Second
            Threading.Thread.Sleep(5)
        End While
        Clock.GetHeureDigit(Picture, 20)
        Dim First As Image = Picture.Image
        Clock.GetHeureDigit(Picture, 20)
        Assert.Same(First, Picture.Image)
        Threading.Thread.Sleep(1000)
        Clock.GetHeureDigit(Picture, 20)
        Assert.NotSame(First, Picture.Image)
        ' The picture that the new second replaced is released.
        Assert.Throws(Of ArgumentException)(Function() First.Width)
    End Sub

    <Fact>
    Public Sub DcodAli_Gives_Back_What_DechAli_Shifted()
        Dim Clock As New Horlg
        ' Each character moves down two code points here: A 65 to ? 63, C 67 to A 65, d 100 to b
        ' 98.
        Assert.Equal("?Ab", Clock.DechAli("ACd"))
        Assert.Equal("ACd", Clock.DcodAli(Clock.DechAli("ACd")))
        Assert.Equal("", Clock.DechAli(""))
        Assert.True(String.IsNullOrEmpty(Clock.DcodAli("")))
    End Sub

    <Fact>
    Public Sub A_Framed_Label_Keeps_Its_Last_Text_And_Takes_A_Colour()
        Dim Frame As New Label, Framed As New Labclas
        Framed.TraceLab(Frame, 10, PaintCadre.PaintBleuVet, Pens.SteelBlue, Pens.White, True, False)
        Framed.SetLabText("الفصل الأول")
        ' A text of only spaces leaves the previous text in place.
        Framed.SetLabText("   ")
        Assert.Equal("الفصل الأول", Framed.GetText())
        Framed.SetLabForColor(Color.Red)
        Assert.Equal(Color.Red, Frame.Controls(0).ForeColor)
    End Sub

    <Fact>
    Public Sub GetChar_Needs_Its_Key_And_GetChiF_Its_Own()
        Dim Lists As New GetChGalvivex
        ' Each group is a Chifre item plus 58; it stands for the Lcara item 60 places further.
        Dim Groups As String = String.Concat({0, 1}.Select(Function(I) Format(CInt(Lists.Chifre.Items(I)) + 58, "000")))
        Dim Expected As String = Lists.Lcara.Items(60).ToString() & Lists.Lcara.Items(61).ToString()
        Lists.GetChar(Groups, "ZAFDGHR8mO")
        Assert.Equal(Expected, Lists.GetChiF("DDFD58DQS8,5"))
        ' A later GetChar with another key leaves the stored result alone, and GetChiF gives
        ' "Merci" for a key it does not hold.
        Lists.GetChar(Format(CInt(Lists.Chifre.Items(2)) + 58, "000"), "wrong key")
        Assert.Equal(Expected, Lists.GetChiF("DDFD58DQS8,5"))
        Assert.Equal("Merci", Lists.GetChiF("wrong key"))
    End Sub
End Class
