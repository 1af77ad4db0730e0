'Stand-in for the sites www.mousemiles.example and www.game-site.example and for their chat
'server on port 10000, which can't be had here. Accounts and mice are kept while it runs.
'mono Site.exe FOLDER: FOLDER holds the files served under /downloads/update/.
Imports System.Collections.Specialized
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Stands in for the game sites and their chat server, keeping accounts, miles and chat names in
''' memory while it runs. Main starts a chat listener on port 10000, where each client gets a
''' background thread running Chat. It then serves HTTP on ports 80 and 443 one request at a time
''' through Answer. Answer decodes the url-encoded form body and sends each path to Create_Account,
''' Send_Data, a fixed ads page or a file from the update folder, and turns thrown errors into
''' status 400. Chat keeps one stream per joined name and relays each line to the other chatters,
''' pausing 200 ms after each write.
''' </summary>
Module Site

    Private Class Account
        Public Password As String
        Public Mouse As String
        Public Miles As Decimal
    End Class

    Private myAccounts As New Dictionary(Of String, Account)
    Private myChatters As New Dictionary(Of String, NetworkStream)
    Private myUpdateFolder As String

    Sub Main(ByVal args() As String)
        myUpdateFolder = args(0)
        Dim myChat As New TcpListener(IPAddress.Any, 10000)
        myChat.Start()
        Dim myChatAccept As New Thread(Sub()
                                           Do
                                               Dim myClient As TcpClient = myChat.AcceptTcpClient()
                                               Dim myThread As New Thread(Sub() Chat(myClient))
                                               myThread.IsBackground = True
                                               myThread.Start()
                                           Loop
                                       End Sub)
        myChatAccept.IsBackground = True
        myChatAccept.Start()

        Dim myListener As New HttpListener()
        myListener.Prefixes.Add("http://+:80/")
        myListener.Prefixes.Add("https://+:443/")
        myListener.Start()
        Do
            Dim myContext As HttpListenerContext = myListener.GetContext()
            Try
                Answer(myContext)
            Catch ex As Exception
                myContext.Response.Abort()
            End Try
        Loop
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim myPath As String = context.Request.Url.AbsolutePath
        Dim myFields As New NameValueCollection
        For Each myPair As String In New StreamReader(context.Request.InputStream).ReadToEnd().Split("&"c)
            Dim myParts() As String = myPair.Split("="c)
            If myParts.Length = 2 Then myFields(WebUtility.UrlDecode(myParts(0))) = WebUtility.UrlDecode(myParts(1))
        Next
        Dim myReply As Byte() = {}
        Try
            If myPath = "/Script_Remote_Create_Account.php" Then
                myReply = Encoding.ASCII.GetBytes(Create_Account(myFields))
            ElseIf myPath = "/Script_Remote_Send_Data.php" Then
                myReply = Encoding.ASCII.GetBytes(Send_Data(myFields))
            ElseIf myPath = "/Script_Remote_Ads.php" Then
                myReply = Encoding.ASCII.GetBytes("<html><body>Mice Travelers ads</body></html>")
            ElseIf myPath.StartsWith("/downloads/update/") AndAlso File.Exists(Path.Combine(myUpdateFolder, Path.GetFileName(myPath))) Then
                myReply = File.ReadAllBytes(Path.Combine(myUpdateFolder, Path.GetFileName(myPath)))
            Else
                context.Response.StatusCode = 404
            End If
        Catch ex As Exception
            context.Response.StatusCode = 400
            myReply = Encoding.ASCII.GetBytes(ex.Message)
        End Try
        context.Response.OutputStream.Write(myReply, 0, myReply.Length)
        context.Response.Close()
    End Sub

    Private Function Create_Account(ByVal myFields As NameValueCollection) As String
        If myFields("username") = "" Or myFields("password") = "" Or myFields("mouse") = "" Then
            Return "Please enter a username, a password and a mouse."
        End If
        If myAccounts.ContainsKey(myFields("username")) Then
            Return "That username is taken."
        End If
        myAccounts.Add(myFields("username"), New Account With {.Password = myFields("password"), .Mouse = myFields("mouse")})
        Return "Account Created & Mouse Added, You can now start traveling!"
    End Function

    Private Function Send_Data(ByVal myFields As NameValueCollection) As String
        Dim myAccount As Account = Nothing
        If Not myAccounts.TryGetValue(If(myFields("username"), ""), myAccount) OrElse myAccount.Password <> myFields("pass") Then
            Return "Invalid Login..."
        End If
        myAccount.Miles += Decimal.Parse(myFields("miles"), CultureInfo.InvariantCulture)
        Return "[miles]" & myAccount.Miles.ToString(CultureInfo.InvariantCulture) & "[/miles][myError][/myError]" & _
            "[forceupdate]False[/forceupdate][mouse]" & myAccount.Mouse & "[/mouse][allowchat]Y[/allowchat]" & _
            "[lastmodified]" & Now.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "[/lastmodified]"
    End Function

#Region "Chat"
    'The client sends lines ending in CR: CONNECT|name, CHAT|text, DISCONNECT.
    Private Sub Chat(ByVal myClient As TcpClient)
        Dim myStream As NetworkStream = myClient.GetStream()
        Dim myName As String = Nothing
        Try
            Do
                Dim myLine As String = Read_Line(myStream)
                If myLine Is Nothing OrElse myLine = "DISCONNECT" Then Exit Do
                Dim myParts() As String = myLine.Split(New Char() {"|"c}, 2)
                SyncLock myChatters
                    If myParts(0) = "CONNECT" And myName Is Nothing And myParts.Length = 2 Then
                        If myChatters.ContainsKey(myParts(1)) Then
                            Send(myStream, "REFUSE")
                        Else
                            myName = myParts(1)
                            Send(myStream, "JOIN")
                            Send_Others(myName, "BROAD|" & myName & " has joined the chat")
                            myChatters.Add(myName, myStream)
                            Send(myStream, "LISTUSERS|" & String.Join("|", myChatters.Keys))
                        End If
                    ElseIf myParts(0) = "CHAT" And myName IsNot Nothing And myParts.Length = 2 Then
                        Send_Others(myName, "CHAT|" & myName & ": " & myParts(1))
                    End If
                End SyncLock
            Loop
        Catch ex As Exception
        End Try
        SyncLock myChatters
            If myName IsNot Nothing Then
                myChatters.Remove(myName)
                Send_Others(myName, "BROAD|" & myName & " has left the chat")
            End If
        End SyncLock
        myClient.Close()
    End Sub

    Private Function Read_Line(ByVal myStream As NetworkStream) As String
        Dim myLine As New StringBuilder
        Do
            Dim myByte As Integer = myStream.ReadByte()
            If myByte = -1 Then Return Nothing
            If myByte = 13 Then Return myLine.ToString()
            If myByte <> 10 Then myLine.Append(Chr(myByte))
        Loop
    End Function

    Private Sub Send_Others(ByVal myName As String, ByVal myMessage As String)
        For Each myChatter As KeyValuePair(Of String, NetworkStream) In myChatters
            If myChatter.Key <> myName Then Send(myChatter.Value, myMessage)
        Next
    End Sub

    'The client takes each read as one message, so messages are written one at a time, apart.
    Private Sub Send(ByVal myStream As NetworkStream, ByVal myMessage As String)
        Dim myBytes As Byte() = Encoding.ASCII.GetBytes(myMessage & vbCrLf)
        Try
            myStream.Write(myBytes, 0, myBytes.Length)
        Catch ex As IOException
        End Try
        Thread.Sleep(200)
    End Sub
#End Region
End Module
