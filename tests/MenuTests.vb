''' <summary>
''' Follows the start screen's menus through whole sessions: an admin registers a learner who then
''' logs in, the help text opens and closes, and Logout hands the start screen from one user to the
''' next. Each test runs in OnNewScreens on new screens and a new database, and Play orders the
''' steps so each can act on the dialog opened before it. Values captured during the session are
''' asserted after Play returns, and saved rows are read back with Saved.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' The admin login from the program's settings, used to reach registration and to log in after
    ''' a logout.
    ''' </summary>
    Private Const Admin As String = "quizadmin"
    Private Const AdminPassword As String = "<ADMIN_PASSWORD_1>"

    <Fact>
    Sub RegisteredLearnerLogsInAndEveryQuizScreenHoldsQuestion1OfTest1()
        OnNewScreens(Sub()
                         Dim enabledWhenPartlyFilled, enabledWhenFilled As Boolean
                         Dim clearedName As String = Nothing
                         Play(Sub() Login(Forms.LoginForm1, Admin, AdminPassword),
                              Sub() Forms.frmStart.mnuNewReg.PerformClick(),
                              Sub()
                                  Dim registration As Global.BrileNor.frmRegistration = Forms.frmRegistration
                                  registration.txtName.Text = "Ben Learner"
                                  registration.txtUserName.Text = "ben"
                                  ' Only two of the three fields are filled at this point, so
                                  ' Register must still be disabled.
                                  enabledWhenPartlyFilled = registration.btnRegister.Enabled
                                  registration.txtPass.Text = "pw"
                                  enabledWhenFilled = registration.btnRegister.Enabled
                                  registration.btnRegister.PerformClick()
                              End Sub,
                              Sub() Answer(DialogResult.OK),
                              Sub()
                                  ' Registration empties its fields once its message box is
                                  ' answered.
                                  clearedName = Forms.frmRegistration.txtUserName.Text
                                  Forms.frmRegistration.btnClose.PerformClick()
                              End Sub,
                              Sub() Forms.frmStart.Close())
                         Assert.False(enabledWhenPartlyFilled)
                         Assert.True(enabledWhenFilled)
                         Assert.Equal("", clearedName)
                         ' The new learner logs in with the password given at registration; every
                         ' section's Test1 was seeded at question 1 with score 0.
                         Play(Sub() Login(Forms.LoginForm1, "ben", "pw"),
                              Sub() Forms.frmStart.Close())
                         For Each quiz As Form In {Forms.frmQuestions, Forms.frmQnintro, Forms.frmQnktc, Forms.frmQnkfc, Forms.frmQnmop}
                             Assert.Equal("Ben Learner", Control(quiz, "lblName").Text)
                             Assert.Equal("Test1", Control(quiz, "cboTest").Text)
                             Assert.Equal("1", Control(quiz, "lblQnNo").Text)
                             Assert.Equal("Sample question 1", Control(quiz, "lblQuestion").Text)
                         Next
                         ' ScoreIntro was given five tests and ScoreMop three, so these are the
                         ' last rows of each, still at mytest Test1, question 1, score 0.
                         Assert.Equal("Test1 1 0", Saved("ScoreIntro", "ben", "Test5"))
                         Assert.Equal("Test1 1 0", Saved("ScoreMop", "ben", "Test3"))
                     End Sub)
    End Sub

    <Fact>
    Sub HelpFileOpensTheHelpText()
        OnNewScreens(Sub()
                         Dim text As String = ""
                         Forms.frmStart.Show()
                         Play(Sub() Forms.frmStart.mnuHelpFile.PerformClick(),
                              Sub()
                                  text = Forms.frmHelp.txtHelp.Text
                                  Forms.frmHelp.btnClose.PerformClick()
                              End Sub)
                         Assert.Contains("0.33", text)
                         Assert.Contains("GO", text)
                         ' The help screen's Close button hides it.
                         Assert.False(Forms.frmHelp.Visible)
                     End Sub)
    End Sub

    <Fact>
    Sub LogoutLetsAnotherLearnerAndThenAnAdminLogInOverTheStartScreen()
        OnNewScreens(Sub()
                         ' ben sits at question 3 with score 1, so his values cannot be mistaken
                         ' for anna's 7 and 2.5.
                         AddLearner(1, "anna", "Anna Learner", 7, 2.5)
                         AddLearner(2, "ben", "Ben Learner", 3, 1)
                         Dim afterBen As String = ""
                         Dim regAfterAdmin As Boolean
                         Dim secondLogout As String = ""
                         ' anna opens and closes the SYRATO screen, filling frmQuestions, before
                         ' logging out; LoginForm2's Load then drops the quiz screens so that
                         ' ben's login fills new ones.
                         Play(Sub() Login(Forms.LoginForm1, "anna", "secret"),
                              Sub() Forms.frmStart.mnuSyrato.PerformClick(),
                              Sub() Forms.frmQuestions.Close(),
                              Sub() Forms.frmStart.mnuLogout.PerformClick(),
                              Sub() Login(Forms.LoginForm2, "ben", "secret"),
                              Sub()
                                  afterBen = Forms.frmStart.Visible & " " & Forms.frmStart.mnuTest.Visible
                                  ' All five screens must show ben, frmQuestions included, though
                                  ' anna had filled it.
                                  For Each quiz As Form In {Forms.frmQuestions, Forms.frmQnintro, Forms.frmQnktc, Forms.frmQnkfc, Forms.frmQnmop}
                                      afterBen &= " | " & Control(quiz, "lblName").Text & " " & Control(quiz, "lblQnNo").Text & " " & Control(quiz, "lblScore2").Text
                                  Next
                                  ' The second logout shows LoginForm2 again, with the fields its
                                  ' earlier login emptied and the name field selected.
                                  Forms.frmStart.mnuLogout.PerformClick()
                              End Sub,
                              Sub()
                                  With Forms.LoginForm2
                                      secondLogout = .txtName.Text & "|" & .txtPass.Text & "|" & .btnOk.Enabled & "|" & .ActiveControl.Name
                                  End With
                                  Login(Forms.LoginForm2, Admin, AdminPassword)
                              End Sub,
                              Sub()
                                  regAfterAdmin = Forms.frmStart.mnuReg.Visible
                                  Forms.frmStart.Close()
                              End Sub)
                         ' True True are the start screen and its Test menu, then ben's name,
                         ' question 3 and score 1 from each of the five screens.
                         Assert.Equal("True True" & String.Concat(Enumerable.Repeat(" | Ben Learner 3 1", 5)), afterBen)
                         Assert.Equal("||False|txtName", secondLogout)
                         Assert.True(regAfterAdmin)
                     End Sub)
    End Sub

End Class
