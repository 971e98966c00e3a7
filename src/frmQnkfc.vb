''' <summary>
''' Runs a multiple-choice quiz that rotates through Test1, Test2 and Test3, treating question 100
''' as the last of each test. It keeps each user's position and score in the ScoreKfc table and
''' reads questions, options and answers from QnKFC. Loading the form or picking a test reads the
''' saved question number and score, then fetches that question's text and four options. Answering
''' compares the chosen option with the stored answer, adjusts the score, and writes the next
''' question number, score and current test back. Every handler that queries the database uses the
''' single shared connection, command and reader, opening and closing the connection around its own
''' statements.
''' </summary>
Public Class frmQnkfc
   ''' <summary>
   ''' The connection string comes from the BrileNor entry of the application config; this
   ''' connection, command and reader are reused by every handler rather than created per query.
   ''' </summary>
   Dim Con As New OleDb.OleDbConnection(ConfigurationManager.ConnectionStrings("BrileNor").ConnectionString)
   Dim Cmd As New OleDb.OleDbCommand
   Dim Dr As OleDb.OleDbDataReader

   ''' <summary>
   ''' Resets the answer area, then resumes where the user left off. lblSlNo, lblUserName and
   ''' lblMyTest must already hold the user's serial, name and current test, because the first query
   ''' keys on them and CDbl throws if the serial is not numeric.
   ''' </summary>
   Private Sub frmQnkfc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

      ' myslno is the question to resume at and mytest the test to show; they reach the labels
      ' only when a matching row exists, otherwise the labels keep their earlier text.
      Con.Open()
      Cmd.Connection = Con
      Cmd.CommandText = "select * from ScoreKfc where slno=? and username=? and test=? "
      Cmd.Parameters.Clear()
      Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
      Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
      Cmd.Parameters.AddWithValue("@test", lblMyTest.Text)
      Dr = Cmd.ExecuteReader
      If Dr.Read Then
         lblQnNo.Text = Dr.Item("myslno")
         lblMySlNo.Text = Dr.Item("myslno")
         cboTest.Text = Dr.Item("mytest")
         Dr.Close()
         Con.Close()
      Else
         Dr.Close()
         Con.Close()
      End If

      Con.Open()
      Cmd.Connection = Con

      ' OleDb placeholders are positional, so parameters must be added in the order of the ?
      ' marks; the @ names play no part in matching.
      Cmd.CommandText = "select * from QnKFC where test=? and qnno=?"
      Cmd.Parameters.Clear()
      Cmd.Parameters.AddWithValue("@test", cboTest.Text)
      Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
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
   ''' Scores the selected option by its displayed text, not its letter, so the option columns and
   ''' the Answer column must hold identical text for a right answer to count.
   ''' </summary>
   Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
      Dim Response As String = Nothing
      Dim CorrectAnswer As String = Nothing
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
      Cmd.CommandText = "select * from QnKFC where test=? and qnno=?"
      Cmd.Parameters.Clear()
      Cmd.Parameters.AddWithValue("@test", cboTest.Text)
      Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
      Dr = Cmd.ExecuteReader
      If Dr.Read Then
         CorrectAnswer = Dr.Item("Answer")
         Dr.Close()
         Con.Close()
      Else
         Dr.Close()
         Con.Close()
      End If

      ' A right answer adds 1 and a wrong one subtracts 0.33, rounded to two decimals, with the
      ' label text converted to a number on the fly; for example, a score of 2 followed by a wrong
      ' answer becomes 2 - 0.33 = 1.67.
      If CorrectAnswer = Response Then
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
      ' lblScore2 keeps showing the earned score even after lblScore is reset below for a finished
      ' test.
      lblScore2.Text = lblScore.Text
      ' Locking the options and Go until Next is pressed stops the same question from being scored
      ' twice.
      btnGo.Enabled = False
      RadioA.Enabled = False
      RadioB.Enabled = False
      RadioC.Enabled = False
      RadioD.Enabled = False
      btnNext.Enabled = True
      ' Question 100 ends a test: the saved position goes back to 1 with score 0, and lblMyTest
      ' moves to the next test in the cycle Test1, Test2, Test3, Test1. Any other question
      ' advances lblMySlNo, so a reopened form resumes at the next question.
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
         lblMySlNo.Text = 1
         lblScore.Text = 0
      Else
         lblFinalScore1.Visible = False
         lblFinalScore2.Visible = False
         lblMySlNo.Text = lblMySlNo.Text + 1
      End If

      ' The first update saves position and score on the row of the test just answered, keyed by
      ' cboTest. The second sets mytest on every row for this serial and user, so all of them
      ' record which test to open next.
      Con.Open()
      Cmd.Connection = Con
      Cmd.CommandText = "update ScoreKfc set myslno=?,score=? where slno=? and username=? and test=? "
      Cmd.Parameters.Clear()
      Cmd.Parameters.AddWithValue("@myslno", CDbl(lblMySlNo.Text))
      Cmd.Parameters.AddWithValue("@score", CDbl(lblScore.Text))
      Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
      Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
      Cmd.Parameters.AddWithValue("@test", cboTest.Text)
      Cmd.ExecuteNonQuery()
      Cmd.CommandText = "update ScoreKfc set mytest=? where slno=? and username=? "
      Cmd.Parameters.Clear()
      Cmd.Parameters.AddWithValue("@mytest", lblMyTest.Text)
      Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
      Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
      Cmd.ExecuteNonQuery()
      Con.Close()
   End Sub

   ''' <summary>
   ''' Go is enabled whenever any option is checked. The four option handlers are identical, and
   ''' clearing every option during a reset runs through them to disable Go.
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
   ''' At question 100 no question is loaded; only the combo's text moves to the next test in the
   ''' cycle. Otherwise the form is reset and filled with the next question.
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
         ' lblQnNo tracks the question on screen, while lblMySlNo, already advanced by Go, is the
         ' value that gets saved.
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

         Cmd.CommandText = "select * from QnKFC where test=? and qnno=?"
         Cmd.Parameters.Clear()
         Cmd.Parameters.AddWithValue("@test", cboTest.Text)
         Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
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
   ''' Switching tests reloads that test's saved question number and score. lblMyTest follows the
   ''' combo only when a saved row exists for the chosen test.
   ''' </summary>
   Private Sub cboTest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTest.SelectedIndexChanged
      Con.Close()
      Con.Open()
      Cmd.Connection = Con
      Cmd.CommandText = "select * from ScoreKfc where slno=? and username=? and test=?"
      Cmd.Parameters.Clear()
      Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
      Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
      Cmd.Parameters.AddWithValue("@test", cboTest.Text)
      Dr = Cmd.ExecuteReader
      If Dr.Read Then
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

      Cmd.CommandText = "select * from QnKFC where test=? and qnno = ? "
      Cmd.Parameters.Clear()
      Cmd.Parameters.AddWithValue("@test", cboTest.Text)
      Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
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

      ' Resets the answer controls and every result label, including the final-score labels left
      ' over from a finished test.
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
      ' Clear is not offered on the first question before it is answered, since there is nothing
      ' to reset.
      If Not (lblQnNo.Text = 1 And lblMySlNo.Text = "1") Then
         ' Only Yes goes ahead; No and Cancel both leave the test as it is.
         If MsgBox("It will clear the current Test and start from first Question." & vbLf & "Do You want to continue...?", MsgBoxStyle.YesNoCancel, "Clear the Test") = MsgBoxResult.Yes Then
            ' Closed first: a handler that failed may have left it open, and Open would throw.
            Con.Close()
            Con.Open()
            Cmd.Connection = Con
            ' Resets only the selected test's row to question 1 with score 0, then rewrites mytest
            ' on all of this user's rows from lblMyTest.
            Cmd.CommandText = "update ScoreKfc set myslno=1,score=0 where slno=? and username=? and test=? "
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
            Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
            Cmd.Parameters.AddWithValue("@test", cboTest.Text)
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "update ScoreKfc set mytest=? where slno=? and username=? "
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@mytest", lblMyTest.Text)
            Cmd.Parameters.AddWithValue("@slno", CDbl(lblSlNo.Text))
            Cmd.Parameters.AddWithValue("@username", lblUserName.Text)
            Cmd.ExecuteNonQuery()
            Con.Close()
            ' The labels are brought in line with the reset row before the fetch below, because
            ' that fetch reads its question number from lblQnNo.
            lblMySlNo.Text = 1
            lblScore.Text = 0
            lblScore2.Text = 0
            lblQnNo.Text = 1

            Con.Open()
            Cmd.Connection = Con
            Cmd.CommandText = "select * from QnKFC where test=? and qnno=?"
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@test", cboTest.Text)
            Cmd.Parameters.AddWithValue("@qnno", CDbl(lblQnNo.Text))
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
