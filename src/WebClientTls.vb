' The WebClient of the FTP transfers: each FTP request goes over TLS (explicit FTPS, AUTH TLS then protected
' data), so that the FTP account's password and the files that it carries travel encrypted.
Public Class WebClientTls
    Inherits System.Net.WebClient

    Protected Overrides Function GetWebRequest(ByVal Adresse As Uri) As System.Net.WebRequest
        Dim Requete As System.Net.WebRequest = MyBase.GetWebRequest(Adresse)
        If TypeOf Requete Is System.Net.FtpWebRequest Then CType(Requete, System.Net.FtpWebRequest).EnableSsl = True
        Return Requete
    End Function
End Class
