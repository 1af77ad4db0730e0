Imports AutoUpdate
Imports Microsoft.Win32
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Public Class micetravelers

    Public CommandLine As String
    Private RemotePath As String = "http://www.mousemiles.example/downloads/update/"
    ''' <summary>
    ''' These two constants, sent after ReleaseCapture, make Windows treat a press on an ordinary
    ''' control as a press on the title bar, so the borderless form can be dragged from the controls
    ''' whose MouseDown handlers use them.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = 2
    Private Declare Function ReleaseCapture Lib "user32" Alias "ReleaseCapture" () As Long
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    'Measurement Variabels
    Private StartX As Integer
    ''' <summary>
    ''' StartX and StartY hold the cursor position from the previous timer tick; each tick measures
    ''' from here to the current position and then moves them forward.
    ''' </summary>
    Private StartY As Integer

    ''' <summary>
    ''' myTimer_Tick recognizes "Pixels", "Inches", "Feet" and "Miles h"; any other value leaves
    ''' mySpeed unchanged while the cursor moves.
    ''' </summary>
    Dim myCurrentSpeed As String = "Pixels"
    ''' <summary>
    ''' myAVG is a running sum of speeds, not an average; lblAVG shows it divided by myArrayCounter.
    ''' </summary>
    Dim mySpeed As Decimal = 0
    Dim myAVG As Decimal = 0
    ''' <summary>
    ''' myArrayCounter starts at 1 because it is used as the divisor before it is incremented: after
    ''' speeds s1 and s2 the label shows (s1+s2)/2 and the counter is 3.
    ''' </summary>
    Dim myArrayCounter As Integer = 1
    ''' <summary>
    ''' Holds the lifetime total returned in the [miles] tag of a Send_Info reply.
    ''' </summary>
    Dim myTotalMiles As Decimal = 0
    ''' <summary>
    ''' Set from the server's [allowchat] tag; the load handler shows the chat menu only when it
    ''' equals "Y".
    ''' </summary>
    Dim myAllow_Chat As String = "N"

    Dim myCookie As String = ""
    ''' <summary>
    ''' These are public, so code outside this form can read or set them; myPassword is held in
    ''' plain form in memory and is protected only when Save_Reg_Settings writes it.
    ''' </summary>
    Public myUsername As String = ""
    Public myPassword As String = ""
    Public myMouseName As String = ""
    Dim myAutoSend As Integer = 1800000
    Dim myMouseBrand As String = ""
    Dim mySkin As String = ""
    Dim myAutoStart As Boolean = False
    Dim myStartWindows As Boolean = False
    Dim myMin As Boolean = False

    ''' <summary>
    ''' Posts the credentials, the distance since the last save and the current settings as form
    ''' fields, then reads a reply made of [tag]value[/tag] pairs. A reply starting with "[miles]"
    ''' means the distance was accepted, so the new total is shown and the local counters are
    ''' zeroed; the next send then carries only distance gathered afterwards. Any exception,
    ''' including a network failure, only changes the status label, so unsent distance stays in the
    ''' boxes for the next attempt.
    ''' </summary>
    Private Sub Send_Info(ByVal strUser As String, ByVal strPass As String, ByVal strMiles As String)

        lblMessage.Text = "Connecting to mousemiles.example"

        Dim myQueryString As System.Collections.Specialized.NameValueCollection = New System.Collections.Specialized.NameValueCollection

        Dim webC As WebClient = New WebClient()
        Dim webAddress As String
        webAddress = "https://www.mousemiles.example/Script_Remote_Send_Data.php"
        Dim myResponse As String = ""

        webC.Headers.Add("Cookie", myCookie)
        myQueryString.Add("username", strUser)
        myQueryString.Add("pass", strPass)
        myQueryString.Add("miles", strMiles)
        myQueryString.Add("fileversion", lblVer.Text)
        myQueryString.Add("mouse", myMouseName)
        myQueryString.Add("autosend", myAutoSend)
        myQueryString.Add("speedunit", myCurrentSpeed)
        myQueryString.Add("brand", myMouseBrand)
        myQueryString.Add("avgspeed", lblAVG.Text)
        myQueryString.Add("maxspeed", lblMAX.Text)
        myQueryString.Add("skin", mySkin)
        If myAutoStart Then
            myQueryString.Add("autostart", "true")
        Else
            myQueryString.Add("autostart", "false")
        End If
        If myMin Then
            myQueryString.Add("autominimize", "true")
        Else
            myQueryString.Add("autominimize", "false")
        End If
        If myStartWindows Then
            myQueryString.Add("startwithwindows", "true")
        Else
            myQueryString.Add("startwithwindows", "false")
        End If

        Try
            Dim result() As Byte = webC.UploadValues(webAddress, "POST", myQueryString)
            myResponse = Encoding.ASCII.GetString(result)
            ' An exact match is required; the reset menu handler asks for confirmation, then
            ' clears the stored settings and prompts for new credentials.
            If myResponse = "Invalid Login..." Then
                MsgBox("Invalid Login..." & vbCr & "Please reset your settings.", , "Mice Traveler Error")
                mnuResetLogin.PerformClick()
            Else
                ' A reply shorter than seven characters makes Substring throw, which lands in the
                ' Catch below and its "Missed Last Save" message.
                If myResponse.Substring(0, 7) = "[miles]" Then
                    ' InStr is 1-based, so the length is the close tag's position minus 8: for
                    ' "[miles]12.5[/miles]" the close tag is at 12, giving Substring(7, 4) =
                    ' "12.5", converted to Decimal on assignment.
                    myTotalMiles = myResponse.Substring(7, InStr(myResponse, "[/miles]") - 8)
                    txtTotalMiles.Text = myTotalMiles
                    Reset_Distance()
                Else
                    MsgBox("Error: " & Encoding.ASCII.GetString(result))
                End If
                Dim L As Integer
                Dim R As Integer
                L = InStr(myResponse, "[myError]") + 8
                R = InStr(myResponse, "[/myError]") - 10
                If L < R Then
                    If myResponse.Substring(L, R - L).Replace("[:]", "").Length > 0 Then
                    End If
                End If
                Dim myForceUpdate As String = "False"
                ' Every tag below follows one pattern: the opening tag's 1-based position plus its
                ' length minus one is the 0-based start of the value, and the closing tag's
                ' position minus one is the 0-based end. For "[forceupdate]True[/forceupdate]", L
                ' = 1+12 = 13 and R = 18-1 = 17, so the value is Substring(13, 4) = "True".
                ' Without the closing tag R is -1, L < R fails and the default stays.
                L = InStr(myResponse, "[forceupdate]") + 12
                R = InStr(myResponse, "[/forceupdate]") - 1
                If L < R Then
                    myForceUpdate = myResponse.Substring(L, R - L)
                End If
                ' The server's mouse name is taken only when none is known locally, and is saved
                ' at once so later runs and SendTimer_Tick's check see it.
                If myMouseName.Length = 0 Then
                    L = InStr(myResponse, "[mouse]") + 6
                    R = InStr(myResponse, "[/mouse]") - 1
                    If L < R Then
                        myMouseName = myResponse.Substring(L, R - L)
                        Save_Reg_Settings()
                    End If
                End If

                L = InStr(myResponse, "[allowchat]") + 10
                R = InStr(myResponse, "[/allowchat]") - 1
                If L < R Then
                    myAllow_Chat = myResponse.Substring(L, R - L)
                End If
                L = InStr(myResponse, "[lastmodified]") + 13
                R = InStr(myResponse, "[/lastmodified]") - 1
                If L < R Then
                    lblMessage.Text = "Last Saved: " & myResponse.Substring(L, R - L)
                End If
            End If
        Catch
            ' Reached for network errors and also for replies whose tags can't be parsed.
            lblMessage.Text = "Error, Missed Last Save! Travels are continued."
        Finally
        End Try
        myQueryString = Nothing
        webC.Dispose()
        webC = Nothing
    End Sub

    ''' <summary>
    ''' The updater runs first because it may dispose the form and exit; the IsDisposed checks stop
    ''' the rest of the load, and Check_Settings can close the program the same way. Tracking then
    ''' starts, btnMin sends the form to the tray, and a first save is tried.
    ''' </summary>
    Private Sub micetravelers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        micetravelerads.Navigate("http://www.mousemiles.example/Script_Remote_Ads.php")
        lblVer.Text = FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        Check_For_Updates()
        If IsDisposed Then Return
        Check_Settings()
        If IsDisposed Then Return
        Start_Traveling()
        btnMin.PerformClick()
        ' The error box appears only when both username and password are empty; with just one of
        ' them missing nothing is sent and nothing is shown.
        If txtMiles.Text.Length > 0 And myPassword.Length > 0 And myUsername.Length > 0 Then
            Send_Info(myUsername, myPassword, txtMiles.Text)
        Else
            If myPassword.Length <= 0 And myUsername.Length <= 0 Then
                MsgBox("Error: No Login Information:" & vbCr & "Click Options > Reset Login > then update login info.", , "")
            End If
        End If
        ' Send_Info sets myAllow_Chat from the reply, so this check has to come after the send.
        If myAllow_Chat = "Y" Then
            mnuChat.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Chooses one of three paths: with no registry key it runs first-time setup; with a key
    ''' holding three values or fewer it asks for both credentials again; otherwise it loads the
    ''' stored values. Save_Reg_Settings always writes four values, so a complete save passes the
    ''' three-value test on the next start.
    ''' </summary>
    Private Sub Check_Settings()
        Dim myReg As RegistryKey
        myReg = Registry.CurrentUser.OpenSubKey("Software\MiceTravelers")
        If myReg Is Nothing Then 'If registry settings have not been set:
            ' Answering No only opens the account form, leaving the credentials empty, so saves
            ' are skipped until they are set.
            If MsgBox("Do you have an account @ www.mousemiles.example?", MsgBoxStyle.YesNo, "Help - www.mousemiles.example") = MsgBoxResult.Yes Then
                mnuStartWithWidows.Checked = True
                Ask_Reg_User()
                ' InputBox returns an empty string on Cancel, so cancelling the username prompt
                ' ends the program after offering the website.
                If myUsername <> "" Then
                    Ask_Reg_Pass()
                    Save_Reg_Settings()
                Else
                    If MsgBox("Would you like to visit www.mousemiles.example now?", MsgBoxStyle.YesNo, "Help - www.mousemiles.example") = MsgBoxResult.Yes Then
                        Process.Start("http://www.mousemiles.example")
                        ' After disposal the method still returns to its caller, which is why the
                        ' load handler checks IsDisposed.
                        Me.Dispose()
                        Application.Exit()
                    Else
                        MsgBox("Mice Travelers is now closing...", , "Exiting Mice Travelers...")
                        Me.Dispose()
                        Application.Exit()
                    End If
                End If
            Else
                frmCreate_Account.Show()
            End If

        Else
            If myReg.ValueCount <= 3 Then
                mnuStartWithWidows.Checked = True
                Ask_Reg_User()
                Ask_Reg_Pass()
                Save_Reg_Settings()
                myReg.Close()
                myReg = Nothing
            Else
                myUsername = myReg.GetValue("Username")
                myPassword = myReg.GetValue("Password")
                Try 'A password saved before it was kept encrypted stays as it is.
                    ' ProtectedData.Unprotect succeeds only for data protected under the same
                    ' Windows user; if it fails, the raw registry string is kept as the password.
                    myPassword = Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(myPassword), Nothing, DataProtectionScope.CurrentUser))
                Catch
                End Try
                myMouseName = myReg.GetValue("Mouse")
                ' SetValue stores a Boolean as the string "True" or "False", which is converted
                ' back on assignment here.
                mnuStartWithWidows.Checked = myReg.GetValue("StartWithWindows")
                myReg.Close()
                myReg = Nothing
            End If
        End If
    End Sub

    Private Sub Ask_Reg_User()
        myUsername = InputBox("For help please visit www.mousemiles.example." & vbCr & "If you do not have a username and password, visit www.mousemiles.example to create an account." & vbCr & vbCr & "Enter your username:", "Mice Travelers Setup - Step 1 of 2 ")
    End Sub

    Private Sub Ask_Reg_Pass()
        myPassword = InputBox("For help please visit www.mousemiles.example." & vbCr & "If you do not have a username and password, visit www.mousemiles.example to create an account." & vbCr & vbCr & "Enter your password:", "Mice Travelers Setup - Step 2 of 2 ")
    End Sub

    ''' <summary>
    ''' Creates the key if needed and writes all four values. The password is protected with DPAPI
    ''' for the current user and Base64-encoded so it fits a string value, matching the decoding in
    ''' Check_Settings.
    ''' </summary>
    Public Sub Save_Reg_Settings()

        Dim myReg As RegistryKey
        myReg = Registry.CurrentUser.CreateSubKey("Software\MiceTravelers", RegistryKeyPermissionCheck.ReadWriteSubTree)
        myReg.SetValue("Username", myUsername)
        myReg.SetValue("Password", Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(myPassword), Nothing, DataProtectionScope.CurrentUser)))
        myReg.SetValue("Mouse", myMouseName)
        myReg.SetValue("StartWithWindows", mnuStartWithWidows.Checked)
        myReg.Close()
        myReg = Nothing
    End Sub

    ''' <summary>
    ''' When the updater returns True the form is disposed and the application exits, so callers
    ''' must check IsDisposed afterwards.
    ''' </summary>
    Private Sub Check_For_Updates()
        Dim myObj As AutoUpdate.AutoUpdate

        myObj = New AutoUpdate.AutoUpdate()

        ' Call AutoUpdate Class and check for updates
        If myObj.AutoUpdate(CommandLine, RemotePath) Then
            Me.Dispose()
            Application.Exit()
        End If

        myObj = Nothing
    End Sub

    ''' <summary>
    ''' The sampling origin is reset to the current cursor, so movement made while stopped is not
    ''' counted on the first tick.
    ''' </summary>
    Private Sub Start_Traveling()
        StartX = Cursor.Position.X
        StartY = Cursor.Position.Y
        myTimer.Enabled = True
        myTimer.Start()
        SendTimer.Enabled = True
        SendTimer.Start()
        mnuStartTraveling.Text = "Stop Traveling"
    End Sub

    ''' <summary>
    ''' With both timers stopped, no distance accumulates and no automatic saves happen.
    ''' </summary>
    Private Sub Stop_Traveling()
        myTimer.Stop()
        myTimer.Enabled = False
        SendTimer.Stop()
        SendTimer.Enabled = False
        mnuStartTraveling.Text = "Start Traveling"
    End Sub
    ''' <summary>
    ''' Each tick takes the straight-line pixel distance between the previous and current cursor
    ''' positions, adds it to txtPixels, and turns it into a speed in the chosen unit, scaled by 10
    ''' and labelled per second, with a further factor of 3600 for "Miles h". For a move of (3, 4),
    ''' the distance is 5 pixels, so the speed is 50 in Pixels, 0.5 in Inches, about 0.042 in Feet
    ''' and about 0.028 in Miles h.
    ''' </summary>
    Private Sub myTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles myTimer.Tick
        Dim sEndX As Integer
        Dim sEndY As Integer

        sEndX = Cursor.Position.X
        sEndY = Cursor.Position.Y

        ' A still cursor shows speed 0 but is not added to the average, so lblAVG averages moving
        ' ticks only.
        If (StartY = sEndY) And (StartX = sEndX) Then
            mySpeed = 0
        End If
        If (StartY <> sEndY) Or (StartX <> sEndX) Then
            ' The text is converted for numeric addition; setting it fires txtPixels_TextChanged,
            ' which updates every other distance box.
            txtPixels.Text = txtPixels.Text + CDec(Format(Math.Sqrt(Math.Pow(Math.Abs(StartY - sEndY), 2) + Math.Pow(Math.Abs(StartX - sEndX), 2)), "#,###.####"))
            If myCurrentSpeed = "Pixels" Then
                mySpeed = Format((Math.Sqrt(Math.Pow(Math.Abs(StartY - sEndY), 2) + Math.Pow(Math.Abs(StartX - sEndX), 2)) * 10), "#,###.###")
            End If
            If myCurrentSpeed = "Inches" Then
                ' 0.01 inch per pixel, the same factor txtPixels_TextChanged uses.
                mySpeed = Format((Math.Sqrt(Math.Pow(Math.Abs(StartY - sEndY), 2) + Math.Pow(Math.Abs(StartX - sEndX), 2)) * 0.01 * 10), "#,###.###")
            End If
            If myCurrentSpeed = "Feet" Then
                mySpeed = Format((Math.Sqrt(Math.Pow(Math.Abs(StartY - sEndY), 2) + Math.Pow(Math.Abs(StartX - sEndX), 2)) * 0.01 / 12 * 10), "#,###.###")
            End If
            If myCurrentSpeed = "Miles h" Then
                mySpeed = Format((Math.Sqrt(Math.Pow(Math.Abs(StartY - sEndY), 2) + Math.Pow(Math.Abs(StartX - sEndX), 2)) * 0.01 / 12 / 5280 * 10 * 3600), "#,###.###")
            End If
            ' The label text is converted for the comparison; it keeps the highest speed seen in
            ' whatever unit was active at that time.
            If mySpeed > lblMAX.Text Then
                lblMAX.Text = Format(mySpeed, "#,###.###")
            End If
            myAVG = myAVG + mySpeed
            lblAVG.Text = Format(myAVG / myArrayCounter, "#,###.###")
            myArrayCounter = myArrayCounter + 1
        End If
        If myCurrentSpeed = "Miles h" Then
            lblSpeed.Text = mySpeed & " " & myCurrentSpeed & " per hour"
        Else
            lblSpeed.Text = mySpeed & " " & myCurrentSpeed & " per second"
        End If
        ' Moving the origin forward makes the next tick measure only new movement.
        If StartX <> sEndX Then
            StartX = sEndX
        End If
        If StartY <> sEndY Then
            StartY = sEndY
        End If
    End Sub

    ''' <summary>
    ''' The chain runs pixels to inches (×0.01), inches to feet (÷12), then feet to yards, furlongs
    ''' and miles. 1000 pixels give 10 inches, then about 0.83333 feet, 0.27778 yards, 0.00126
    ''' furlongs and 0.00016 miles. The &gt; 0 guards stop a zero from cascading, so Reset_Distance
    ''' sets every box itself.
    ''' </summary>
    Private Sub txtPixels_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPixels.TextChanged
        If txtPixels.Text > 0 Then
            txtInches.Text = Format(CDec(txtPixels.Text) * 0.01, "#,###.#####")
        End If
    End Sub

    Private Sub txtInches_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInches.TextChanged
        If txtInches.Text > 0 Then
            txtFeet.Text = Format(CDec(txtInches.Text) / 12, "#,###.#####")
        End If
    End Sub

    Private Sub txtFeet_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFeet.TextChanged
        If txtFeet.Text > 0 Then
            txtYards.Text = Format(CDec(txtFeet.Text) / 3, "#,###.#####")
            ' 660 feet per furlong and 5280 per mile; txtMiles is the value Send_Info posts.
            txtFurlongs.Text = Format(CDec(txtFeet.Text) / 660, "#,###.#####")
            txtMiles.Text = Format(CDec(txtFeet.Text) / 5280, "#,###.#####")
        End If
    End Sub

    ''' <summary>
    ''' Called after the server accepts a save, so the boxes count only distance not yet sent.
    ''' </summary>
    Public Sub Reset_Distance()
        txtPixels.Text = 0
        txtInches.Text = 0
        txtFeet.Text = 0
        txtYards.Text = 0
        txtFurlongs.Text = 0
        txtMiles.Text = 0
    End Sub

    ''' <summary>
    ''' Restores the form from the tray; SizeChanged then shows it in the taskbar and applies the
    ''' fixed size.
    ''' </summary>
    Private Sub sysTray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sysTray.Click
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
        sysTray.Visible = False
    End Sub

    ''' <summary>
    ''' The form keeps one fixed size: 462 by 237.
    ''' </summary>
    Private Sub MiceTravelers_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        Me.Height = 237
        Me.Width = 462
    End Sub

    ''' <summary>
    ''' Minimizing moves the form to the tray, maximizing is undone, and any other state puts back
    ''' the fixed size.
    ''' </summary>
    Private Sub MiceTravelers_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.ShowInTaskbar = False
            sysTray.Visible = True
        ElseIf WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
        Else
            Me.ShowInTaskbar = True
            sysTray.Visible = False
            Me.Height = 237
            Me.Width = 462
        End If
    End Sub

    ''' <summary>
    ''' Unlike the manual and exit saves, the automatic save also needs a mouse name. AndAlso means
    ''' the numeric test runs only after the length check passes, so empty text is never converted.
    ''' </summary>
    Private Sub SendTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendTimer.Tick
        If txtMiles.Text.Length > 0 And myPassword.Length > 0 And myMouseName.Length > 0 AndAlso txtMiles.Text > 0 Then
            Send_Info(myUsername, myPassword, txtMiles.Text)
        End If
    End Sub

    ''' <summary>
    ''' Pressing on the title bar drags the form; the icon, title and web label handlers below do
    ''' the same.
    ''' </summary>
    Private Sub TitleBar_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TitleBar.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' Saves once more before quitting. Chat box visibility stands for an open connection here, so
    ''' DISCONNECT is sent only when it is shown.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If txtMiles.Text.Length > 0 And myPassword.Length > 0 AndAlso txtMiles.Text > 0 Then
            Send_Info(myUsername, myPassword, txtMiles.Text)
        End If
        If txtChat.Visible Then
            SendData("DISCONNECT")
        End If
        Me.Dispose()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Minimizing fires SizeChanged, which hides the form into the tray.
    ''' </summary>
    Private Sub btnMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub picIcon_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picIcon.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub lblTitle_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTitle.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub lblWWW_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblWWW.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' Deleting the key before calling Check_Settings sends it down the first-time setup path.
    ''' </summary>
    Private Sub mnuResetLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResetLogin.Click
        If MsgBox("Are you sure you want to remove your settings?", MsgBoxStyle.YesNo, "Reset Settings") = MsgBoxResult.Yes Then
            Dim myReg As RegistryKey
            myReg = Registry.CurrentUser.OpenSubKey("Software\MiceTravelers")
            If myReg Is Nothing Then
                Check_Settings()
            Else
                myReg.Close()
                ' The parent key is opened writable because DeleteSubKey needs write access to it.
                Dim mWithW As RegistryKey = Registry.CurrentUser.OpenSubKey("Software", True)
                mWithW.DeleteSubKey("MiceTravelers")
                Check_Settings()
                mWithW.Close()
                mWithW = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' myTimer.Enabled serves as the traveling flag and decides which way the menu toggles.
    ''' </summary>
    Private Sub mnuStartTraveling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStartTraveling.Click
        If Not myTimer.Enabled Then
            Start_Traveling()
        Else
            Stop_Traveling()
        End If
    End Sub

    ''' <summary>
    ''' The nested check means a zero distance is silently not sent; the error box appears only when
    ''' both credentials are empty.
    ''' </summary>
    Private Sub mnuSaveSteps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveSteps.Click
        If txtMiles.Text.Length > 0 And myPassword.Length > 0 And myUsername.Length > 0 Then
            If txtMiles.Text > 0 Then
                Send_Info(myUsername, myPassword, txtMiles.Text)
            End If
        Else
            If myPassword.Length <= 0 And myUsername.Length <= 0 Then
                MsgBox("Error: No Login Information:" & vbCr & "Click Options > Reset Login > then update login info.", , "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Goes through the exit button so both ways out make the same final save.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        btnExit.PerformClick()
    End Sub



    ''' <summary>
    ''' Stores the current checked state, then adds or removes this program under the user's Run
    ''' key, which Windows reads at logon. DeleteValue throws when the value is absent, which is
    ''' ignored.
    ''' </summary>
    Private Sub mnuStartWithWidows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStartWithWidows.Click
        Dim myReg As RegistryKey
        Dim myWin As RegistryKey
        myReg = Registry.CurrentUser.CreateSubKey("Software\MiceTravelers", RegistryKeyPermissionCheck.ReadWriteSubTree)
        myWin = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run", RegistryKeyPermissionCheck.ReadWriteSubTree)
        myReg.SetValue("StartWithWindows", mnuStartWithWidows.Checked)
        If mnuStartWithWidows.Checked Then
            myWin.SetValue("MiceTravelers", Application.ExecutablePath)
        Else
            Try
                myWin.DeleteValue("MiceTravelers")
            Catch ex As Exception
            End Try
        End If
        myWin.Close()
        myWin = Nothing
        myReg.Close()
        myReg = Nothing
    End Sub

#Region "Chat"
    ''' <summary>
    ''' A VB array declared with upper bound 255 holds 256 bytes; each read asks for 255.
    ''' </summary>
    Private Const READ_BUFFER_SIZE As Integer = 255
    Private Const PORT_NUM As Integer = 10000
    Private tcpClient As TcpClient
    Private readBuffer(READ_BUFFER_SIZE) As Byte

    ''' <summary>
    ''' Connecting starts the asynchronous read loop before the login is sent, so the server's first
    ''' reply is not missed. Any failure closes the client and hides the chat controls again.
    ''' </summary>
    Private Sub mnuConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConnect.Click
        If mnuConnect.Text = "Connect" Then
            txtChat.Visible = True
            txtSay.Visible = True
            btnSay.Visible = True
            Try
                tcpClient = New TcpClient("www.mousemiles.example", PORT_NUM)
                tcpClient.GetStream().BeginRead(readBuffer, 0, READ_BUFFER_SIZE, _
                 New AsyncCallback(AddressOf DoRead), Nothing)
                AttemptLogin()
                mnuConnect.Text = "Disconnect"
            Catch ex As Exception
                MsgBox("Sever is not active. Please try again later.", MsgBoxStyle.Exclamation, Me.Text)
                If tcpClient IsNot Nothing Then tcpClient.Close()
                txtChat.Visible = False
                txtSay.Visible = False
                btnSay.Visible = False
            End Try
        Else
            If txtChat.Visible Then
                SendData("DISCONNECT")
            End If
            txtChat.Visible = False
            txtSay.Visible = False
            btnSay.Visible = False
            mnuConnect.Text = "Connect"
        End If
    End Sub


    ''' <summary>
    ''' Runs on a thread-pool thread. Each completed read is decoded as one message and a new read
    ''' is started, so only one read is pending at a time. Zero bytes means the server closed the
    ''' stream: input is disabled and the loop ends. An exception shows its message and also ends
    ''' the loop.
    ''' </summary>
    Private Sub DoRead(ByVal ar As IAsyncResult)
        Try
            Dim readBytes As Integer = tcpClient.GetStream().EndRead(ar)
            If readBytes < 1 Then
                MarkAsDisconnected()
                Return
            End If
            Dim message As String = _
            System.Text.Encoding.ASCII.GetString(readBuffer, 0, readBytes).TrimEnd(ControlChars.Cr, ControlChars.Lf)
            ProcessCommands(message)
            tcpClient.GetStream().BeginRead(readBuffer, 0, READ_BUFFER_SIZE, _
            New AsyncCallback(AddressOf DoRead), Nothing)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lets text updates from the read thread be run on the UI thread through Invoke.
    ''' </summary>
    Public Delegate Sub UpdateTextCallback(ByVal message As String)

    ''' <summary>
    ''' The same login is sent again whenever the server answers REFUSE.
    ''' </summary>
    Public Sub AttemptLogin()
        SendData("CONNECT" + "|" + myUsername)
    End Sub

    ''' <summary>
    ''' Each message ends with a carriage return, and Flush pushes it out at once.
    ''' </summary>
    Private Sub SendData(ByVal data As String)
        Dim writer As New StreamWriter(tcpClient.GetStream())
        writer.Write(data + vbCr)
        writer.Flush()
    End Sub

    ''' <summary>
    ''' A message is fields split by "|", with the command first, so "CHAT|hello" shows "hello".
    ''' Unknown commands are ignored, and all text output goes through Invoke because this runs on
    ''' the read thread.
    ''' </summary>
    Private Sub ProcessCommands(ByVal strMessage As String)
        Dim myMessageArray() As String = strMessage.Split("|"c)
        Dim myCommand As String = myMessageArray(0)
        Select Case myCommand
            Case "JOIN"
                txtChat.Invoke(New UpdateTextCallback(AddressOf DisplayText), New Object() {"You have joined the chat" & vbCrLf})
            Case "CHAT"
                txtChat.Invoke(New UpdateTextCallback(AddressOf DisplayText), New Object() {myMessageArray(1) & vbCrLf})
            Case "REFUSE"
                AttemptLogin()
            Case "LISTUSERS"
                ListUsers(myMessageArray)
            Case "BROAD"
                txtChat.Invoke(New UpdateTextCallback(AddressOf DisplayText), New Object() {"SeverMessage: " & myMessageArray(1) & vbCrLf})
        End Select
    End Sub

    Private Sub DisplayText(ByVal myTxt As String)
        txtChat.AppendText(myTxt)
    End Sub

    Private Sub MarkAsDisconnected()
        txtSay.ReadOnly = True
        btnSay.Enabled = False
    End Sub

    ''' <summary>
    ''' Element 0 is the command, so user names start at index 1.
    ''' </summary>
    Private Sub ListUsers(ByVal users() As String)
        For i As Integer = 1 To users.Length - 1
            txtChat.Invoke(New UpdateTextCallback(AddressOf DisplayText), New Object() {users(i) & vbCrLf})
        Next
    End Sub

    ''' <summary>
    ''' The line is shown locally before being sent, so the user sees it even without an echo from
    ''' the server.
    ''' </summary>
    Private Sub btnSay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSay.Click
        If txtSay.Text.Length > 0 Then
            txtChat.Invoke(New UpdateTextCallback(AddressOf DisplayText), New Object() {"You say: " & txtSay.Text & vbCrLf})
            SendData("CHAT" + "|" + txtSay.Text)
            txtSay.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter sends the line; Handled stops the key from being typed into the box.
    ''' </summary>
    Private Sub txtSay_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSay.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            btnSay.PerformClick()
        Else
            MyBase.OnKeyPress(e)
        End If
    End Sub

#End Region
End Class
