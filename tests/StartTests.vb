''' <summary>
''' Checks that the application starts on the login form with OK disabled, and that the data set
''' finds a question row by SlNo.
''' </summary>
Public Class StartTests

    ''' <summary>The program's start, as My.Application runs it.</summary>
    Private Class Start
        Inherits Global.BrileNor.My.MyApplication

        ''' <summary>
        ''' Runs the protected OnCreateMainForm hook, then returns the MainForm it set.
        ''' </summary>
        Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Sub StartOpensTheLoginScreenWithOkDisabled()
        OnNewScreens(Sub()
                         ' Same, not Equal: the main form must be the very instance that
                         ' Forms.LoginForm1 returns.
                         Assert.Same(Forms.LoginForm1, New Start().CreateMainForm())
                         Assert.False(Forms.LoginForm1.btnOk.Enabled)
                     End Sub)
    End Sub

    <Fact>
    Sub DataSetFindsAQuestionRowBySlNo()
        Dim data As New Global.BrileNor.BrileNorDataSet()
        data.Questions.AddQuestionsRow(7, "Question", "A", "B", "C", "D", "B")
        Assert.Equal("B", data.Questions.FindBySlNo(7).Answer)
    End Sub

End Class
