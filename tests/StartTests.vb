''' <summary>
''' Covers the path from program start to login: the trial counter H1, the first and later
''' passwords, registration, the owner check file and changing the password. Some tests go through
''' Languages.Main as the program runs and reach the login form through Codes.FrmPass; others use
''' Start and LogIn to get a form directly. Key() is read and set between starts for the stored
''' values H1, Location and Hide, so the counter and the saved password can be checked or forced.
''' </summary>
Public Class StartTests
    <Fact>
    Sub FreshStartAsksForANewPasswordWithFifteenTrialStarts()
        Ui.Run(Sub()
                   Dim Screen As String = "", Button As String = ""
                   ' OK answers the trial box; the handler then reads the password form's label
                   ' and button while it is shown and closes it, which lets Main return.
                   Expect(Press("OK"), Sub(F)
                                           Screen = Codes.FrmPass.lblp.Text : Button = Codes.FrmPass.btnLogin.Text
                                           F.Close()
                                       End Sub)
                   Languages.Main()
                   Assert.Equal("You are running in trial mode. you can run the program for 15 more times only. Register to have a full version.", Seen(0))
                   Assert.Equal("Please enter your new password :", Screen)
                   Assert.Equal("Save", Button)
                   ' The message says 15 but the stored counter is 14: the start lowers it by one
                   ' and reports the value from before.
                   Assert.Equal(14, Key().GetValue("H1"))
               End Sub)
    End Sub

    <Fact>
    Sub FirstPasswordIsSavedAndOpensTheNextStart()
        Ui.Run(Sub()
                   Dim P = Start()
                   Expect(Press("OK"))
                   ' With no password typed, the click asks for a new one again and the panel
                   ' stays hidden.
                   P.btnLogin.PerformClick()
                   Assert.Equal("Please enter your new password :", Seen.Last())
                   Assert.False(P.pnlP.Visible)

                   P.txtP.Text = "secret"
                   Expect(Press("OK"))
                   P.btnLogin.PerformClick()
                   Assert.Equal("Password Saved", Seen.Last())
                   ' Location holds the password encoded with Codes.Enc.
                   Assert.Equal(Codes.Enc("secret"), Key().GetValue("Location"))
                   Assert.True(P.pnlP.Visible And P.mnuTools.Enabled)
                   P.Dispose()

                   P = LogIn("secret")
                   ' Once a password is saved, the next start asks for the existing one.
                   Assert.Equal("Please enter your password :", P.lblp.Text)
                   Assert.True(P.pnlP.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub WrongPasswordEndsTheProgram()
        Ui.Run(Sub()
                   LogIn("secret").Dispose()
                   Dim P = Start()
                   P.txtP.Text = "guess"
                   Expect(Press("OK"))
                   P.btnLogin.PerformClick()
                   Assert.Equal("The password is wrong.", Seen.Last())
                   ' The wrong password closes and disposes the form.
                   Assert.True(P.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Sub EachStartLowersTheTrialCounterUntilTheLoginIsDisabled()
        Ui.Run(Sub()
                   Start().Dispose()
                   ' After forcing 0, the next start reports 0 more times and stores -1, and the
                   ' start after that finds the trial expired.
                   Key().SetValue("H1", 0)
                   Start().Dispose()
                   Assert.Equal(-1, Key().GetValue("H1"))
                   Assert.Contains("for 0 more times", Seen.Last())
                   Dim P = Start()
                   Assert.Equal("Your Trial Expired . Register to use the program.", Seen.Last())
                   ' Or over all three, so the login button, btnE and the text box must each be
                   ' disabled.
                   Assert.False(P.btnLogin.Enabled Or P.btnE.Enabled Or P.txtP.Enabled)
                   Assert.Equal("Trial Expired ..", P.txtP.Text)
               End Sub)
    End Sub

    <Fact>
    Sub AWrongRegistrationKeyIsRefusedAndTheTrialGoesOn()
        Ui.Run(Sub()
                   Dim P = LogIn()
                   ' NewIcon stays False before any registration.
                   Assert.False(Pass.NewIcon())
                   Assert.True(P.MenuItem5.Enabled)
                   Expect(Sub(F)
                              Dim R = DirectCast(F, FrmR)
                              ' The ID box shows the user name, which OpenNETCF's
                              ' EnvironmentEx.UserName takes from Environment.UserName.
                              Assert.Equal(Environment.UserName, R.txtID.Text)
                              R.txtReg.Text = "1234567890"
                              R.btnReg.PerformClick()
                              F.Close()
                          End Sub, Press("OK"))
                   P.MenuItem5.PerformClick()
                   Assert.Equal("Wrong registration code.", Seen.Last())
                   ' A refused code is not stored under Hide.
                   Assert.Null(Key().GetValue("Hide"))
                   P.Dispose()

                   ' Even when written straight into Hide, the wrong code does not register the
                   ' program, and the next start is still a trial.
                   Key().SetValue("Hide", "1234567890")
                   Assert.False(Pass.NewIcon())
                   Start()
                   Assert.StartsWith("You are running in trial mode.", Seen.Last())
               End Sub)
    End Sub

    <Fact>
    Sub OwnerCheckLetsTheOwnerInAndEndsAStartWhereAnotherOwnerIsNamed()
        Ui.Run(Sub()
                   Dim EncDll = Path.Combine(Store, "enc.dll")
                   ' Security settings: press the owner-check button (Activate or Deactivate), answer its box.
                   Dim Toggle = Sub(Login As FrmP)
                                    Expect(Sub(F)
                                               DirectCast(F, FrmS).btnOwner.PerformClick()
                                               F.Close()
                                           End Sub, Press("OK"))
                                    Login.MenuItem14.PerformClick()
                                End Sub
                   Dim P = LogIn()
                   Toggle(P)
                   Assert.Equal("Owner check activated for " & Environment.UserName, Seen.Last())
                   ' enc.dll holds the encoded user name while the check is on.
                   Assert.Equal(Codes.Enc(Environment.UserName), File.ReadAllText(EncDll))
                   P.Dispose()

                   P = LogIn()
                   ' The owner passes the check.
                   Assert.True(P.pnlP.Visible)
                   Toggle(P)
                   Assert.Equal("Owner check is not active", Seen.Last())
                   Assert.False(File.Exists(EncDll))
                   P.Dispose()

                   ' An enc.dll naming another user makes the start exit.
                   File.WriteAllText(EncDll, Codes.Enc("someone else"))
                   Dim Counter = Key().GetValue("H1")
                   Expect(Press("OK"))
                   Languages.Main()
                   Assert.StartsWith("Program will exit for security reasons.", Seen.Last())
                   ' The counter is unchanged, so the refused start does not use up a trial run.
                   Assert.Equal(Counter, Key().GetValue("H1"))
               End Sub)
    End Sub

    <Fact>
    Sub ChangePasswordNeedsTheOldOneAndSavesTheNewOne()
        Ui.Run(Sub()
                   LogIn("secret").Dispose()
                   ' Change builds a handler that opens the password change, types Old and submits
                   ' it.
                   Dim Change = Function(Old As String) As Action(Of Form)
                                    Return Sub(F)
                                               Dim S = DirectCast(F, FrmS)
                                               S.Button1.PerformClick()
                                               S.txtPass.Text = Old
                                               S.Button2.PerformClick()
                                           End Sub
                                End Function
                   ' Through Languages.Main, as the program runs: the exit must end its login form's loop.
                   Expect(Press("OK"), Sub(F)
                                           ' The handler logs in with the saved password, then
                                           ' opens security settings, whose form gets
                                           ' Change("guess"); the last OK answers the refusal.
                                           Codes.FrmPass.txtP.Text = "secret"
                                           Codes.FrmPass.btnLogin.PerformClick()
                                           Codes.FrmPass.MenuItem14.PerformClick()
                                       End Sub, Change("guess"), Press("OK"))
                   Languages.Main()
                   Assert.Equal("Invaild old password" & vbCrLf & "Program exits", Seen.Last())
                   ' A wrong old password ends the program, and the login form that Main opened is
                   ' disposed.
                   Assert.True(Codes.FrmPass.IsDisposed)

                   Dim P = LogIn("secret")
                   Expect(Change("secret"))
                   P.MenuItem14.PerformClick()
                   ' A right old password returns the form to asking for a new one, with the panel
                   ' hidden until it is saved.
                   Assert.Equal("Please enter your new password :", P.lblp.Text)
                   Assert.False(P.pnlP.Visible)
                   P.txtP.Text = "better"
                   Expect(Press("OK"))
                   P.btnLogin.PerformClick()
                   Assert.Equal(Codes.Enc("better"), Key().GetValue("Location"))
                   Assert.True(P.pnlP.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub ExitHidesOpenedFilesAgainAndIsRefusedWhileOneCannotGoBack()
        Ui.Run(Sub()
                   Opener()
                   Hide("a.png", "A")
                   Dim P = LogIn()
                   SelectItem(P, "a.png")
                   P.MenuItem8.PerformClick()
                   ' A file placed at the opened file's stored path blocks its way back.
                   File.WriteAllText(Stored("a.png"), "in the way")
                   ' OK answers the box that says a.png is still open, and No answers the
                   ' exit-anyway question.
                   Expect(Press("OK"), Press("No"))
                   P.MenuItem2.PerformClick()
                   ' The second-last text is the still-open box.
                   Assert.StartsWith("The file a.png is still open", Seen(Seen.Count - 2))
                   Expect(Press("OK"))
                   P.Close()
                   ' Closing the form is refused the same way, and the form stays visible.
                   Assert.True(P.Visible)

                   ' With the blocker gone, the exit goes through, puts the original A back and
                   ' empties Temp.
                   File.Delete(Stored("a.png"))
                   P.MenuItem2.PerformClick()
                   Assert.True(P.IsDisposed)
                   Assert.Equal("A", File.ReadAllText(Stored("a.png")))
                   Assert.Empty(Directory.GetFiles(Path.Combine(Store, "Temp")))
               End Sub)
    End Sub

    <Fact>
    Sub ExitAnywayEndsTheProgramWithTheOpenFileLeftInTemp()
        Ui.Run(Sub()
                   Opener()
                   Hide("a.png", "A")
                   Expect(Press("OK"), Sub(F)
                                           ' The handler logs in and opens a.png, then blocks its
                                           ' way back and exits; the answers queued after it take
                                           ' the remaining boxes in turn, and the final Yes ends
                                           ' the program.
                                           Dim P = Codes.FrmPass
                                           P.txtP.Text = "secret"
                                           P.btnLogin.PerformClick()
                                           SelectItem(P, "a.png")
                                           P.MenuItem8.PerformClick()
                                           File.WriteAllText(Stored("a.png"), "in the way")
                                           P.MenuItem2.PerformClick()
                                       End Sub, Press("OK"), Press("OK"), Press("Yes"))
                   ' Through Languages.Main, as the program runs: Yes must end its login form's loop.
                   Languages.Main()
                   Assert.Equal("Exit anyway?", Seen.Last())
                   ' Exiting anyway leaves the opened copy in Temp with its content.
                   Assert.Equal("A", File.ReadAllText(Path.Combine(Store, "Temp", "a.png")))
               End Sub)
    End Sub

    <Fact>
    Sub HelpShowsEachTopicAndContentsGoesBack()
        Ui.Run(Sub()
                   Dim P = LogIn()
                   Dim Shown As New List(Of String)
                   Expect(Sub(F)
                              Dim H = DirectCast(F, FrmH)
                              ' Each of the four topics is opened and its text kept, then
                              ' MenuItem2 goes back to the contents.
                              For Each Topic In {H.lbl1, H.lbl2, H.lbl3, H.lbl4}
                                  Topic.PerformClick()
                                  Shown.Add(H.lblHelp.Text)
                                  H.MenuItem2.PerformClick()
                                  ' Title and help text are joined: the contents show "Help
                                  ' contents" with no help text after it.
                                  Shown.Add(H.lblTitle.Text & H.lblHelp.Text)
                              Next
                              F.Close()
                          End Sub, Sub(F) F.Close())
                   ' The second handler closes the form that MenuItem1 opens, and that form's
                   ' title "About" is the last text seen.
                   P.MenuItem7.PerformClick()
                   Assert.Equal({FrmH.How1, "Help contents", FrmH.How2, "Help contents", FrmH.How3, "Help contents", FrmH.How4, "Help contents"}, Shown)
                   P.MenuItem1.PerformClick()
                   Assert.Equal("About", Seen.Last())
               End Sub)
    End Sub
End Class
