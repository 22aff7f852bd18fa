' Stand-in for the school web site that WinProf talks to (../../../shared/site-protocol.md): divers/prf_elev.php,
' divers/updbelrinor.php, scolarite/noteprof.php and scolarite/epreuves.php on HttpListener. It reads its seed from
' the text files of seed/ and keeps what it is sent in the data folder given as its argument, whose folders results/
' and files/ are the roots of the two FTP stand-ins.
Module Site
    ReadOnly Arabic As Encoding = Encoding.GetEncoding(1256)
    Dim Data, Results, Files As String
    Dim Teachers, Classes, Students As List(Of String())
    ' classe, matier, student id, m1, m2, m3, m4, remark, guidance
    Dim Marks As Table
    ' classe, matier, allow, semester
    Dim Sent As Table
    ' id, level, content, author, subject file, solution file, date, solution author, subject, subject name,
    ' solution name, owner
    Dim Entries As Table

    Sub Main(ByVal Args() As String)
        Dim Seed As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seed")
        Teachers = Table.Read(Path.Combine(Seed, "teachers.txt"), "|"c)
        Classes = Table.Read(Path.Combine(Seed, "classes.txt"), "|"c)
        Students = Table.Read(Path.Combine(Seed, "students.txt"), "|"c)
        Data = Path.GetFullPath(Args(0))
        Results = Path.Combine(Data, "results")
        Files = Path.Combine(Data, "files")
        Directory.CreateDirectory(Results)
        Directory.CreateDirectory(Files)
        Marks = New Table(Path.Combine(Data, "marks.txt"))
        Sent = New Table(Path.Combine(Data, "sent.txt"))
        Entries = New Table(Path.Combine(Data, "entries.txt"), Path.Combine(Seed, "entries.txt"))
        Dim Listener As New HttpListener
        Listener.Prefixes.Add(If(Args.Length > 1, Args(1), "http://*:80/"))
        Listener.Start()
        Console.WriteLine("site listening")
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Dim Reply As Byte()
            Try
                Reply = Answer(Context.Request)
            Catch Ex As Exception
                Console.Error.WriteLine(Ex)
                Context.Response.StatusCode = 500
                Reply = Encoding.ASCII.GetBytes("ERREUR")
            End Try
            Context.Response.ContentType = "text/html"
            Context.Response.OutputStream.Write(Reply, 0, Reply.Length)
            Context.Response.Close()
        Loop
    End Sub

    ' The fields of a query or of a form body, unescaped (%XX, + for a space) in the code page that they come in.
    Function Fields(ByVal Text As String, ByVal Code As Encoding) As Dictionary(Of String, String)
        Dim Result As New Dictionary(Of String, String)
        For Each Pair As String In Text.Split("&"c)
            Dim Equal As Integer = Pair.IndexOf("="c)
            If Equal < 0 Then Continue For
            Dim Value As Byte() = Code.GetBytes(Pair.Substring(Equal + 1))
            Result(Pair.Substring(0, Equal)) = Code.GetString(WebUtility.UrlDecodeToBytes(Value, 0, Value.Length))
        Next
        Return Result
    End Function

    Function Answer(ByVal Request As HttpListenerRequest) As Byte()
        Dim Page As String = Request.Url.AbsolutePath.ToLowerInvariant()
        Dim Query = Fields(Request.Url.Query.TrimStart("?"c), Encoding.UTF8)
        If Request.HttpMethod = "POST" Then
            Dim Body As Byte()
            Using Buffer As New MemoryStream
                Request.InputStream.CopyTo(Buffer)
                Body = Buffer.ToArray()
            End Using
            ' noteprof.php sel=5 and 6 come in UTF-8, every other form in code page 1256.
            Dim Sel As String = Fields(Encoding.ASCII.GetString(Body), Encoding.ASCII)("sel")
            Dim Utf8 As Boolean = Page.EndsWith("noteprof.php") AndAlso (Sel = "5" OrElse Sel = "6")
            Dim Code As Encoding = If(Utf8, Encoding.UTF8, Arabic)
            Query = Fields(Code.GetString(Body), Code)
        End If
        Select Case Page
            Case "/divers/prf_elev.php" : Return Encoding.UTF8.GetBytes(Login(Query))
            Case "/divers/updbelrinor.php" : Return Encoding.ASCII.GetBytes("BIEN" & Size(Results, Query("fic")) & "ALI")
            Case "/scolarite/noteprof.php" : Return NoteProf(Query)
            Case "/scolarite/epreuves.php" : Return Epreuves(Query)
        End Select
        Return Encoding.ASCII.GetBytes("")
    End Function

    Function Login(ByVal Query As Dictionary(Of String, String)) As String
        Dim Teacher = Teachers.FirstOrDefault(Function(T) T(0) = Query("code") AndAlso T(1) = Query("user") AndAlso T(2) = Query("mps"))
        If Teacher Is Nothing Then Return "RIEN1959"
        Dim Reply As New StringBuilder("BIEN1959" & String.Join("F", Teacher.Skip(3)) & "TALI1959DBNE1895")
        For Each Classe In Classes.Where(Function(C) C(1) = Teacher(3))
            Reply.Append("S" & Classe(2) & "F" & Classe(3) & "F" & Classe(0))
        Next
        Return Reply.Append("FINI1972").ToString()
    End Function

    ' The size of a file in an FTP root, 0 while it is not there.
    Function Size(ByVal Root As String, ByVal Name As String) As Long
        Dim File As New FileInfo(Path.Combine(Root, Path.GetFileName(Name)))
        Return If(File.Exists, File.Length, 0)
    End Function

    Sub Remove(ByVal Root As String, ByVal Name As String)
        File.Delete(Path.Combine(Root, Path.GetFileName(Name)))
    End Sub

    Function NoteProf(ByVal Query As Dictionary(Of String, String)) As Byte()
        Dim Classe As String = Nothing, Matier As String = Nothing
        Query.TryGetValue("classe", Classe) : Query.TryGetValue("matier", Matier)
        Select Case Query("sel")
            Case "6"
                Dim Info = Classes.First(Function(C) C(0) = Classe)
                Dim Reply As New StringBuilder("FZ" & (CInt(Info(4)) - 1) & "AA" & Info(5))
                For Each Student In Students.Where(Function(S) S(1) = Classe)
                    Dim Mark = Marks.Find(Classe, Matier, Student(0))
                    Dim Values = If(Mark Is Nothing, {"", "", "", "", "", ""}, Mark.Skip(3).ToArray())
                    Reply.Append("DFXZFZ" & Student(2) & "," & String.Join(",", Values) & "," & Student(0))
                Next
                Dim Last = Sent.Find(Classe, Matier)
                Reply.Append("DFXZYT0A0A0A0A0A0A" & If(Last Is Nothing, "0A0", Last(2) & "A" & Last(3)))
                Return Encoding.UTF8.GetBytes(Reply.ToString())
            Case "5"
                Marks.RemoveAll(Classe, Matier)
            Case "7"
                Remove(Results, Query("mps"))
            Case "8"
                Dim Name As String = Path.Combine(Results, Path.GetFileName(Query("fic")))
                If Not File.Exists(Name) Then Return Encoding.ASCII.GetBytes("RIEN")
                Dim Allow As String = "0", Semester As String = "0"
                Marks.RemoveAll(Classe, Matier)
                For Each Line As String In ReadText(Name).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                    Select Case Left(Line, 5)
                        Case "14FAL"
                            Dim Parts = Line.Substring(5).Split("A"c)
                            Allow = Parts(6) : Semester = Parts(7)
                        Case "10FAL"
                            Dim Parts = Line.Substring(5).Split(","c)
                            Marks.Add({Classe, Matier, Parts(0), Parts(1), Parts(2), Parts(3), Parts(4), Parts(5).Trim("'"c), Parts(6).Trim("'"c)})
                        Case "19FAL"
                            Allow = Line.Substring(5)
                    End Select
                Next
                Sent.RemoveAll(Classe, Matier)
                Sent.Add({Classe, Matier, Allow, Semester})
                Return Encoding.ASCII.GetBytes("BIEN1959")
        End Select
        Return Encoding.ASCII.GetBytes("BIEN")
    End Function

    ' The file that the client wrote: UTF-8 under Mono, code page 1256 on Windows.
    Function ReadText(ByVal Name As String) As String
        Dim Bytes As Byte() = File.ReadAllBytes(Name)
        Try
            Return New UTF8Encoding(False, True).GetString(Bytes)
        Catch Ex As DecoderFallbackException
            Return Arabic.GetString(Bytes)
        End Try
    End Function

    Function Epreuves(ByVal Query As Dictionary(Of String, String)) As Byte()
        Dim NextId As Integer = 1 + Entries.Rows.Select(Function(E) CInt(E(0))).DefaultIfEmpty(0).Max()
        Select Case Query("sel")
            Case "0"
                Dim Reply As New StringBuilder
                For Each Entry In Entries.Rows.Where(Function(E) E(1) = Query("branche") AndAlso (Query("matier") = "كل المواد" OrElse E(8) = Query("matier")) AndAlso (Query("tout") <> "1" OrElse E(11) = Query("numprof")))
                    Reply.Append("DFXZFZ" & String.Join(",", Entry))
                Next
                Return Arabic.GetBytes(Reply.ToString())
            Case "5"
                Dim Reply As New StringBuilder("DFXZFZكل المواد")
                For Each Subject In Entries.Rows.Where(Function(E) E(1) = Query("branche")).Select(Function(E) E(8)).Distinct()
                    Reply.Append("DFXZFZ" & Subject)
                Next
                Return Arabic.GetBytes(Reply.ToString())
            Case "1"
                Return Encoding.ASCII.GetBytes("BIEN" & NextId & "ALI598")
            Case "2"
                Remove(Files, Query("fic"))
            Case "4"
                Return Encoding.ASCII.GetBytes("BIEN" & Size(Files, Query("fic")) & "ALI")
            Case "3"
                Entries.Add({CStr(NextId), Query("branche"), Query("contu"), Query("nomprof"), Query("fic"), "", Format(Now, "dd/MM/yyyy"), "", Query("matier"), Query("nmilf"), "", Query("numprof")})
                Return Encoding.ASCII.GetBytes("BINEALI19959")
            Case "6", "7", "8"
                Dim Entry = Entries.Rows.FirstOrDefault(Function(E) E(0) = Query("numero"))
                If Entry Is Nothing Then Return Encoding.ASCII.GetBytes("RIEN")
                Select Case Query("sel")
                    Case "6" : Entry(4) = Query("nintr") : Entry(9) = Query("lib")
                    Case "7" : Entry(5) = Query("nintr") : Entry(10) = Query("lib") : Entry(7) = Query("nomcort")
                    Case "8" : Entry(2) = Query("contu") : Entry(8) = Query("matier") : Entry(1) = Query("branche")
                End Select
                Entries.Save()
                Return Encoding.ASCII.GetBytes("BINEALI19959")
        End Select
        Return Encoding.ASCII.GetBytes("BIEN")
    End Function
