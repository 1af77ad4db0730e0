' Account creation form: it gathers a username, password, first and last name, email and mouse
' name, then posts them as form fields to a remote script with WebClient. The server's reply text
' decides the outcome. One exact success message stores the mouse name, username and password
' through micetravelers and closes the form, while any other reply or an exception is shown to the
' user. Pressing the mouse on the icon, title, label or title-bar control drags the whole window.
Imports System.Collections.Specialized
Imports System.Net


Public Class frmCreate_Account

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HTCAPTION tells Windows the left button went down on the
    ''' caption, so Windows runs its own window-move loop.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = 2

    Declare Function ReleaseCapture Lib "user32" Alias "ReleaseCapture" () As Long
    Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer


    Private Sub frmCreate_Account_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'set focus to the username
        Me.txtUsername.Focus()

    End Sub

    Private Sub picIcon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picIcon.MouseDown
        ' The control pressed holds the mouse capture after mouse-down, and that capture is
        ' released first so the caption message can start the move.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' This handler and the ones for lblWWW and TitleBar repeat the picIcon handler, so pressing
    ''' any of these controls drags the form.
    ''' </summary>
    Private Sub lblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTitle.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub lblWWW_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblWWW.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub TitleBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TitleBar.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

        'reset all the textbox forms
        Me.txtUsername.Text = ""
        Me.txtPassword.Text = ""
        Me.txtFname.Text = ""
        Me.txtLname.Text = ""
        Me.txtEmail.Text = ""
        Me.txtMouse.Text = ""

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        'set object variables
        '########################################
        'first site we need to hit
        Dim url_web As String
        Dim url_web_cookie As String

        'user agent
        Dim user_agent As String

        'make webclient
        Dim webClient As System.Net.WebClient = New System.Net.WebClient

        '########################################
        url_web = "https://www.game-site.example/Script_Remote_Create_Account.php"

        user_agent = "Mice Travelers (1.0.4.8 - APP_ID_PLACEHOLDER)"

        'cookie header value
        url_web_cookie = ""
        '########################################

        'set user agent
        webClient.Headers.Add("Cookie", url_web_cookie)
        webClient.Headers.Add(HttpRequestHeader.UserAgent, user_agent)

        ' These keys are the field names the server script receives, and UploadValues sends them
        ' URL-encoded in the POST body.
        Dim data As New NameValueCollection

        'form submission via POST action
        data.Add("username", Me.txtUsername.Text)
        data.Add("password", Me.txtPassword.Text)

        data.Add("fname", Me.txtFname.Text)
        data.Add("lname", Me.txtLname.Text)

        data.Add("email", Me.txtEmail.Text)
        data.Add("mouse", Me.txtMouse.Text)

        Dim response_data As String
        Dim response As Byte()


        ' UploadValues throws on failures such as an unreachable host or an HTTP error status, and
        ' the Catch turns these into a message box instead of ending the program.
        Try
            'gather our array of data and store it into response
            response = webClient.UploadValues(url_web, "POST", data)

            'Response
            response_data = System.Text.Encoding.ASCII.GetString(response)

            ' Success is recognised only when the decoded reply equals this exact text. Any other
            ' wording or extra whitespace goes to Case Else and is shown as an error. ASCII
            ' decoding also turns non-ASCII bytes into question marks.
            Select Case response_data

                Case "Account Created & Mouse Added, You can now start traveling!"

                    'save the username, password and mouse name :)
                    micetravelers.myMouseName = txtMouse.Text
                    micetravelers.myUsername = txtUsername.Text
                    micetravelers.myPassword = txtPassword.Text
                    ' The three values are assigned before Save_Reg_Settings runs, so the save
                    ' sees the new account details.
                    micetravelers.Save_Reg_Settings()


                    MsgBox("Account Created!" & ControlChars.Cr & "Mouse Added!" & ControlChars.Cr & "You can now start traveling!", MsgBoxStyle.OkOnly, "Account Created @ Mice Travelers")

                    'destroy me :(
                    Me.Dispose()
                    Me.Close()


                Case Else

                    'process other errors sent by the server
                    MsgBox("An Error has occured: " & ControlChars.Cr & response_data, MsgBoxStyle.OkOnly, "Mice Traveler Error")

            End Select


        Catch ex As Exception

            MsgBox("An Error has occured: " & ControlChars.Cr & ex.Message, MsgBoxStyle.OkOnly, "Mice Traveler Error")

        Finally

        End Try

        'cleanup
        data = Nothing
        ' This cleanup runs after both the success path and the error path, because the Catch
        ' handles every exception raised in the Try.
        webClient.Dispose()
        webClient = Nothing


    End Sub

    ''' <summary>
    ''' Exit closes the form without sending anything to the server.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
        Me.Close()
    End Sub


End Class
