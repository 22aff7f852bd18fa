Public Class StartTests
    <Fact>
    Public Sub PROF1_Loads_And_Opens_The_Login()
        Dim Texts = StartProf1(Sub(Login) Login.Close())
        Assert.Equal({"INTERNET4"}, Texts)
        Assert.Equal(SitStr, NomUrl.NoMUrl)
    End Sub
End Class
