' Runs a 100-question multiple-choice quiz over three tests, reading each question from the QnMOP
' table and keeping every user's position and score per test in ScoreMop. Load restores the saved
' test and question. Go scores the checked choice and writes progress back. Next moves on,
' choosing a test in the combo restores that test's saved state, and Clear resets it. All handlers
' share one connection, command and reader, opening and closing the connection around each query.
' Working state lives in label text, which Visual Basic converts to numbers where arithmetic or
' comparison needs it.
Imports System.Data.OleDb
Public Class frmQnmop
    ''' <summary>
    ''' Shared by every handler, so each query must close its reader and the connection before
    ''' another handler opens it again.
    ''' </summary>
    Dim Con As New OleDbConnection(ConfigurationManager.ConnectionStrings("BrileNor").ConnectionString)
    Dim Cmd As New OleDbCommand
    Dim Dr As OleDbDataReader

    ''' <summary>
    ''' lblSlNo and lblUserName identify the ScoreMop rows, so they must hold their values before
    ''' Load runs. CDbl of lblSlNo's text fails on non-numeric text.
    ''' </summary>
    Private Sub frmQnmop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

        Con.Open()
        Cmd.Connection = Con
        ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls must
        ' follow the order of the ? marks.
        Cmd.CommandText = "select * from ScoreMop where slno=? and username=? and test=? "
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
        Cmd.Parameters.AddWithValue("@test", lblMyTest.Text)
        Dr = Cmd.ExecuteReader
        ' A found row supplies myslno, the next unanswered question, for both the shown number and
        ' the saved position. If no row is found, the labels and combo keep their designer values.
        If Dr.Read Then
            lblQnNo.Text = Dr("myslno")
            lblMySlNo.Text = Dr("myslno")
            cboTest.Text = Dr("mytest")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If

        Con.Open()
        Cmd.Connection = Con
        ' Loads the question text and four choices for the test in cboTest at number lblQnNo. If
        ' no row matches, the previous text stays on screen.
        Cmd.CommandText = "select * from QnMOP where test=? and qnno=?"
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@test", cboTest.Text)
        Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        If Dr.Read Then
            lblQuestion.Text = Dr("Question")
            RadioA.Text = Dr("AnswerA")
            RadioB.Text = Dr("AnswerB")
            RadioC.Text = Dr("AnswerC")
            RadioD.Text = Dr("AnswerD")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If

    End Sub

    ''' <summary>
    ''' Scores one answer, then saves progress. It can only run while a choice is checked, because
    ''' the radio handlers enable the button.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Dim Response, CorrectAnswer As String
        If RadioA.Checked Then
            Response = RadioA.Text
        ElseIf RadioB.Checked Then
            Response = RadioB.Text
        ElseIf RadioC.Checked Then
            Response = RadioC.Text
        ElseIf RadioD.Checked Then
            Response = RadioD.Text
        End If

        ' Closed first: a handler that failed may have left it open, and Open would throw.
        Con.Close()
        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "select * from QnMOP where test=? and qnno=?"
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@test", cboTest.Text)
        Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        If Dr.Read Then
            ' The match with Response is on the choice's text, so the Answer column must hold the
            ' exact text of the correct choice, not a letter.
            CorrectAnswer = Dr("Answer")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If

        If CorrectAnswer = Response Then
            ' The label's text is converted to Double for the arithmetic. A right answer adds 1
            ' and a wrong one subtracts 0.33, with rounding to 2 places keeping repeated
            ' subtractions tidy: 0 - 0.33 - 0.33 gives -0.66.
            lblScore.Text = Math.Round((lblScore.Text + 1), 2)
            lblResult.Visible = True
            lblAnswer1.Visible = False
            lblAnswer2.Visible = False
            lblResult.ForeColor = Color.Blue
            lblResult.Text = "Your are Right"
        Else
            lblScore.Text = Math.Round((lblScore.Text - 0.33), 2)
            lblResult.Visible = True
            lblAnswer1.Visible = True
            lblAnswer2.Visible = True
            lblAnswer2.Text = CorrectAnswer
            lblResult.ForeColor = Color.Red
            lblResult.Text = "You are Wrong"

        End If
        lblScore2.Text = lblScore.Text
        ' The choices are locked so a question cannot be scored twice. Only Next or a test change
        ' unlocks them.
        btnGo.Enabled = False
        RadioA.Enabled = False
        RadioB.Enabled = False
        RadioC.Enabled = False
        RadioD.Enabled = False
        btnNext.Enabled = True
        ' Numeric comparison: question 100 is the last. When it is reached, the final score is
        ' shown and lblMyTest moves to the next test in the cycle Test1, Test2, Test3, Test1.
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
                    lblMyTest.Text = "Test1"
            End Select

            ' The finished test's row is then saved as question 1 with score 0, so its final score
            ' is kept only in lblFinalScore2.
            lblMySlNo.Text = 1
            lblScore.Text = 0
        Else
            lblFinalScore1.Visible = False
            lblFinalScore2.Visible = False
            ' The saved position is the next question, so answering question 7 stores 8 and
            ' reopening resumes at the unanswered question.
            lblMySlNo.Text = lblMySlNo.Text + 1
        End If


        Con.Open()
        Cmd.Connection = Con
        ' The first update saves position and score in the row of the test in cboTest.
        Cmd.CommandText = "update ScoreMop set myslno=?,score=? where slno=? and username=? and test=? "
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@myslno", CDbl(lblMySlNo.Text))
        Cmd.Parameters.AddWithValue("@score", CDbl(lblScore.Text))
        Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
        Cmd.Parameters.AddWithValue("@test", cboTest.Text)
        Cmd.ExecuteNonQuery()

        ' This update has no test filter, so every row of this user gets mytest, which Load later
        ' reads to choose the test. It holds the next test after question 100, and otherwise the
        ' current one.
        Cmd.CommandText = "update ScoreMop set mytest=? where slno=? and username=? "
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@mytest", lblMyTest.Text)
        Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
        Cmd.ExecuteNonQuery()
        Con.Close()

    End Sub

    ''' <summary>
    ''' The four radio handlers share one rule: Go is enabled only while any choice is checked.
    ''' Unchecking all choices in code, as Load, Next and the reset paths do, fires them and leaves
    ''' Go disabled.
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
    ''' After question 100 only the combo's text changes here. The question area, choices and
    ''' buttons are left as they are.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If lblQnNo.Text = 100 Then
            MsgBox("The question for this Test is over, You can continue with the next Test", MsgBoxStyle.Information, "Question Over...")
            Select Case cboTest.Text
                Case "Test1"
                    cboTest.Text = "Test2"
                Case "Test2"
                    cboTest.Text = "Test3"
                Case "Test3"
                    cboTest.Text = "Test1"
            End Select
        Else
            ' The text is converted, incremented and stored back, so "7" becomes 8. btnGo has
            ' already advanced lblMySlNo, so both labels agree.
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
            Cmd.CommandText = "select * from QnMOP where test=? and qnno=?"
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@test", cboTest.Text)
            Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
            Dr = Cmd.ExecuteReader
            If Dr.Read Then
                lblQuestion.Text = Dr("Question")
                RadioA.Text = Dr("AnswerA")
                RadioB.Text = Dr("AnswerB")
                RadioC.Text = Dr("AnswerC")
                RadioD.Text = Dr("AnswerD")
                Dr.Close()
                Con.Close()
            Else
                Dr.Close()
                Con.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches to the chosen test and restores its saved position and score. The connection is
    ''' closed first for the same reason as in the other handlers.
    ''' </summary>
    Private Sub cboTest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTest.SelectedIndexChanged

        Con.Close()

        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "select * from ScoreMop where slno=? and username=? and test=?"
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
        Cmd.Parameters.AddWithValue("@test", cboTest.Text)
        Dr = Cmd.ExecuteReader
        ' lblMyTest follows the chosen test only when a row exists, so the next Go records it as
        ' the current test. Without a row, the number and score left from the previous test are
        ' kept.
        If Dr.Read Then

            lblMyTest.Text = cboTest.Text

            lblQnNo.Text = Dr("myslno")
            lblMySlNo.Text = Dr("myslno")
            lblScore.Text = Dr("score")
            lblScore2.Text = Dr("score")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If


        Con.Open()
        Cmd.Connection = Con
        ' The question is loaded for whatever lblQnNo holds after the lookup above.
        Cmd.CommandText = "select * from QnMOP where test=? and qnno = ? "
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@test", cboTest.Text)
        Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        If Dr.Read Then
            lblQuestion.Text = Dr("Question")
            RadioA.Text = Dr("AnswerA")
            RadioB.Text = Dr("AnswerB")
            RadioC.Text = Dr("AnswerC")
            RadioD.Text = Dr("AnswerD")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If

        ' Every test change starts from an unanswered question, with the final-score labels from
        ' an earlier finish hidden.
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
        ' Clearing is offered away from question 1, or once it is answered (the saved position is
        ' past 1). The comparison with lblQnNo is numeric.
        If lblQnNo.Text <> 1 Or lblMySlNo.Text <> "1" Then
            ' Only Yes resets the test. No and Cancel leave the test unchanged.
            If MsgBox("It will clear the current Test and start from first Question." & vbLf & "Do You want to continue...?", MsgBoxStyle.YesNoCancel, "Clear the Test") = MsgBoxResult.Yes Then
                ' Closed first: a handler that failed may have left it open, and Open would throw.
                Con.Close()
                Con.Open()
                Cmd.Connection = Con
                ' Resets only the row of the test in cboTest. Rows of the user's other tests keep
                ' their progress.
                Cmd.CommandText = "update ScoreMop set myslno=1,score=0 where slno=? and username=? and test=? "
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
                Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
                Cmd.Parameters.AddWithValue("@test", cboTest.Text)
                Cmd.ExecuteNonQuery()

                ' mytest is rewritten with lblMyTest for all of the user's rows, the same as after
                ' answering.
                Cmd.CommandText = "update ScoreMop set mytest=? where slno=? and username=? "
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@mytest", lblMyTest.Text)
                Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
                Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
                Cmd.ExecuteNonQuery()
                Con.Close()

                ' The labels are brought in line with the reset row before question 1 is fetched,
                ' because the query below reads its number from lblQnNo.
                lblMySlNo.Text = 1
                lblScore.Text = 0
                lblScore2.Text = 0
                lblQnNo.Text = 1



                Con.Open()
                Cmd.Connection = Con
                Cmd.CommandText = "select * from QnMOP where test=? and qnno=?"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@test", cboTest.Text)
                Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
                Dr = Cmd.ExecuteReader
                If Dr.Read Then
                    lblQuestion.Text = Dr("Question")
                    RadioA.Text = Dr("AnswerA")
                    RadioB.Text = Dr("AnswerB")
                    RadioC.Text = Dr("AnswerC")
                    RadioD.Text = Dr("AnswerD")
                    Dr.Close()
                    Con.Close()
                Else
                    Dr.Close()
                    Con.Close()
                End If
                ' Unchecking the choices fires the radio handlers, which keep Go disabled until a
                ' new choice is made.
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
