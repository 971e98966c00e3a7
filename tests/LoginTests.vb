''' <summary>
''' Drives the login and start screens through the program's own forms, each test inside
''' OnNewScreens so that it gets new screens and an empty database file. Play runs the steps one
''' after another, so a step can answer the message box that the step before it opened. Values read
''' inside steps are asserted only after Play returns. The admin test also starts a second
''' application domain with a changed settings file and gets its result back through domain data.
''' </summary>
Public Class LoginTests

    <Fact>
    Sub LearnerLoginFillsEveryQuizScreenAndShowsTheTestMenu()
        OnNewScreens(Sub()
                         ' Serial 4, question 7 and score 2.5 on Test1 in every section, so each
                         ' quiz screen must show exactly these values.
                         AddLearner(4, "anna", "Anna Learner", 7, 2.5)
                         Dim testMenu, regMenu, label1 As Boolean
                         ' Like Jet, the user name compares without regard to case.
                         Play(Sub() Login(Forms.LoginForm1, "ANNA", "secret"),
                              Sub()
                                  testMenu = Forms.frmStart.mnuTest.Visible
                                  regMenu = Forms.frmStart.mnuReg.Visible
                                  label1 = Forms.frmStart.Label1.Visible
                                  Forms.frmStart.Close()
                              End Sub)
                         Assert.True(testMenu)
                         Assert.False(regMenu)
                         Assert.False(label1)
                         ' Control searches nested controls by name, so one check serves five
                         ' screens of different classes.
                         For Each quiz As Form In {Forms.frmQuestions, Forms.frmQnintro, Forms.frmQnktc, Forms.frmQnkfc, Forms.frmQnmop}
                             Assert.Equal("Anna Learner", Control(quiz, "lblName").Text)
                             Assert.Equal("4", Control(quiz, "lblSlNo").Text)
                             Assert.Equal("Test1", Control(quiz, "cboTest").Text)
                             Assert.Equal("7", Control(quiz, "lblQnNo").Text)
                             Assert.Equal("2.5", Control(quiz, "lblScore2").Text)
                         Next
                     End Sub)
    End Sub

    <Fact>
    Sub WrongPasswordShowsTheMessageAndClearsBothFields()
        OnNewScreens(Sub()
                         AddLearner(1, "anna", "Anna Learner", 1, 0)
                         Dim message As String = ""
                         Play(Sub() Login(Forms.LoginForm1, "anna", "wrong"),
                              Sub()
                                  ' The message box is the last open form and its Text is the
                                  ' caption asserted below; answering OK closes it.
                                  message = Application.OpenForms.Cast(Of Form)().Last().Text
                                  Answer(DialogResult.OK)
                              End Sub)
                         Assert.Equal("Invalid Username / Password", message)
                         Assert.Equal("", Forms.LoginForm1.txtName.Text)
                         Assert.Equal("", Forms.LoginForm1.txtPass.Text)
                         Assert.False(Forms.frmStart.Visible)
                     End Sub)
    End Sub

    <Fact>
    Sub EachAdminLoginShowsTheRegMenuAndBothLabels()
        OnNewScreens(Sub()
                         ' The last two logins share a user name with different passwords, and
                         ' each one must be accepted.
                         For Each admin As String() In {New String() {"quizadmin", "<ADMIN_PASSWORD_1>"}, New String() {"supervisor", "<ADMIN_PASSWORD_2>"}, New String() {"supervisor", "<ADMIN_PASSWORD_3>"}}
                             Dim shown As String = ""
                             Play(Sub() Login(Forms.LoginForm1, admin(0), admin(1)),
                                  Sub()
                                      shown = String.Join(" ", Forms.frmStart.mnuReg.Visible, Forms.frmStart.mnuTest.Visible, Forms.frmStart.Label1.Visible, Forms.frmStart.Label2.Visible)
                                      Forms.frmStart.Close()
                                  End Sub)
                             ' The order of the join is Reg menu, Test menu, Label1, Label2.
                             Assert.Equal("True False True True", shown)
                         Next
                     End Sub)
        ' The admin logins are the program's settings: a password changed there replaces the old one.
        Dim settings As String = IO.Path.GetTempFileName()
        ' The settings file is XML, so the password's angle brackets are stored as entities and
        ' the Replace must search for that escaped form.
        IO.File.WriteAllText(settings, IO.File.ReadAllText(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile).Replace("&lt;ADMIN_PASSWORD_1&gt;", "changed"))
        ' Settings are read once per application domain, so a fresh domain using this copy as its
        ' configuration file is needed to see the change; the same base directory lets it load the
        ' program.
        Dim program As AppDomain = AppDomain.CreateDomain("settings", Nothing, New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = settings})
        Try
            ' DoCallBack takes a shared method, and locals do not cross domains, so the result
            ' returns through the domain data slot "shown".
            program.DoCallBack(AddressOf AdminLoginsWithAChangedPassword)
            Assert.Equal("Invalid Username / Password True", program.GetData("shown"))
        Finally
            AppDomain.Unload(program)
            IO.File.Delete(settings)
        End Try
    End Sub

    ''' <summary>In the program's own domain: the old password's message, and whether the new one shows the Reg menu.</summary>
    Private Shared Sub AdminLoginsWithAChangedPassword()
        ' The old password is now refused with the message box, and "changed" is accepted.
        OnNewScreens(Sub()
                         Dim message As String = ""
                         Dim regMenu As Boolean
                         Play(Sub() Login(Forms.LoginForm1, "quizadmin", "<ADMIN_PASSWORD_1>"),
                              Sub()
                                  message = Application.OpenForms.Cast(Of Form)().Last().Text
                                  Answer(DialogResult.OK)
                              End Sub,
                              Sub() Login(Forms.LoginForm1, "quizadmin", "changed"),
                              Sub()
                                  ' And checks both that the start screen is up and that it shows
                                  ' the Reg menu; Answer then ends that screen by setting its
                                  ' DialogResult.
                                  regMenu = Forms.frmStart.Visible And Forms.frmStart.mnuReg.Visible
                                  Answer(DialogResult.OK)
                              End Sub)
                         AppDomain.CurrentDomain.SetData("shown", message & " " & regMenu)
                     End Sub)
    End Sub

    <Fact>
    Sub OkIsEnabledOnlyWhileBothFieldsHoldTextAndFocusSelectsAField()
        OnNewScreens(Sub()
                         Dim login As Global.BrileNor.LoginForm1 = Forms.LoginForm1
                         login.Show()
                         login.txtName.Text = "anna"
                         ' OK stays disabled until both fields hold text, and turns off again when
                         ' either is emptied.
                         Assert.False(login.btnOk.Enabled)
                         login.txtPass.Text = "secret"
                         Assert.True(login.btnOk.Enabled)
                         login.txtName.Text = ""
                         Assert.False(login.btnOk.Enabled)
                         login.txtName.Focus()
                         ' The caret is put inside the text first, so the check proves that
                         ' entering the password field selects all six characters of secret.
                         login.txtPass.Select(2, 0)
                         login.txtPass.Focus()
                         Assert.Equal(6, login.txtPass.SelectionLength)
                     End Sub)
    End Sub

    <Fact>
    Sub BannerMovesLeftEachTickAndWrapsAtMinus850()
        OnNewScreens(Sub()
                         Dim start As Global.BrileNor.frmStart = Forms.frmStart
                         start.Show()
                         Assert.True(start.Timer1.Enabled)
                         ' The banner starts at 1440 and the timer runs from the start.
                         Assert.Equal(1440, start.lblZendatix.Left)
                         start.Timer1.Enabled = False
                         ' The timer is stopped and its protected OnTick invoked by reflection, so
                         ' each Tick runs exactly once, on demand.
                         Dim tick As Reflection.MethodInfo = GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                         tick.Invoke(start.Timer1, {EventArgs.Empty})
                         Assert.Equal(1439, start.lblZendatix.Left)
                         ' From -849 one more step would reach -850, the wrap point, so the banner
                         ' returns to 1440 instead.
                         start.lblZendatix.Left = -849
                         tick.Invoke(start.Timer1, {EventArgs.Empty})
                         Assert.Equal(1440, start.lblZendatix.Left)
                     End Sub)
    End Sub

End Class
