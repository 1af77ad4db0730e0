Imports System.IO
Imports System.Reflection

'The program against the site, chat and update stand-ins.
Public Class SiteTests

    ''' <summary>
    ''' The same username is saved twice. The first save creates the account and disposes the form.
    ''' The second finds the name taken and keeps the form open. Once the old form is disposed,
    ''' My.Forms hands out a fresh instance.
    ''' </summary>
    <Fact>
    Public Sub Sign_up_saves_the_login_or_shows_the_error_and_stays_open()
        Run(Sub()
                Dim myUser As String = "s" & Guid.NewGuid().ToString("N").Substring(0, 8)
                For Each myTry As String In {"created", "taken"}
                    Dim mySignUp As MiceTravelers.frmCreate_Account = MiceTravelers.My.MyProject.Forms.frmCreate_Account
                    mySignUp.Show()
                    mySignUp.txtUsername.Text = myUser
                    mySignUp.txtPassword.Text = "pw"
                    mySignUp.txtFname.Text = "Ann"
                    mySignUp.txtLname.Text = "Lee"
                    mySignUp.txtEmail.Text = "ann@example.com"
                    mySignUp.txtMouse.Text = "Squeak"
                    Using myDialogs As New Dialogs()
                        mySignUp.btnSave.PerformClick()
                        Assert.Equal(If(myTry = "created", "Account Created @ Mice Travelers", "Mice Traveler Error"), myDialogs.Captions.Single())
                    End Using
                    Assert.Equal(myTry = "created", mySignUp.IsDisposed)
                    If myTry = "taken" Then
                        ' Reset must clear all six boxes.
                        mySignUp.btnReset.PerformClick()
                        Assert.Empty({mySignUp.txtUsername, mySignUp.txtPassword, mySignUp.txtFname, mySignUp.txtLname, mySignUp.txtEmail, mySignUp.txtMouse}.Where(Function(t) t.Text <> ""))
                    End If
                Next
                ' The registry keeps the login from the created account: the username, the
                ' protected password and the mouse.
                Assert.Equal(myUser, Reg_Value("Username"))
                Assert.Equal("pw", Reg_Password())
                Assert.Equal("Squeak", Reg_Value("Mouse"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Save_steps_adds_to_the_total_and_a_wrong_login_offers_a_reset()
        Run(Sub()
                ' Watch sends the program's Send_Data requests through Send_Data_Page, so any
                ' request over plain HTTP fails.
                Send_Data_Page.Watch()
                Dim myForm As New MiceTravelers.micetravelers With {.myUsername = New_Account("Rex"), .myPassword = "pw"}
                ' At 100 pixels per inch, 6336000 pixels is 63360 inches, one mile, and 3168000 is
                ' half a mile, so the site total goes 1 then 1.5, and the unsent miles read 0
                ' after each save.
                For Each myPixels As String In {"6336000", "3168000"}
                    myForm.txtPixels.Text = myPixels
                    myForm.mnuSaveSteps.PerformClick()
                    Assert.Equal("0", myForm.txtMiles.Text)
                Next
                Assert.Equal("1.5", myForm.txtTotalMiles.Text)
                Assert.StartsWith("Last Saved: ", myForm.lblMessage.Text)
                Assert.Equal("Rex", myForm.myMouseName)

                ' With a wrong password the site replies Invalid Login.... OK closes the error and
                ' No declines the reset, so the mile stays unsent.
                myForm.myPassword = "wrong"
                myForm.txtPixels.Text = "6336000"
                Using myDialogs As New Dialogs("OK", "No")
                    myForm.mnuSaveSteps.PerformClick()
                    Assert.Equal({"Mice Traveler Error", "Reset Settings"}, myDialogs.Captions)
                End Using
                Assert.Equal("1", myForm.txtMiles.Text)

                'An error page for a reply: the miles are kept for the next save.
                myForm.myPassword = "pw"
                ' Error_Page makes the request fetch the ads page, whose reply has none of the
                ' tags. The one dialog takes its last button. The shared flag is cleared before
                ' later saves see it.
                Send_Data_Page.Error_Page = True
                Using myDialogs As New Dialogs()
                    myForm.mnuSaveSteps.PerformClick()
                    Send_Data_Page.Error_Page = False
                    Assert.Single(myDialogs.Captions)
                End Using
                Assert.Equal("1", myForm.txtMiles.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Exit_sends_the_miles()
        Run(Sub()
                Dim myUser As String = New_Account("Rex")
                Set_Login(myUser, "pw")
                Dim myForm As New MiceTravelers.micetravelers
                Using myDialogs As New Dialogs()
                    myForm.Show()
                End Using
                myForm.txtPixels.Text = "6336000"
                myForm.mnuExit.PerformClick()
                Assert.True(myForm.IsDisposed)
                ' A new account starts at 0, so a total of exactly 1 shows the exit sent the typed
                ' mile. Posting 0 miles reads the total without changing it, because Send_Data
                ' adds what is posted.
                Assert.StartsWith("[miles]1[/miles]", Post(SITE & "Script_Remote_Send_Data.php", "username", myUser, "pass", "pw", "miles", "0"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Chat_shows_joins_users_and_what_others_say()
        Run(Sub()
                Set_Login(New_Account("Rex"), "pw")
                Dim myName As String = Guid.NewGuid().ToString("N").Substring(0, 6)
                Dim myAnn As New MiceTravelers.micetravelers
                Dim myBen As New MiceTravelers.micetravelers
                For Each myForm As MiceTravelers.micetravelers In {myAnn, myBen}
                    Using myDialogs As New Dialogs()
                        myForm.Show()
                    End Using
                    Assert.True(myForm.mnuChat.Available)
                    myForm.myUsername = If(myForm Is myAnn, "ann", "ben") & myName
                    myForm.mnuConnect.PerformClick()
                    Assert.True(Dialogs.WaitFor(Function() myForm.txtChat.Text.Contains("You have joined the chat")))
                Next
                ' Ben joins second, so his user list must show both names, ann first, each on its
                ' own line. Ann learns of Ben's join from the broadcast, which is shown with the
                ' SeverMessage prefix.
                Assert.True(Dialogs.WaitFor(Function() myBen.txtChat.Text.Contains("ann" & myName & vbCrLf & "ben" & myName & vbCrLf)))
                Assert.True(Dialogs.WaitFor(Function() myAnn.txtChat.Text.Contains("SeverMessage: ben" & myName & " has joined")))
                myBen.txtSay.Text = "hello"
                myBen.btnSay.PerformClick()
                Assert.Contains("You say: hello", myBen.txtChat.Text)
                Assert.True(Dialogs.WaitFor(Function() myAnn.txtChat.Text.Contains("ben" & myName & ": hello")))
                myBen.mnuConnect.PerformClick()
                Assert.Equal("Connect", myBen.mnuConnect.Text)
                Assert.True(Dialogs.WaitFor(Function() myAnn.txtChat.Text.Contains("ben" & myName & " has left")))
            End Sub)
    End Sub

    <Fact>
    Public Sub Update_check_goes_on_unless_a_newer_version_is_there()
        Run(Sub()
                Dim myProgram As String = GetType(MiceTravelers.micetravelers).Assembly.Location
                Dim myFolder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
                Dim myForm As New MiceTravelers.micetravelers
                Dim myFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
                GetType(MiceTravelers.micetravelers).GetField("RemotePath", myFlags).SetValue(myForm, New Uri(myFolder).AbsoluteUri & "/")
                Dim myCheck As MethodInfo = GetType(MiceTravelers.micetravelers).GetMethod("Check_For_Updates", myFlags)

                File.WriteAllText(Path.Combine(myFolder, "version.txt"), FileVersionInfo.GetVersionInfo(myProgram).FileVersion)
                myCheck.Invoke(myForm, Nothing)
                Assert.False(myForm.IsDisposed)

                'The newer program: this one with a byte more, which a PE file carries unread.
                Dim myNewer As Byte() = File.ReadAllBytes(myProgram).Concat({CByte(0)}).ToArray()
                File.WriteAllBytes(Path.Combine(myFolder, "MiceTravelers.exe"), myNewer)
                File.WriteAllText(Path.Combine(myFolder, "version.txt"), "99.0.0.0")
                'The program stops at the update: it reads no login and asks nothing.
                Set_Login("old", "pw")
                Try
                    Using myDialogs As New Dialogs()
                        myForm.Show()
                        Assert.Empty(myDialogs.Captions)
                    End Using
                Finally
                    'Ends the started program, once it runs under its own name.
                    Dialogs.WaitFor(Function()
                                        ' pkill -f matches whole command lines and exits 0 only
                                        ' when some process matched, so WaitFor retries until the
                                        ' restarted program is found or ten seconds pass.
                                        Dim myKill As Process = Process.Start("pkill", "-f " & myProgram)
                                        myKill.WaitForExit()
                                        Return myKill.ExitCode = 0
                                    End Function)
                End Try
                ' The form must be disposed, with no username read despite the saved login, and
                ' the program file must now hold the downloaded bytes.
                Assert.True(myForm.IsDisposed)
                Assert.Equal("", myForm.myUsername)
                Assert.Equal(myNewer, File.ReadAllBytes(myProgram))
            End Sub)
    End Sub
End Class
