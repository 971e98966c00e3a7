''' <summary>
''' Plays a learner through the quiz screens and checks both what a screen shows and what is saved
''' in the section's score table. Click, Choose and Shown reach controls by name, so one scenario,
''' AnswerRightThenWrong, serves all five sections, given each section's menu item, screen and
''' table; the first two are delegates read only inside Play's steps. The figures follow the rule
''' seen in the assertions: a right answer adds 1 and a wrong one takes off 0.33. Other tests switch
''' tests on the SYRATO screen, clear progress and finish the last question of Test5.
''' </summary>
Public Class QuizTests

    ''' <summary>
    ''' Reports whether the button was enabled before the click, so a test can see that Go comes
    ''' alive once an option is chosen.
    ''' </summary>
    Private Shared Function Click(ByVal screen As Form, ByVal button As String) As Boolean
        Click = Control(screen, button).Enabled
        CType(Control(screen, button), Button).PerformClick()
    End Function

    Private Shared Sub Choose(ByVal screen As Form, ByVal radio As String)
        ' Checks the radio button as a click would, which is what enables Go.
        CType(Control(screen, radio), RadioButton).Checked = True
    End Sub

    Private Shared Function Shown(ByVal screen As Form, ByVal ParamArray names As String()) As String
        ' The named controls' texts joined by single spaces, in the order given.
        Return String.Join(" ", names.Select(Function(name) Control(screen, name).Text))
    End Function

    ''' <summary>
    ''' A learner opens the section at question 1 of Test1, answers it right (Option A) and the next
    ''' one wrong (Option A again, where B is right), closes it and opens it again.
    ''' </summary>
    Private Shared Sub AnswerRightThenWrong(ByVal menu As Func(Of ToolStripMenuItem), ByVal quiz As Func(Of Form), ByVal table As String)
        ' From question 1 with score 0, a right answer shows 1; question 2 answered wrong takes
        ' off 0.33, leaving 0.67, and shows the right option, B.
        OnNewScreens(Sub()
                         AddLearner(1, "anna", "Anna Learner", 1, 0)
                         Dim goBeforeChoice, goAfterChoice As Boolean
                         Dim afterRight, afterWrong, reopened As String
                         Play(Sub() Login(Forms.LoginForm1, "anna", "secret"),
                              Sub() menu().PerformClick(),
                              Sub()
                                  Dim screen As Form = quiz()
                                  goBeforeChoice = Control(screen, "btnGo").Enabled
                                  Choose(screen, "RadioA")
                                  goAfterChoice = Click(screen, "btnGo")
                                  afterRight = Shown(screen, "lblResult", "lblScore2")
                                  Click(screen, "btnNext")
                                  Choose(screen, "RadioA")
                                  Click(screen, "btnGo")
                                  afterWrong = Shown(screen, "lblQnNo", "lblResult", "lblScore2", "lblAnswer2")
                                  ' Closing keeps the position; reopening from the menu reloads
                                  ' it, checked below as question 3 with score 0.67.
                                  Click(screen, "btnClose")
                              End Sub,
                              Sub() menu().PerformClick(),
                              Sub()
                                  reopened = Shown(quiz(), "lblQnNo", "lblQuestion", "lblScore2")
                                  quiz().Close()
                              End Sub,
                              Sub() Forms.frmStart.Close())
                         Assert.False(goBeforeChoice)
                         Assert.True(goAfterChoice)
                         Assert.Equal("Your are Right 1", afterRight)
                         Assert.Equal("2 You are Wrong 0.67 Option B", afterWrong)
                         ' The saved row reads mytest Test1, myslno 3, score 0.67.
                         Assert.Equal("Test1 3 0.67", Saved(table, "anna", "Test1"))
                         Assert.Equal("3 Sample question 2 0.67", reopened)
                     End Sub)
    End Sub

    <Fact>
    Sub SyratoScoresAnswersAndSavesThemToScore()
        ' The menu item and screen are passed as functions so that they are fetched inside the
        ' steps, on the screens' thread, where My.Forms gives this test's new screens.
        AnswerRightThenWrong(Function() Forms.frmStart.mnuSyrato, Function() Forms.frmQuestions, "score")
    End Sub

    <Fact>
    Sub KtcScoresAnswersAndSavesThemToScoreKtc()
        AnswerRightThenWrong(Function() Forms.frmStart.KTCToolStripMenuItem, Function() Forms.frmQnktc, "ScoreKtc")
    End Sub

    <Fact>
    Sub KfcScoresAnswersAndSavesThemToScoreKfc()
        AnswerRightThenWrong(Function() Forms.frmStart.KFCToolStripMenuItem, Function() Forms.frmQnkfc, "ScoreKfc")
    End Sub

    <Fact>
    Sub IntroductionScoresAnswersAndSavesThemToScoreIntro()
        AnswerRightThenWrong(Function() Forms.frmStart.IntroToolStripMenuItem, Function() Forms.frmQnintro, "ScoreIntro")
    End Sub

    <Fact>
    Sub MopScoresAnswersAndSavesThemToScoreMop()
        AnswerRightThenWrong(Function() Forms.frmStart.MOPToolStripMenuItem, Function() Forms.frmQnmop, "ScoreMop")
    End Sub

    <Fact>
    Sub SwitchingTestLoadsThatTestsSavedQuestionAndScore()
        OnNewScreens(Sub()
                         AddLearner(1, "anna", "Anna Learner", 7, 2.5)
                         ' Test2 moves to question 4 with score 1.5, so it cannot be confused with
                         ' Test1's 7 and 2.5.
                         Execute("update score set myslno=4, score=1.5 where test='Test2'")
                         Dim onTest2, backOnTest1 As String
                         Play(Sub() Login(Forms.LoginForm1, "anna", "secret"),
                              Sub() Forms.frmStart.mnuSyrato.PerformClick(),
                              Sub()
                                  Dim quiz As Global.BrileNor.frmQuestions = Forms.frmQuestions
                                  ' Setting the combo's text alone loads that test's saved
                                  ' question and score.
                                  quiz.cboTest.Text = "Test2"
                                  onTest2 = Shown(quiz, "lblQnNo", "lblScore2")
                                  ' RadioC is scored as wrong here: 1.5 minus 0.33 gives the 1.17
                                  ' saved for Test2, and its question moves from 4 to 5.
                                  Choose(quiz, "RadioC")
                                  Click(quiz, "btnGo")
                                  ' Switching back shows Test1's own saved 7 and 2.5, untouched by
                                  ' the answer on Test2.
                                  quiz.cboTest.Text = "Test1"
                                  backOnTest1 = Shown(quiz, "lblQnNo", "lblScore2")
                                  quiz.Close()
                              End Sub,
                              Sub() Forms.frmStart.Close())
                         Assert.Equal("4 1.5", onTest2)
                         Assert.Equal("7 2.5", backOnTest1)
                         Assert.Equal("Test2 5 1.17", Saved("score", "anna", "Test2"))
                         ' The Test1 row keeps its question and score while its mytest now reads
                         ' Test2.
                         Assert.Equal("Test2 7 2.5", Saved("score", "anna", "Test1"))
                     End Sub)
    End Sub

    <Fact>
    Sub ClearResetsTheTestOnlyWhenAnsweredYesAndAsksNothingAtQuestion1()
        OnNewScreens(Sub()
                         AddLearner(1, "anna", "Anna Learner", 7, 2.5)
                         Dim afterNo, afterYes As String
                         Dim promptedAtQuestion1 As Boolean
                         Dim quiz As Func(Of Form) = Function() Forms.frmQuestions
                         ' At question 7 Clear asks first: No keeps the position, and Yes resets
                         ' it to question 1 with score 0 and saves that.
                         Play(Sub() Login(Forms.LoginForm1, "anna", "secret"),
                              Sub() Forms.frmStart.mnuSyrato.PerformClick(),
                              Sub() Click(quiz(), "btnClear"),
                              Sub() Answer(DialogResult.No),
                              Sub()
                                  afterNo = Shown(quiz(), "lblQnNo", "lblScore2")
                                  Click(quiz(), "btnClear")
                              End Sub,
                              Sub() Answer(DialogResult.Yes),
                              Sub()
                                  afterYes = Shown(quiz(), "lblQnNo", "lblQuestion", "lblScore2")
                                  Click(quiz(), "btnClear")
                              End Sub,
                              Sub()
                                  ' A prompt would be the topmost visible form; at question 1
                                  ' Clear must leave the quiz screen on top, and any prompt is
                                  ' still answered No so the steps can go on.
                                  promptedAtQuestion1 = Application.OpenForms.Cast(Of Form)().Last(Function(form) form.Visible) IsNot quiz()
                                  If promptedAtQuestion1 Then Answer(DialogResult.No)
                              End Sub,
                              Sub() quiz().Close(),
                              Sub() Forms.frmStart.Close())
                         Assert.Equal("7 2.5", afterNo)
                         Assert.Equal("1 Sample question 1 0", afterYes)
                         Assert.Equal("Test1 1 0", Saved("score", "anna", "Test1"))
                         Assert.False(promptedAtQuestion1)
                     End Sub)
    End Sub

    ''' <summary>The learner is at question 100 of Test5 in SYRATO with score 50, and at question 7 of Test1 with 2.5.</summary>
    Private Shared Sub LearnerAtTheLastQuestionOfTest5()
        AddLearner(1, "anna", "Anna Learner", 7, 2.5)
        ' Test5's row: mytest Test5, question 100, score 50.
        Execute("insert into score values (1, 'anna', 'Test5', 'Test5', 100, 50)")
        ' Every row of score now names Test5 as the current test.
        Execute("update score set mytest='Test5'")
        ' Question 100 of Test5, which RadioA answers right, as the final score of 51 below shows.
        Execute("insert into Questions values (3, 'Test5', 100, 'Last question', 'Right', 'Wrong', 'Wrong', 'Wrong', 'Right')")
    End Sub

    <Fact>
    Sub LastQuestionShowsTheFinalScoreAndNextMovesToTheNextTest()
        OnNewScreens(Sub()
                         LearnerAtTheLastQuestionOfTest5()
                         Dim final, message, afterNext As String
                         Dim quiz As Func(Of Form) = Function() Forms.frmQuestions
                         Play(Sub() Login(Forms.LoginForm1, "anna", "secret"),
                              Sub() Forms.frmStart.mnuSyrato.PerformClick(),
                              Sub()
                                  Choose(quiz(), "RadioA")
                                  ' A right answer at question 100 adds 1 to 50 and shows the
                                  ' final score label.
                                  Click(quiz(), "btnGo")
                                  final = Control(quiz(), "lblFinalScore2").Visible & " " & Shown(quiz(), "lblFinalScore2")
                                  ' Next after the last question brings up the "Question Over..."
                                  ' message box, which the following step answers.
                                  Click(quiz(), "btnNext")
                              End Sub,
                              Sub()
                                  message = Application.OpenForms.Cast(Of Form)().Last().Text
                                  Answer(DialogResult.OK)
                              End Sub,
                              Sub()
                                  afterNext = Shown(quiz(), "cboTest", "lblQnNo", "lblScore2")
                                  quiz().Close()
                              End Sub,
                              Sub() Forms.frmStart.Close())
                         Assert.Equal("True 51", final)
                         ' The finished Test5 row is reset to mytest Test1, question 1, score 0.
                         Assert.Equal("Test1 1 0", Saved("score", "anna", "Test5"))
                         Assert.Equal("Question Over...", message)
                         ' The screen moves on to Test1 and shows its saved 7 and 2.5.
                         Assert.Equal("Test1 7 2.5", afterNext)
                     End Sub)
    End Sub

    <Fact>
    Sub ReopeningAfterTheLastQuestionResumesTheNextTest()
        OnNewScreens(Sub()
                         LearnerAtTheLastQuestionOfTest5()
                         Dim reopened As String
                         Dim quiz As Func(Of Form) = Function() Forms.frmQuestions
                         Play(Sub() Login(Forms.LoginForm1, "anna", "secret"),
                              Sub() Forms.frmStart.mnuSyrato.PerformClick(),
                              Sub()
                                  Choose(quiz(), "RadioA")
                                  Click(quiz(), "btnGo")
                                  ' Closed right after the last answer, without pressing Next.
                                  Click(quiz(), "btnClose")
                              End Sub,
                              Sub() Forms.frmStart.mnuSyrato.PerformClick(),
                              Sub()
                                  reopened = Shown(quiz(), "cboTest", "lblQnNo", "lblScore2")
                                  quiz().Close()
                              End Sub,
                              Sub() Forms.frmStart.Close())
                         ' Reopening resumes on Test1 at its saved question 7 and score 2.5.
                         Assert.Equal("Test1 7 2.5", reopened)
                     End Sub)
    End Sub

End Class
