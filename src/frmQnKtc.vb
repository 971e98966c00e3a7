' Runs a multiple-choice quiz form backed by an OLE DB database, where each user works through up
' to 100 questions per test and the tests cycle Test1 → Test2 → Test3 → Test1. The ScoreKtc row
' for a serial number, user name and test holds the question to resume at (myslno) and the running
' score, and the mytest column names the test to resume. Labels on the form carry the state
' between handlers, and each handler opens the shared connection, runs one query and closes it
' again before the next. Checking an option enables btnGo, btnGo scores the answer and saves
' progress, and btnNext loads the following question.
Imports System.Data.OleDb
Public Class frmQnktc
    ''' <summary>
    ''' Con, Cmd and Dr are shared by every handler, so a handler must close Dr and Con before the
    ''' next query reuses them.
    ''' </summary>
    Dim Con As New OleDbConnection(ConfigurationManager.ConnectionStrings("BrileNor").ConnectionString)
    Dim Cmd As New OleDbCommand
    Dim Dr As OleDbDataReader

    Private Sub frmQnktc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

        ' Reads the saved resume point for the user and for the test held in lblMyTest, so
        ' lblSlNo, lblUserName and lblMyTest must already be filled when the form loads.
        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "select * from ScoreKtc where slno=? and username=? and test=? "
        Cmd.Parameters.Clear()
        ' CDbl throws if lblSlNo does not hold a number.
        Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("username", lblUserName.Text)
        Cmd.Parameters.AddWithValue("test", lblMyTest.Text)
        Dr = Cmd.ExecuteReader
        If Dr.Read Then
            lblQnNo.Text = Dr.Item("myslno")
            lblMySlNo.Text = Dr.Item("myslno")
            ' Switches the combo to the saved mytest, so the question query below runs against
            ' that test.
            cboTest.Text = Dr.Item("mytest")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If

        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "select * from QnKTC where test=? and qnno=?"
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("test", cboTest.Text)
        ' If no score row was found, lblQnNo keeps its current text, which must still be numeric
        ' or CDbl throws.
        Cmd.Parameters.AddWithValue("qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        If Dr.Read Then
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
    ''' Scores the chosen option against the stored answer, updates the score labels, locks the
    ''' options until Next is pressed, and writes the new position and score back to ScoreKtc.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' Response is set only when an option is checked. btnGo is enabled only while one is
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
        Cmd.CommandText = "select * from QnKTC where test=? and qnno=?"
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("test", cboTest.Text)
        Cmd.Parameters.AddWithValue("qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        If Dr.Read Then
            CorrectAnswer = Dr.Item("Answer")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If
        ' The chosen option's text is compared with the Answer column, not a letter, so Answer
        ' must match one option's text exactly. If no question row is found, CorrectAnswer stays
        ' Nothing and the answer counts as wrong.
        If CorrectAnswer = Response Then
            ' With Option Strict off, the label text is converted to Double before the addition.
            ' For example, "2" becomes 3.
            lblScore.Text = Math.Round(lblScore.Text + 1, 2)
            lblResult.Visible = True
            lblAnswer1.Visible = False
            lblAnswer2.Visible = False
            lblResult.ForeColor = Color.Blue
            lblResult.Text = "Your are Right"
        Else
            ' A wrong answer costs 0.33. For example, 2 becomes 1.67, and the rounding keeps
            ' floating-point remainders out of the label.
            lblScore.Text = Math.Round(lblScore.Text - 0.33, 2)
            lblResult.Visible = True
            lblAnswer1.Visible = True
            lblAnswer2.Visible = True
            lblAnswer2.Text = CorrectAnswer
            lblResult.ForeColor = Color.Red
            lblResult.Text = "You are Wrong"
        End If
        ' Copied before the reset on question 100 below, so lblScore2 shows the score that
        ' includes this answer.
        lblScore2.Text = lblScore.Text
        btnGo.Enabled = False
        RadioA.Enabled = False
        RadioB.Enabled = False
        RadioC.Enabled = False
        RadioD.Enabled = False
        btnNext.Enabled = True
        ' The text is compared as a number, so "100" matches, and question 100 counts as the last
        ' one.
        If lblQnNo.Text = 100 Then
            lblFinalScore1.Visible = True
            lblFinalScore2.Visible = True
            lblFinalScore2.Text = lblScore.Text
            ' Moves the resume test to the next one in the cycle. The combo itself keeps the
            ' finished test until Next is pressed.
            Select Case cboTest.Text
                Case "Test1"
                    lblMyTest.Text = "Test2"
                Case "Test2"
                    lblMyTest.Text = "Test3"
                Case "Test3"
                    lblMyTest.Text = "Test1"
            End Select
            ' These reset values are saved below for the finished test, so the next attempt at it
            ' starts again from question 1 with a score of 0.
            lblMySlNo.Text = 1
            lblScore.Text = 0
        Else
            lblFinalScore1.Visible = False
            lblFinalScore2.Visible = False
            ' Saves the next question as the resume point. For example, after answering question
            ' 5, myslno becomes 6, while lblQnNo stays 5 until Next.
            lblMySlNo.Text = lblMySlNo.Text + 1
        End If

        Con.Open()
        Cmd.Connection = Con
        ' Updates only the row for the current test.
        Cmd.CommandText = "update ScoreKtc set myslno=?,score=? where slno=? and username=? and test=? "
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("myslno", CDbl(lblMySlNo.Text))
        Cmd.Parameters.AddWithValue("score", CDbl(lblScore.Text))
        Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("username", lblUserName.Text)
        Cmd.Parameters.AddWithValue("test", cboTest.Text)
        Cmd.ExecuteNonQuery()
        ' This update has no test filter, so it writes mytest to every row of this user and serial
        ' number. Load reads the resume test from that column.
        Cmd.CommandText = "update ScoreKtc set mytest=? where slno=? and username=? "
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("mytest", lblMyTest.Text)
        Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("username", lblUserName.Text)
        Cmd.ExecuteNonQuery()
        Con.Close()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both on the option being unchecked and on the one being checked, so the
    ''' check covers all four options instead of trusting the sender.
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
    ''' Moves to the next question. On question 100 it instead sets the combo to the next test in
    ''' the cycle.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If lblQnNo.Text = 100 Then
            MsgBox("The question for this Test is over, You can continue with the next Test", MsgBoxStyle.Information, "Question Over...")
            ' If the combo list holds the new name, the change in selection runs
            ' cboTest_SelectedIndexChanged, which loads that test's saved position.
            Select Case cboTest.Text
                Case "Test1"
                    cboTest.Text = "Test2"
                Case "Test2"
                    cboTest.Text = "Test3"
                Case "Test3"
                    cboTest.Text = "Test1"
            End Select
        Else
            ' The text is converted to a number and incremented, so "5" becomes 6 rather than
            ' "51".
            lblQnNo.Text = lblQnNo.Text + 1
            lblResult.Visible = False
            lblAnswer1.Visible = False
            lblAnswer2.Visible = False
            btnNext.Enabled = False
            RadioA.Enabled = True
            RadioB.Enabled = True
            RadioC.Enabled = True
            RadioD.Enabled = True
            ' Unchecking the options raises their CheckedChanged handlers, which disable btnGo
            ' again.
            RadioA.Checked = False
            RadioB.Checked = False
            RadioC.Checked = False
            RadioD.Checked = False

            ' Closed first: a handler that failed may have left it open, and Open would throw.
            Con.Close()
            Con.Open()
            Cmd.Connection = Con
            Cmd.CommandText = "select * from QnKTC where test=? and qnno=?"
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("test", cboTest.Text)
            Cmd.Parameters.AddWithValue("qnno", CDbl(lblQnNo.Text))
            Dr = Cmd.ExecuteReader
            If Dr.Read Then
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
    ''' Loads the selected test's saved position and score, shows its question, and resets the
    ''' answer controls.
    ''' </summary>
    Private Sub cboTest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTest.SelectedIndexChanged
        Con.Close()
        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "select * from ScoreKtc where slno=? and username=? and test=?"
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("username", lblUserName.Text)
        Cmd.Parameters.AddWithValue("test", cboTest.Text)
        Dr = Cmd.ExecuteReader
        If Dr.Read Then
            ' lblMyTest follows the selection only when a score row exists for that test.
            lblMyTest.Text = cboTest.Text
            lblQnNo.Text = Dr.Item("myslno")
            lblMySlNo.Text = Dr.Item("myslno")
            lblScore.Text = Dr.Item("score")
            lblScore2.Text = Dr.Item("score")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If

        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "select * from QnKTC where test=? and qnno = ? "
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("test", cboTest.Text)
        Cmd.Parameters.AddWithValue("qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        If Dr.Read Then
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
        ' Done after the queries so the new question appears with no option chosen and with btnGo
        ' and btnNext disabled.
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
        ' Hides the final score that btnGo shows after question 100.
        lblFinalScore1.Visible = False
        lblFinalScore2.Visible = False
    End Sub

    ''' <summary>
    ''' Restarts the selected test from question 1 with a score of 0, both in the database and on
    ''' the form.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' On question 1 with nothing answered yet (the saved position is still 1) there is nothing
        ' to clear, so no prompt is shown.
        If Not (lblQnNo.Text = 1 And lblMySlNo.Text = "1") Then
            ' Only Yes resets the test. No and Cancel both leave the test unchanged.
            If MsgBox("It will clear the current Test and start from first Question." & vbLf & "Do You want to continue...?", MsgBoxStyle.YesNoCancel, "Clear the Test") = MsgBoxResult.Yes Then
                ' Closed first: a handler that failed may have left it open, and Open would throw.
                Con.Close()
                Con.Open()
                Cmd.Connection = Con
                ' The position and score are reset only for the selected test's row, and the row's
                ' other columns keep their values.
                Cmd.CommandText = "update ScoreKtc set myslno=1,score=0 where slno=? and username=? and test=? "
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
                Cmd.Parameters.AddWithValue("username", lblUserName.Text)
                Cmd.Parameters.AddWithValue("test", cboTest.Text)
                Cmd.ExecuteNonQuery()
                ' Writes lblMyTest to mytest on all of this user's rows, as btnGo does, so Load
                ' resumes the same test.
                Cmd.CommandText = "update ScoreKtc set mytest=? where slno=? and username=? "
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("mytest", lblMyTest.Text)
                Cmd.Parameters.AddWithValue("slno", CDbl(lblSlNo.Text))
                Cmd.Parameters.AddWithValue("username", lblUserName.Text)
                Cmd.ExecuteNonQuery()
                Con.Close()
                ' The labels are reset only after both updates have succeeded, so a failed update
                ' leaves the form showing the old state.
                lblMySlNo.Text = 1
                lblScore.Text = 0
                lblScore2.Text = 0
                lblQnNo.Text = 1

                Con.Open()
                Cmd.Connection = Con
                ' Loads question 1 of the selected test. If it is missing, the previous question
                ' text and options stay on screen.
                Cmd.CommandText = "select * from QnKTC where test=? and qnno=?"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("test", cboTest.Text)
                Cmd.Parameters.AddWithValue("qnno", CDbl(lblQnNo.Text))
                Dr = Cmd.ExecuteReader
                If Dr.Read Then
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

                ' Options are unchecked before they are enabled. Their CheckedChanged handlers
                ' then find none checked and keep btnGo disabled.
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
