Imports System.Drawing
Imports System.Reflection

'The main form on its own, and the set-up it asks for.
Public Class MainFormTests

    ''' <summary>
    ''' Set_Login leaves Mouse empty, so the expected "Rex" matches the mouse the site keeps with
    ''' the account and returns in its Send_Data reply, which also sends allowchat Y.
    ''' </summary>
    <Fact>
    Public Sub Start_reads_the_login_travels_goes_to_the_tray_and_saves()
        Run(Sub()
                Set_Login(New_Account("Rex"), "pw")
                Dim myForm As New MiceTravelers.micetravelers
                ' With no answers queued, any dialog opened during Show would get its last button
                ' clicked but would still leave its caption, so an empty list shows that Show
                ' raised none.
                Using myDialogs As New Dialogs()
                    myForm.Show()
                    Assert.Empty(myDialogs.Captions)
                End Using
                ' The label must carry the FileVersion read from Application.ExecutablePath, in
                ' the same format.
                Assert.Equal(FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, myForm.lblVer.Text)
                Assert.True(myForm.myTimer.Enabled)
                Assert.Equal("Stop Traveling", myForm.mnuStartTraveling.Text)
                Assert.False(myForm.ShowInTaskbar)
                Assert.True(myForm.sysTray.Visible)
                Assert.StartsWith("Last Saved: ", myForm.lblMessage.Text)
                Assert.Equal("Rex", myForm.myMouseName)
                Assert.True(myForm.mnuChat.Available)
            End Sub)
    End Sub

    ''' <summary>
    ''' Answers go in order: Yes to the help question, then the username and "pw" typed into the two
    ''' setup InputBoxes; DeleteSubKeyTree with False does not throw when the key is already gone.
    ''' </summary>
    <Fact>
    Public Sub First_run_asks_for_the_login_or_opens_the_sign_up()
        Run(Sub()
                Dim myUser As String = New_Account("Rex")
                Registry.CurrentUser.DeleteSubKeyTree("Software\MiceTravelers", False)
                Using myDialogs As New Dialogs("Yes", myUser, "pw"), myForm As New MiceTravelers.micetravelers
                    myForm.Show()
                    Assert.Equal({"Help - www.mousemiles.example", "Mice Travelers Setup - Step 1 of 2", "Mice Travelers Setup - Step 2 of 2"}, myDialogs.Captions)
                End Using
                ' The password is read back through Reg_Password, so the form must have stored it
                ' Base64-encoded and protected for the current user.
                Assert.Equal(myUser, Reg_Value("Username"))
                Assert.Equal("pw", Reg_Password())
                ' A second start finds the saved key, needs no answers, and must hold the
                ' decrypted password.
                Using myDialogs As New Dialogs(), myForm As New MiceTravelers.micetravelers
                    myForm.Show()
                    Assert.Equal("pw", myForm.myPassword)
                End Using

                'A key with three values or fewer asks again.
                Registry.CurrentUser.OpenSubKey("Software\MiceTravelers", True).DeleteValue("Mouse")
                ' Only the two setup steps appear this time, without the help question.
                Using myDialogs As New Dialogs(myUser, "pw"), myForm As New MiceTravelers.micetravelers
                    myForm.Show()
                    Assert.Equal({"Mice Travelers Setup - Step 1 of 2", "Mice Travelers Setup - Step 2 of 2"}, myDialogs.Captions)
                End Using

                ' Without False, DeleteSubKeyTree throws on a missing key; here the previous start
                ' wrote it again.
                Registry.CurrentUser.DeleteSubKeyTree("Software\MiceTravelers")
                ' No to the help question opens the sign-up form, checked through the default
                ' instance that My.Forms keeps.
                Using myDialogs As New Dialogs("No"), myForm As New MiceTravelers.micetravelers
                    myForm.Show()
                End Using
                Assert.True(MiceTravelers.My.MyProject.Forms.frmCreate_Account.Visible)

                'No username and no visit: the program closes.
                Registry.CurrentUser.DeleteSubKeyTree("Software\MiceTravelers", False)
                ' An empty answer still clicks OK on Step 1, leaving no username, and No goes to
                ' the next dialog; the form must be disposed by the time Show returns.
                Using myDialogs As New Dialogs("Yes", "", "No"), myForm As New MiceTravelers.micetravelers
                    myForm.Show()
                    Assert.True(myForm.IsDisposed)
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' A 300-pixel move gives the expected figures at 100 pixels per inch: 3 inches, 3/12 = .25
    ''' feet, 3/36 = .08333 yards, 3/7920 = .000378 rounded to .00038 furlongs, and 3/63360 =
    ''' .0000473 rounded to .00005 miles, all shown to five places without a leading zero.
    ''' </summary>
    <Fact>
    Public Sub Travel_is_measured_in_every_unit()
        Run(Sub()
                Dim myForm As New MiceTravelers.micetravelers
                Cursor.Position = New Point(100, 100)
                myForm.mnuStartTraveling.PerformClick()
                Cursor.Position = New Point(400, 100)
                ' WaitFor pumps messages so the form's timer can tick on this thread, which also
                ' runs the form.
                Dialogs.WaitFor(Function() myForm.txtPixels.Text <> "0")
                Assert.Equal("300", myForm.txtPixels.Text)
                Assert.Equal("3", myForm.txtInches.Text)
                Assert.Equal(".25", myForm.txtFeet.Text)
                Assert.Equal(".08333", myForm.txtYards.Text)
                Assert.Equal(".00038", myForm.txtFurlongs.Text)
                Assert.Equal(".00005", myForm.txtMiles.Text)
                ' Both labels expect ten times the pixel count, with a thousands separator.
                Assert.Equal("3,000", myForm.lblMAX.Text)
                Assert.Equal("3,000", myForm.lblAVG.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Traveling_starts_and_stops_from_the_menu()
        Run(Sub()
                Dim myForm As New MiceTravelers.micetravelers
                myForm.mnuStartTraveling.PerformClick()
                ' One click must enable both timers and the next must disable both, so the item
                ' works as a toggle.
                Assert.True(myForm.myTimer.Enabled And myForm.SendTimer.Enabled)
                Assert.Equal("Stop Traveling", myForm.mnuStartTraveling.Text)
                myForm.mnuStartTraveling.PerformClick()
                Assert.False(myForm.myTimer.Enabled Or myForm.SendTimer.Enabled)
                Assert.Equal("Start Traveling", myForm.mnuStartTraveling.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' No to the confirmation keeps the old login. Yes then leads to three more dialogs, as on a
    ''' first run: the help question and the two setup steps.
    ''' </summary>
    <Fact>
    Public Sub Reset_login_asks_first_then_runs_the_set_up_again()
        Run(Sub()
                Set_Login("old", "pw")
                Dim myForm As New MiceTravelers.micetravelers
                Using myDialogs As New Dialogs("No")
                    myForm.mnuResetLogin.PerformClick()
                End Using
                Assert.Equal("old", Reg_Value("Username"))
                Using myDialogs As New Dialogs("Yes", "Yes", "new", "pw2")
                    myForm.mnuResetLogin.PerformClick()
                    Assert.Equal(4, myDialogs.Captions.Count)
                End Using
                Assert.Equal("new", Reg_Value("Username"))
                Assert.Equal("pw2", Reg_Password())
            End Sub)
    End Sub

    <Fact>
    Public Sub Start_with_Windows_writes_the_run_key()
        Run(Sub()
                Dim myForm As New MiceTravelers.micetravelers
                Dim myRun As String = "Software\Microsoft\Windows\CurrentVersion\Run"
                ' The first click must turn the option off, so StartWithWindows must already be
                ' True. Off stores the string "False" and leaves no Run value; on stores "True"
                ' and the executable path.
                myForm.mnuStartWithWidows.PerformClick()
                Assert.Equal("False", Reg_Value("StartWithWindows"))
                Assert.Null(Registry.CurrentUser.OpenSubKey(myRun).GetValue("MiceTravelers"))
                myForm.mnuStartWithWidows.PerformClick()
                Assert.Equal("True", Reg_Value("StartWithWindows"))
                Assert.Equal(Application.ExecutablePath, Registry.CurrentUser.OpenSubKey(myRun).GetValue("MiceTravelers"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Tray_click_restores_the_window()
        Run(Sub()
                Set_Login(New_Account("Rex"), "pw")
                Dim myForm As New MiceTravelers.micetravelers
                Using myDialogs As New Dialogs()
                    myForm.Show()
                End Using
                ' NotifyIcon.OnClick is protected, so it is reached through reflection to raise
                ' Click as a user's click would.
                GetType(NotifyIcon).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(myForm.sysTray, {EventArgs.Empty})
                Assert.True(myForm.ShowInTaskbar)
                Assert.False(myForm.sysTray.Visible)
                Assert.Equal(FormWindowState.Normal, myForm.WindowState)
            End Sub)
    End Sub

    <Fact>
    Public Sub Both_forms_can_be_dragged_by_their_title_bar()
        Run(Sub()
                Dim myMain As New MiceTravelers.micetravelers
                Dim mySignUp As New MiceTravelers.frmCreate_Account
                ' No assertion follows. Each of the eight title-bar controls gets a left
                ' mouse-down at (5,5), and any exception, wrapped in a TargetInvocationException,
                ' fails through Run.
                Dim myMouseDown As MethodInfo = GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance)
                For Each myControl As Control In {myMain.TitleBar, myMain.picIcon, myMain.lblTitle, myMain.lblWWW, mySignUp.TitleBar, mySignUp.picIcon, mySignUp.lblTitle, mySignUp.lblWWW}
                    myMouseDown.Invoke(myControl, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                Next
            End Sub)
    End Sub
End Class
