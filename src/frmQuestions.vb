' Runs a multiple-choice quiz over an OleDb database. A score table holds each user's saved
' question position (myslno), running score and next test (mytest). A Questions table holds the
' question text, four choices and the correct answer for each test and qnno. Load and the test
' combo read the saved position and show that question. btnGo grades the checked choice, updates
' the score and writes the next position back, and btnNext and btnClear move on to the next
' question or restart the test. All handlers share one connection, command and reader, and each
' opens the connection and closes it before the next query.
Imports System.Data.OleDb
Public Class frmQuestions

    ''' <summary>
    ''' Every handler opens and closes this connection around each query, so Open only succeeds when
    ''' the previous handler closed it.
    ''' </summary>
    Dim Con As New OleDbConnection(ConfigurationManager.ConnectionStrings("BrileNor").ConnectionString)
    Dim Cmd As New OleDbCommand
    Dim Dr As OleDbDataReader


    ''' <summary>
    ''' Resets the answer area, then does two lookups. The score row for lblSlNo, lblUserName and
    ''' lblMyTest gives the saved position and the test to show, and that pair selects the question.
    ''' These labels must hold values before Load runs, and CDbl needs lblSlNo.Text to be numeric.
    ''' </summary>
    Private Sub frmQuestions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblResult.Visible = False
        lblAnswer1.Visible = False
        lblAnswer2.Visible = False
        btnNext.Enabled = False
        btnGo.Enabled = False
        RadioA.Enabled = True
        RadioB.Enabled = True
        RadioC.Enabled = True
        RadioD.Enabled = True
        ' Unchecking the radios fires their CheckedChanged handlers, which leave btnGo disabled
        ' until a choice is made.
        RadioA.Checked = False
        RadioB.Checked = False
        RadioC.Checked = False
        RadioD.Checked = False

        'Access the record of this user with test and slno from score table to get the question number and the test
        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "select * from score where slno=? and username=? and test=? "
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
        Cmd.Parameters.AddWithValue("@test", lblMyTest.Text)
        Dr = Cmd.ExecuteReader
        If Dr.Read() Then
            ' lblQnNo is the question on screen and lblMySlNo is the position that will be saved.
            ' They start equal and then differ after btnGo, which advances only lblMySlNo.
            lblQnNo.Text = Dr("myslno")
            lblMySlNo.Text = Dr("myslno")
            ' The test shown comes from the mytest column, not from lblMyTest, so the Questions
            ' query below uses whichever test this row names as next.
            cboTest.Text = Dr("mytest")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If


        '  create a connection and print the qnno ,question and the answers

        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "select * from Questions where test=? and qnno=?"
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@test", cboTest.Text)
        ' If no score row was found, lblQnNo keeps whatever it held before, and CDbl needs that
        ' value to be numeric.
        Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        If Dr.Read() Then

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
    ''' Grades by comparing the chosen radio's text, not its letter, with the Answer column, so
    ''' Answer must hold the same text as one of AnswerA to AnswerD.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        'get the answer that is marked correct or wrong and eliminate the questions  . show the correct answer if it is wrong
        Dim Response, CorrectAnswer As String
        ' assign the selected Radional button answer to variable Response
        If RadioA.Checked = True Then
            Response = RadioA.Text
        ElseIf RadioB.Checked = True Then
            Response = RadioB.Text
        ElseIf RadioC.Checked = True Then
            Response = RadioC.Text
        ElseIf RadioD.Checked = True Then
            Response = RadioD.Text
        End If
        'assign the correct answer to variable CorrectAnswer
        ' Closed first: a handler that failed may have left it open, and Open would throw.
        Con.Close()
        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "select * from Questions where test=? and qnno=?"
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@test", cboTest.Text)
        Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        If Dr.Read() Then

            CorrectAnswer = Dr("Answer")
            Dr.Close()
            Con.Close()
        Else
            Dr.Close()
            Con.Close()
        End If
        ' compare the two answers if they are correct .increase the score by 1
        If CorrectAnswer = Response Then
            ' The label text is converted for the arithmetic and the rounded Double is written
            ' back as text. Example: a score of 2 becomes 1.67 after a wrong answer, then 2.67
            ' after a right one. Rounding to 2 places keeps repeated 0.33 steps from piling up
            ' stray decimals.
            lblScore.Text = Math.Round(lblScore.Text + 1, 2)
            lblResult.Visible = True
            lblAnswer1.Visible = False
            lblAnswer2.Visible = False
            lblResult.ForeColor = Color.Blue
            lblResult.Text = "Your are Right"
        Else
            'if the answer given is wrong get the correct answer and reduce the score by .33
            lblScore.Text = Math.Round(lblScore.Text - 0.33, 2)
            lblResult.Visible = True
            lblAnswer1.Visible = True
            lblAnswer2.Visible = True
            ' The correct answer text is shown only for a wrong answer, and lblAnswer1 becomes
            ' visible alongside it.
            lblAnswer2.Text = CorrectAnswer
            lblResult.ForeColor = Color.Red
            lblResult.Text = "You are Wrong"
        End If

        lblScore2.Text = lblScore.Text 'Display the score 

        ' Locking the radios and Go leaves Next as the only way forward, so each displayed
        ' question is graded once.
        btnGo.Enabled = False
        RadioA.Enabled = False
        RadioB.Enabled = False
        RadioC.Enabled = False
        RadioD.Enabled = False
        btnNext.Enabled = True

        'post the query to score table for updating the Mytest for the record
        If lblQnNo.Text = 100 Then
            ' lblQnNo.Text = 100 compares as a number after conversion, so this branch runs only
            ' after the 100th question. The saved state then points to the next test, question 1
            ' and score 0, while lblFinalScore2 keeps showing the finished score.
            lblFinalScore1.Visible = True
            lblFinalScore2.Visible = True
            lblFinalScore2.Text = lblScore.Text  'display final score, if the last question is attempted and display the score for the user
            Select Case cboTest.Text             ' increment the Test after the user attempt  the 100 Questions
                Case "Test1"
                    lblMyTest.Text = "Test2"
                Case "Test2"
                    lblMyTest.Text = "Test3"
                Case "Test3"
                    lblMyTest.Text = "Test4"
                Case "Test4"
                    lblMyTest.Text = "Test5"
                Case "Test5"
                    ' Test5 wraps round to Test1. A test name outside Test1 to Test5 leaves
                    ' lblMyTest unchanged.
                    lblMyTest.Text = "Test1"
            End Select

            lblMySlNo.Text = 1    'reset the Question to 1 after the user attempt  the 100 Questions
            lblScore.Text = 0     'reset the score to 0 for the new test
        Else
            lblFinalScore1.Visible = False
            lblFinalScore2.Visible = False

            ' Example: answering question 5 saves myslno 6, so reopening the form resumes at
            ' question 6.
            lblMySlNo.Text = lblMySlNo.Text + 1 'increment the question number by one 

        End If


        ' The first update stores position and score only in the row for the current test. The
        ' second writes mytest to every row for this slno and username, across all tests, and Load
        ' reads that column to choose the test to resume.
        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "update score set myslno=?,score=? where slno=? and username=? and test=? "
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@myslno", CDbl(lblMySlNo.Text))
        Cmd.Parameters.AddWithValue("@score", CDbl(lblScore.Text))
        Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
        ' cboTest.Text selects the row, not lblMyTest, because after question 100 lblMyTest
        ' already names the next test.
        Cmd.Parameters.AddWithValue("@test", cboTest.Text)
        Cmd.ExecuteNonQuery()
        Cmd.CommandText = "update score set mytest=? where slno=? and username=? "
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@mytest", lblMyTest.Text)
        Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
        Cmd.ExecuteNonQuery()
        Con.Close()

    End Sub

    ''' <summary>
    ''' The four radio handlers share one rule: Go is enabled while any choice is checked.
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
    ''' Moves the on-screen question forward and loads it. lblMySlNo is not changed here because
    ''' btnGo has already advanced and saved it.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If lblQnNo.Text = 100 Then   ' Question number is 100 that is the test is over

            ' The message box is modal, so the test changes only after the user dismisses it.
            MsgBox("The question for this Test is over, You can continue with the next Test", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Question Over...")
            ' change the test number in the combo and select change will get the Question No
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
            ' The string plus 1 is evaluated as a number, so "7" becomes 8. Only Next raises the
            ' displayed question number.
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
            Cmd.CommandText = "select * from Questions where test=? and qnno=?"
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@test", cboTest.Text)
            Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
            Dr = Cmd.ExecuteReader
            If Dr.Read() Then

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
    ''' Switching tests loads that test's saved position and score from its score row, shows that
    ''' question and resets the answer area. If the user has no row for the chosen test, the labels
    ''' keep the previous test's values and that number is looked up in the new test.
    ''' </summary>
    Private Sub cboTest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTest.SelectedIndexChanged
        ' Close has no effect on a closed OleDbConnection, so this line only prepares for the Open
        ' below.
        Con.Close()
        'create connection and access the score table for the user score in the test that is  selected
        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "select * from score where slno=? and username=? and test=?"
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
        Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
        Cmd.Parameters.AddWithValue("@test", cboTest.Text)
        Dr = Cmd.ExecuteReader
        If Dr.Read() Then
            ' lblMyTest follows the selection, so btnGo's later mytest write records this test
            ' until question 100 moves it on.
            lblMyTest.Text = cboTest.Text
            lblQnNo.Text = Dr("myslno")
            lblMySlNo.Text = Dr("myslno")
            ' Both score labels are refreshed: lblScore feeds the grading arithmetic and lblScore2
            ' is the copy on display.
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
        Cmd.CommandText = "select * from Questions where test=? and qnno = ? "
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@test", cboTest.Text)
        Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
        Dr = Cmd.ExecuteReader
        If Dr.Read() Then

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
        ' Final-score labels left over from a finished test are hidden when a new test is chosen.
        lblFinalScore1.Visible = False
        lblFinalScore2.Visible = False
    End Sub

    ''' <summary>
    ''' Restarts the current test after confirmation. The score row for cboTest goes back to
    ''' question 1 and score 0, mytest is rewritten from lblMyTest, and question 1 is shown.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clear acts only once the user has answered question 1 (the saved position is past 1).
        If lblQnNo.Text <> 1 Or lblMySlNo.Text <> "1" Then
            ' Only Yes goes on. No or Cancel change nothing.
            If MsgBox("It will clear the current Test and start from first Question." & vbLf & "Do You want to continue...?", MsgBoxStyle.YesNoCancel, "Clear the Test") = MsgBoxResult.Yes Then
                ' Closed first: a handler that failed may have left it open, and Open would throw.
                Con.Close()
                Con.Open()
                Cmd.Connection = Con
                Cmd.CommandText = "update score set myslno=1,score=0 where slno=? and username=? and test=? "
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
                Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
                Cmd.Parameters.AddWithValue("@test", cboTest.Text)
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "update score set mytest=? where slno=? and username=? "
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@mytest", lblMyTest.Text)
                Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
                Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
                Cmd.ExecuteNonQuery()
                Con.Close()
                ' The labels are reset to match the database before the question lookup, which
                ' reads lblQnNo.
                lblMySlNo.Text = 1
                lblScore.Text = 0
                lblScore2.Text = 0
                lblQnNo.Text = 1
                Con.Open()
                Cmd.Connection = Con
                Cmd.CommandText = "select * from Questions where test=? and qnno=?"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@test", cboTest.Text)
                Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
                Dr = Cmd.ExecuteReader
                If Dr.Read() Then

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

                btnGo.Enabled = False
                btnNext.Enabled = False
                ' Unchecking fires the CheckedChanged handlers again, and they keep Go disabled.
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
