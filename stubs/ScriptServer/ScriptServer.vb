' Stand-in for the script web server that the editor logs in to, which can't be had here.
' Start: mono ScriptServer.exe PORT DATAFOLDER; it listens on http://localhost:PORT/ only and answers every
' endpoint of the protocol. DATAFOLDER/users.txt holds a line "NAME|PASSWORD" per user. A user's computers are
' the folders DATAFOLDER/NAME/ID, holding the computer's files, with the description in DATAFOLDER/NAME/ID.txt.
' Bug reports are appended to DATAFOLDER/bugs.txt.
Public Module ScriptServer

    Public Sub Main(ByVal args() As String)
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add("http://localhost:" & args(0) & "/")
        listener.Start()
        Do
            Dim context As Net.HttpListenerContext = listener.GetContext()
            Dim reply As Byte()
            Try
                reply = Answer(context.Request, args(1))
            Catch ex As Exception
                reply = Text.Encoding.UTF8.GetBytes("0")
            End Try
            context.Response.ContentType = "text/plain; charset=utf-8"
            context.Response.OutputStream.Write(reply, 0, reply.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function Answer(ByVal request As Net.HttpListenerRequest, ByVal dataFolder As String) As Byte()
        Dim form As Specialized.NameValueCollection
        Using reader As New StreamReader(request.InputStream)
            form = Web.HttpUtility.ParseQueryString(reader.ReadToEnd())
        End Using
        If Not IsUser(dataFolder, form("user"), form("pass")) Then Return Text.Encoding.UTF8.GetBytes("0")
        Dim userFolder As String = Path.Combine(dataFolder, form("user"))
        ' Only a number names a computer.
        Dim computerFolder As String = If(form("id") Is Nothing, Nothing, Path.Combine(userFolder, Integer.Parse(form("id")).ToString()))
        Dim lines As IEnumerable(Of String) = {"1"}
        Select Case request.Url.AbsolutePath
            Case "/login.php"
            Case "/getcomputers.php"
                lines = If(Directory.Exists(userFolder), Directory.GetDirectories(userFolder), {}).
                    OrderBy(Function(folder) Integer.Parse(Path.GetFileName(folder))).
                    Select(Function(folder) Path.GetFileName(folder) & "|" & If(File.Exists(folder & ".txt"), File.ReadAllText(folder & ".txt"), ""))
            Case "/getfiles.php"
                lines = Directory.GetFiles(computerFolder).Select(Function(file) Path.GetFileName(file) & "|" & New FileInfo(file).Length)
            Case "/getcontent.php"
                Return File.ReadAllBytes(Path.Combine(computerFolder, Path.GetFileName(form("file"))))
            Case "/setcontent.php"
                Directory.CreateDirectory(computerFolder)
                File.WriteAllBytes(Path.Combine(computerFolder, Path.GetFileName(form("file"))), Convert.FromBase64String(form("content")))
            Case "/setcomputer.php"
                Directory.CreateDirectory(computerFolder)
                File.WriteAllText(computerFolder & ".txt", form("desc"))
            Case "/reportbug.php"
                File.AppendAllText(Path.Combine(dataFolder, "bugs.txt"), DateTime.Now & " " & form("user") & ":" & vbLf & form("text") & vbLf & vbLf)
            Case Else
                lines = {"0"}
        End Select
        Return Text.Encoding.UTF8.GetBytes(String.Join(vbLf, lines))
    End Function

    ''' <summary>Whether users.txt names the user with a password whose MD5 hash (lower-case hex) is pass.</summary>
    Private Function IsUser(ByVal dataFolder As String, ByVal user As String, ByVal pass As String) As Boolean
        Using md5 As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
            For Each line As String In File.ReadAllLines(Path.Combine(dataFolder, "users.txt"))
                Dim fields() As String = line.Split(New Char() {"|"c}, 2)
                If fields.Length = 2 AndAlso fields(0) = user AndAlso
                    BitConverter.ToString(md5.ComputeHash(Text.Encoding.ASCII.GetBytes(fields(1)))).Replace("-", "").ToLower() = pass Then Return True
            Next
        End Using
        Return False
    End Function

End Module
