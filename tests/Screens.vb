Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's screens for a test: each test on a thread of its own (so My.Forms gives it
''' new screens) and on a database file of its own.
''' </summary>
Module Screens

    ReadOnly Property Forms As Global.BrileNor.My.MyProject.MyForms
        Get
            Return Global.BrileNor.My.MyProject.Forms
        End Get
    End Property

    Sub OnNewScreens(ByVal body As Action)
        Environment.SetEnvironmentVariable("BRILENOR_DATABASE", IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".mdb"))
        Dim failure As Exception = Nothing
        Dim ui As New Thread(Sub()
                                 Try
                                     body()
                                 Catch ex As Exception
                                     failure = ex
                                 End Try
                                 For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     form.Dispose()
                                 Next
                             End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        If Not ui.Join(60000) Then Throw New TimeoutException("The screens did not finish.")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs the steps in order, each a moment after the one before, so that a step can act on the
    ''' dialog that the step before it opened (ShowDialog and MsgBox wait until it closes). The
    ''' first failure is thrown once every step has run.
    ''' </summary>
    Sub Play(ByVal ParamArray steps As Action())
        Dim failure As Exception = Nothing
        Dim index As Integer = 0
        Dim runNext As Action = Nothing
        runNext = Sub()
                      Dim current As Action = steps(index)
                      index += 1
                      If index < steps.Length Then
                          Dim timer As New Windows.Forms.Timer With {.Interval = 150}
                          AddHandler timer.Tick, Sub()
                                                     timer.Dispose()
                                                     runNext()
                                                 End Sub
                          timer.Start()
                      End If
                      Try
                          current()
                      Catch ex As Exception
                          If failure Is Nothing Then failure = ex
                      End Try
                  End Sub
        runNext()
        While index < steps.Length
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Answers the message box or dialog that is open, as its button would.</summary>
    Sub Answer(ByVal result As DialogResult)
        Application.OpenForms.Cast(Of Form)().Last(Function(form) form.Visible).DialogResult = result
    End Sub

    ''' <summary>Types a login into LoginForm1 (or LoginForm2) and presses OK.</summary>
    Sub Login(ByVal screen As Global.BrileNor.LoginForm1, ByVal user As String, ByVal password As String)
        If Not screen.Visible Then screen.Show()
        screen.txtName.Text = user
        screen.txtPass.Text = password
        screen.btnOk.PerformClick()
    End Sub

    ''' <summary>A control of a screen, found by its name.</summary>
    Function Control(ByVal screen As Form, ByVal name As String) As Control
        Return screen.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' The program's own OleDb class (the Jet stand-in), made late-bound: in this project the name
    ''' is ambiguous with the framework's.
    ''' </summary>
    Function Program(ByVal name As String, ByVal ParamArray arguments As Object()) As Object
        Return Activator.CreateInstance(GetType(Global.BrileNor.LoginForm1).Assembly.GetType("System.Data.OleDb." & name), arguments)
    End Function

    ''' <summary>A command on the database, its values bound in order.</summary>
    Private Function Command(ByVal sql As String, ByVal values As Object()) As Object
        Dim cmd As Object = Program("OleDbCommand")
        cmd.Connection = Program("OleDbConnection", "Data Source=BrileNor.mdb;")
        cmd.CommandText = sql
        For Each value As Object In values
            cmd.Parameters.AddWithValue("", value)
        Next
        cmd.Connection.Open()
        Return cmd
    End Function

    ''' <summary>The learner's saved row for a test: "mytest myslno score".</summary>
    Function Saved(ByVal table As String, ByVal user As String, ByVal test As String) As String
        Dim cmd As Object = Command("select * from " & table & " where username=? and test=?", {user, test})
        Dim row As Object = cmd.ExecuteReader()
        row.Read()
        Saved = row("mytest") & " " & row("myslno") & " " & row("score")
        cmd.Connection.Close()
    End Function

    Sub Execute(ByVal sql As String, ByVal ParamArray values As Object())
        Dim cmd As Object = Command(sql, values)
        cmd.ExecuteNonQuery()
        cmd.Connection.Close()
    End Sub

    ''' <summary>A learner whose saved test is Test1, at the given question and score in every section.</summary>
    Sub AddLearner(ByVal slno As Integer, ByVal user As String, ByVal name As String, ByVal qnno As Integer, ByVal score As Double)
        Execute("insert into username values (?, 'secret', ?)", user, name)
        For Each table As String In {"score", "ScoreIntro", "ScoreKtc", "ScoreKfc", "ScoreMop"}
            For test As Integer = 1 To 3
                Execute("insert into " & table & " values (?, ?, ?, 'Test1', ?, ?)", slno, user, "Test" & test, If(test = 1, qnno, 1), If(test = 1, score, 0))
            Next
        Next
    End Sub

End Module
