' Runs a multiple-choice quiz over an OLE DB database. QnIntro holds each test's questions
' (Question, AnswerA to AnswerD, Answer), keyed by test and qnno. ScoreIntro holds each user's
' resume position (myslno), score and current test (mytest), keyed by slno, username and test. The
' form-level connection, command and reader are shared by every data handler; each one opens the
' connection, loads fresh SQL and parameters, reads or writes, and closes it again. Load and a
' test change restore saved progress and show that question, Go scores the chosen option and
' saves, Next moves on, and Clear resets the current test's row.
Imports System.Data.OleDb
Public Class frmQnintro
    ''' <summary>
    ''' One connection is shared by every handler, and each handler closes it after its query, so
    ''' each query must open it first.
    ''' </summary>
    Dim Con As New OleDbConnection(ConfigurationManager.ConnectionStrings("BrileNor").ConnectionString)
    ''' <summary>
    ''' Each query clears Parameters before adding its own, because OLE DB binds the ? placeholders
    ''' by position and leftover values would shift the bindings.
    ''' </summary>
    Dim Cmd As New OleDbCommand
    Dim Dr As OleDbDataReader
    ''' <summary>
    ''' lblSlNo, lblUserName and lblMyTest must already hold the user's key and test when the form
    ''' loads, and CDbl throws if lblSlNo is not numeric.
    ''' </summary>
    Private Sub frmQnintro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblResult.Visible = False
        lblAnswer1.Visible = False
        lblAnswer2.Visible = False
        btnNext.Enabled = False
        btnGo.Enabled = False
        RadioA.Enabled = True
        RadioB.Enabled = True
        RadioC.Enabled = True
        RadioD.Enabled = True
        RadioA.Checked = False
        RadioB.Checked = False
        RadioC.Checked = False
        RadioD.Checked = False
        '---------------------------MY DETAILS---------------------
        Con.Open()
        Cmd.Connection = Con
        Cmd.Parameters.Clear()
        Cmd.CommandText = "select * from ScoreIntro where slno=? and username=? and test=? "
        Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("username", lblUserName.Text)
        Cmd.Parameters.AddWithValue("test", lblMyTest.Text)
        Dr = Cmd.ExecuteReader
        ' If no ScoreIntro row matches, lblQnNo and cboTest keep whatever they already held, and
        ' the question query below runs with those values.
        If Dr.Read = True Then
            ' myslno is the next question to answer, so a user who last answered question 5
            ' resumes at 6.
            lblQnNo.Text = Dr.Item("myslno")
            lblMySlNo.Text = Dr.Item("myslno")
            cboTest.Text = Dr.Item("mytest")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If
        '------------------------QUESTIONS-------------------------
        Con.Open()
        Cmd.Connection = Con
        Cmd.Parameters.Clear()
        ' The question is fetched for cboTest.Text, which the query above may have just replaced
        ' with the stored mytest.
        Cmd.CommandText = "select * from QnIntro where test=? and qnno=?"
        Cmd.Parameters.AddWithValue("test", cboTest.Text)
        Cmd.Parameters.AddWithValue("qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        ' If no question row exists, the question and option captions keep their current text.
        If Dr.Read = True Then
            lblQuestion.Text = Dr.Item("Question")
            RadioA.Text = Dr.Item("AnswerA")
            RadioB.Text = Dr.Item("AnswerB")
            RadioC.Text = Dr.Item("AnswerC")
            RadioD.Text = Dr.Item("AnswerD")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If
    End Sub
  
    ''' <summary>
    ''' The answer is judged by comparing the chosen option's caption with the Answer column, so
    ''' Answer must hold the full answer text rather than a letter.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' Response stays Nothing only if no option is checked. btnGo is enabled only while one is
        ' checked.
        Dim Response, CorrectAnswer As String
        If RadioA.Checked = True Then
            Response = RadioA.Text
        ElseIf RadioB.Checked = True Then
            Response = RadioB.Text
        ElseIf RadioC.Checked = True Then
            Response = RadioC.Text
        ElseIf RadioD.Checked = True Then
            Response = RadioD.Text
        End If
       
        ' Closed first: a handler that failed may have left it open, and Open would throw.
        Con.Close()
        Con.Open()
        Cmd.Connection = Con
        Cmd.Parameters.Clear()
        Cmd.CommandText = "select * from QnIntro where test=? and qnno=?"
        Cmd.Parameters.AddWithValue("test", cboTest.Text)
        Cmd.Parameters.AddWithValue("qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        If Dr.Read = True Then
            CorrectAnswer = Dr.Item("Answer")
            Dr.Close()
            Con.Close()
        Else
            ' With no question row, CorrectAnswer stays Nothing, which VB compares as an empty
            ' string, so the answer is scored as wrong.
            Dr.Close()
            Con.Close()
        End If
        ' The score text is converted to Double for the arithmetic. A right answer adds 1 and a
        ' wrong one subtracts 0.33, rounded to two places, so a score of 2 followed by a wrong
        ' answer gives 1.67, and a right answer after that gives 2.67.
        If CorrectAnswer = Response Then
            lblScore.Text = Math.Round(lblScore.Text + 1, 2)
            lblResult.Visible = True
            lblAnswer1.Visible = False
            lblAnswer2.Visible = False
            lblResult.ForeColor = Color.Blue
            lblResult.Text = "Your are Right"
        Else
            lblScore.Text = Math.Round(lblScore.Text - 0.33, 2)
            lblResult.Visible = True
            lblAnswer1.Visible = True
            lblAnswer2.Visible = True
            lblAnswer2.Text = CorrectAnswer
            lblResult.ForeColor = Color.Red
            lblResult.Text = "You are Wrong"
        End If
        lblScore2.Text = lblScore.Text
        ' Options and Go are locked so the same question cannot be scored twice, and only Next
        ' moves on.
        btnGo.Enabled = False
        RadioA.Enabled = False
        RadioB.Enabled = False
        RadioC.Enabled = False
        RadioD.Enabled = False
        btnNext.Enabled = True
        ' Question 100 ends the test. lblMyTest advances Test1, Test2, Test3, Test4, Test5, then
        ' back to Test1, and the saved position and score are reset to 1 and 0, so the final score
        ' is shown on screen while the stored row restarts.
        If lblQnNo.Text = 100 Then
            lblFinalScore1.Visible = True
            lblFinalScore2.Visible = True
            lblFinalScore2.Text = lblScore.Text
            Select Case cboTest.Text
                Case "Test1"
                    lblMyTest.Text = "Test2"

                Case "Test2"
                    lblMyTest.Text = "Test3"

                Case "Test3"
                    lblMyTest.Text = "Test4"

                Case "Test4"
                    lblMyTest.Text = "Test5"

                Case "Test5"
                    lblMyTest.Text = "Test1"

            End Select
            lblMySlNo.Text = 1
            lblScore.Text = 0
         
        Else
            lblFinalScore1.Visible = False
            lblFinalScore2.Visible = False
            ' Otherwise the resume position moves past the question just answered: answering
            ' question 7 saves 8.
            lblMySlNo.Text = lblMySlNo.Text + 1
        End If
        ' The first update writes position and score for the test being answered (cboTest.Text).
        ' The second writes mytest on every row matching this slno and username, whatever their
        ' test, so the next Load opens lblMyTest's test.
        Con.Open()
        Cmd.Connection = Con
        Cmd.Parameters.Clear()
        Cmd.CommandText = "update ScoreIntro set myslno=?,score=? where slno=? and username=? and test=? "
        Cmd.Parameters.AddWithValue("myslno", CDbl(lblMySlNo.Text))
        Cmd.Parameters.AddWithValue("score", CDbl(lblScore.Text))
        Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("username", lblUserName.Text)
        Cmd.Parameters.AddWithValue("test", cboTest.Text)
        Cmd.ExecuteNonQuery()
        Cmd.Parameters.Clear()
        Cmd.CommandText = "update ScoreIntro set mytest=? where slno=? and username=? "
        Cmd.Parameters.AddWithValue("mytest", lblMyTest.Text)
        Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("username", lblUserName.Text)
        Cmd.ExecuteNonQuery()
        Con.Close()
    End Sub

    ''' <summary>
    ''' Go is enabled exactly when some option is checked. The same check runs in all four handlers,
    ''' so a change to any option, including the resets elsewhere, updates the button.
    ''' </summary>
    Private Sub RadioA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioA.CheckedChanged
        If RadioA.Checked = False And RadioB.Checked = False And RadioC.Checked = False And RadioD.Checked = False Then
            btnGo.Enabled = False
        Else
            btnGo.Enabled = True
        End If
    End Sub

    Private Sub RadioB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioB.CheckedChanged
        If RadioA.Checked = False And RadioB.Checked = False And RadioC.Checked = False And RadioD.Checked = False Then
            btnGo.Enabled = False
        Else
            btnGo.Enabled = True
        End If
    End Sub

    Private Sub RadioC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioC.CheckedChanged
        If RadioA.Checked = False And RadioB.Checked = False And RadioC.Checked = False And RadioD.Checked = False Then
            btnGo.Enabled = False
        Else
            btnGo.Enabled = True
        End If
    End Sub

    Private Sub RadioD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioD.CheckedChanged
        If RadioA.Checked = False And RadioB.Checked = False And RadioC.Checked = False And RadioD.Checked = False Then
            btnGo.Enabled = False
        Else
            btnGo.Enabled = True
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' At question 100 it only shows a message and moves cboTest.Text to the next test in the same
    ''' cycle Go uses; the question on screen is not reloaded here.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If lblQnNo.Text = 100 Then
            MsgBox("The question for this Test is over, You can continue with the next Test", vbInformation, "Question Over...")
            Select Case cboTest.Text
                Case "Test1"
                    cboTest.Text = "Test2"

                Case "Test2"
                    cboTest.Text = "Test3"

                Case "Test3"
                    cboTest.Text = "Test4"

                Case "Test4"
                    cboTest.Text = "Test5"

                Case "Test5"
                    cboTest.Text = "Test1"

            End Select
        Else
            ' lblQnNo advances on its own, while Go has already advanced lblMySlNo, so both name
            ' the same question after Next.
            lblQnNo.Text = lblQnNo.Text + 1
            lblResult.Visible = False
            lblAnswer1.Visible = False
            lblAnswer2.Visible = False
            btnNext.Enabled = False
            RadioA.Enabled = True
            RadioB.Enabled = True
            RadioC.Enabled = True
            RadioD.Enabled = True
            RadioA.Checked = False
            RadioB.Checked = False
            RadioC.Checked = False
            RadioD.Checked = False
            ' Closed first: a handler that failed may have left it open, and Open would throw.
            Con.Close()
            Con.Open()
            Cmd.Connection = Con
            Cmd.Parameters.Clear()
            ' If the next question number has no row, the previous question stays on screen with
            ' its options re-enabled.
            Cmd.CommandText = "select * from QnIntro where test=? and qnno=?"
            Cmd.Parameters.AddWithValue("test", cboTest.Text)
            Cmd.Parameters.AddWithValue("qnno", CDbl(lblQnNo.Text))
            Dr = Cmd.ExecuteReader
            If Dr.Read = True Then
                lblQuestion.Text = Dr.Item("Question")
                RadioA.Text = Dr.Item("AnswerA")
                RadioB.Text = Dr.Item("AnswerB")
                RadioC.Text = Dr.Item("AnswerC")
                RadioD.Text = Dr.Item("AnswerD")
                Dr.Close()
                Con.Close()
            Else
                Dr.Close()
                Con.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows saved progress for the newly chosen test. Position, score and question come from that
    ''' test's ScoreIntro row, and lblMyTest follows the choice only when that row exists.
    ''' </summary>
    Private Sub cboTest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTest.SelectedIndexChanged
        Con.Close()
        Con.Open()
        Cmd.Connection = Con
        Cmd.Parameters.Clear()
        Cmd.CommandText = "select * from ScoreIntro where slno=? and username=? and test=?"
        Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("username", lblUserName.Text)
        Cmd.Parameters.AddWithValue("test", cboTest.Text)
        Dr = Cmd.ExecuteReader
        If Dr.Read = True Then
            lblMyTest.Text = cboTest.Text
            lblQnNo.Text = Dr.Item("myslno")
            lblMySlNo.Text = Dr.Item("myslno")
            lblScore.Text = Dr.Item("score")
            lblScore2.Text = Dr.Item("score")
            Dr.Close()
            Con.Close()
        Else
            ' Without a row, lblQnNo keeps the previous test's number, and that question number is
            ' then loaded from the new test.
            Dr.Close()
            Con.Close()
        End If
        Con.Open()
        Cmd.Connection = Con
        Cmd.Parameters.Clear()
        Cmd.CommandText = "select * from QnIntro where test=? and qnno = ? "
        Cmd.Parameters.AddWithValue("test", cboTest.Text)
        Cmd.Parameters.AddWithValue("qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        If Dr.Read = True Then
            lblQuestion.Text = Dr.Item("Question")
            RadioA.Text = Dr.Item("AnswerA")
            RadioB.Text = Dr.Item("AnswerB")
            RadioC.Text = Dr.Item("AnswerC")
            RadioD.Text = Dr.Item("AnswerD")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If
        ' Whatever state was on screen before, the answer controls are reset so a fresh answer can
        ' be given.
        RadioA.Enabled = True
        RadioB.Enabled = True
        RadioC.Enabled = True
        RadioD.Enabled = True
        RadioA.Checked = False
        RadioB.Checked = False
        RadioC.Checked = False
        RadioD.Checked = False
        btnGo.Enabled = False
        btnNext.Enabled = False
        lblResult.Visible = False
        lblAnswer1.Visible = False
        lblAnswer2.Visible = False
        lblFinalScore1.Visible = False
        lblFinalScore2.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing is offered once question 1 is answered (the saved position is past 1). Answering
        ' No or Cancel leaves both the data and the screen unchanged.
        If lblQnNo.Text <> 1 Or lblMySlNo.Text <> "1" Then
            If MsgBox("It will clear the current Test and start from first Question." & vbLf & "Do You want to continue...?", MsgBoxStyle.YesNoCancel, "Clear the Test") = MsgBoxResult.Yes Then
                ' Closed first: a handler that failed may have left it open, and Open would throw.
                Con.Close()
                Con.Open()
                Cmd.Connection = Con
                Cmd.Parameters.Clear()
                ' Only the row for the displayed test is reset. The second update rewrites mytest
                ' for the user from lblMyTest, as set by the load, a test change or Go.
                Cmd.CommandText = "update ScoreIntro set myslno=1,score=0 where slno=? and username=? and test=? "
                Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
                Cmd.Parameters.AddWithValue("username", lblUserName.Text)
                Cmd.Parameters.AddWithValue("test", cboTest.Text)
                Cmd.ExecuteNonQuery()
                Cmd.Parameters.Clear()
                Cmd.CommandText = "update ScoreIntro set mytest=? where slno=? and username=? "
                Cmd.Parameters.AddWithValue("mytest", lblMyTest.Text)
                Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
                Cmd.Parameters.AddWithValue("username", lblUserName.Text)
                Cmd.ExecuteNonQuery()
                Con.Close()
                ' The labels are reset after the data is written so that the question query below
                ' fetches question 1.
                lblMySlNo.Text = 1
                lblScore.Text = 0
                lblScore2.Text = 0
                lblQnNo.Text = 1
                Con.Open()
                Cmd.Connection = Con
                Cmd.Parameters.Clear()
                Cmd.CommandText = "select * from QnIntro where test=? and qnno=?"
                Cmd.Parameters.AddWithValue("test", cboTest.Text)
                Cmd.Parameters.AddWithValue("qnno", CDbl(lblQnNo.Text))
                Dr = Cmd.ExecuteReader
                If Dr.Read = True Then
                    lblQuestion.Text = Dr.Item("Question")
                    RadioA.Text = Dr.Item("AnswerA")
                    RadioB.Text = Dr.Item("AnswerB")
                    RadioC.Text = Dr.Item("AnswerC")
                    RadioD.Text = Dr.Item("AnswerD")
                    Dr.Close()
                    Con.Close()
                Else
                    Dr.Close()
                    Con.Close()
                End If
                btnGo.Enabled = False
                btnNext.Enabled = False
                RadioA.Checked = False
                RadioB.Checked = False
                RadioC.Checked = False
                RadioD.Checked = False
                RadioA.Enabled = True
                RadioB.Enabled = True
                RadioC.Enabled = True
                RadioD.Enabled = True
            End If
        End If
    End Sub
End Class
