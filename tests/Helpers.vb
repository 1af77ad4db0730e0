'Shared by the tests: a thread of its own for each test, and calls to the site stand-in.
Imports System.Collections.Specialized
Imports System.Net
Imports System.Runtime.ExceptionServices
Imports System.Security.Cryptography

Public Module Helpers

    Public Const SITE As String = "https://www.mousemiles.example/"

    'Application.Exit ends only the message loops of the thread that calls it.
    Public Sub Run(ByVal test As Action)
        Dim myError As ExceptionDispatchInfo = Nothing
        Dim myThread As New Threading.Thread(Sub()
                                                 Try
                                                     test()
                                                 Catch ex As Exception
                                                     myError = ExceptionDispatchInfo.Capture(ex)
                                                 End Try
                                             End Sub)
        myThread.Start()
        myThread.Join()
        If myError IsNot Nothing Then myError.Throw()
    End Sub

    Public Function Post(ByVal url As String, ByVal ParamArray fields() As String) As String
        Dim myData As New NameValueCollection
        For i As Integer = 0 To fields.Length - 1 Step 2
            myData.Add(fields(i), fields(i + 1))
        Next
        Using webC As New WebClient()
            Return Text.Encoding.ASCII.GetString(webC.UploadValues(url, myData))
        End Using
    End Function

    'A new account on the site, with password "pw"; returns its username.
    Public Function New_Account(ByVal mouse As String) As String
        Dim myUser As String = "u" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Post("https://www.game-site.example/Script_Remote_Create_Account.php", "username", myUser, "password", "pw", "mouse", mouse)
        Return myUser
    End Function

    'The registry as a returning user has it.
    Public Sub Set_Login(ByVal user As String, ByVal pass As String)
        Dim myReg As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\MiceTravelers")
        myReg.SetValue("Username", user)
        myReg.SetValue("Password", pass)
        myReg.SetValue("Mouse", "")
        myReg.SetValue("StartWithWindows", True)
        myReg.Close()
    End Sub

    Public Function Reg_Value(ByVal name As String) As Object
        Return Registry.CurrentUser.OpenSubKey("Software\MiceTravelers").GetValue(name)
    End Function

    'The saved password, decrypted for the current user.
    Public Function Reg_Password() As String
        Return Text.Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(Reg_Value("Password")), Nothing, DataProtectionScope.CurrentUser))
    End Function
End Module

'Stands between the program and the site's Send_Data page: a request over plain HTTP fails, and
'while Error_Page is set the site's ads page answers in its place.
Public Class Send_Data_Page
    Implements IWebRequestCreate

    Public Shared Error_Page As Boolean

    Public Shared Sub Watch()
        WebRequest.RegisterPrefix("http://www.mousemiles.example/Script_Remote_Send_Data.php", New Send_Data_Page)
        WebRequest.RegisterPrefix(SITE & "Script_Remote_Send_Data.php", New Send_Data_Page)
    End Sub

    Public Function Create(ByVal uri As Uri) As WebRequest Implements IWebRequestCreate.Create
        If uri.Scheme = "http" Then Throw New WebException("Sent over plain HTTP")
        Return WebRequest.CreateDefault(New Uri(If(Error_Page, SITE & "Script_Remote_Ads.php", uri.AbsoluteUri)))
    End Function
End Class