End Module

' Rows of text kept in a file of the data folder, one tab-separated row a line, written again on each change.
Class Table
    ReadOnly FileName As String
    Public ReadOnly Rows As List(Of String())

    ' A table starts from its seed, if any, until it has a file of its own.
    Sub New(ByVal FileName As String, Optional ByVal Seed As String = Nothing)
        Me.FileName = FileName
        Rows = If(File.Exists(FileName), Read(FileName, vbTab), If(Seed Is Nothing, New List(Of String()), Read(Seed, "|"c)))
    End Sub

    Shared Function Read(ByVal FileName As String, ByVal Separator As Char) As List(Of String())
        Return File.ReadAllLines(FileName, Encoding.UTF8).Where(Function(L) L.Length > 0 AndAlso Not L.StartsWith("#")).Select(Function(L) L.Split(Separator)).ToList()
    End Function

    ' The first row that starts with these values.
    Function Find(ByVal ParamArray Key() As String) As String()
        Return Rows.FirstOrDefault(Function(R) Key.SequenceEqual(R.Take(Key.Length)))
    End Function

    Sub RemoveAll(ByVal ParamArray Key() As String)
        Rows.RemoveAll(Function(R) Key.SequenceEqual(R.Take(Key.Length)))
        Save()
    End Sub

    Sub Add(ByVal Row As String())
        Rows.Add(Row)
        Save()
    End Sub

    Sub Save()
        File.WriteAllLines(FileName, Rows.Select(Function(R) String.Join(vbTab, R)), New UTF8Encoding(False))
    End Sub
End Class
