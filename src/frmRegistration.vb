Imports System.Data.OleDb

''' <summary>
''' Registers a learner: one row in username, then progress rows in the five score tables, all
''' written on one connection that stays open until the last insert.
''' </summary>
Public Class frmRegistration
    Dim Con As New OleDbConnection(ConfigurationManager.ConnectionStrings("BrileNor").ConnectionString)
    Dim Cmd As New OleDbCommand

    Dim Dr As OleDbDataReader

    ''' <summary>
    ''' Shared by the three text boxes, so Register is enabled only while name, user name and
    ''' password all hold text; a single space counts as text.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged, txtUserName.TextChanged, txtPass.TextChanged
        If txtName.Text = "" Or txtUserName.Text = "" Or txtPass.Text = "" Then
            btnRegister.Enabled = False
        Else
            btnRegister.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The serial number must be read before the progress rows that carry it are written, so these
    ''' steps keep this order on one open connection.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' Closed first: a registration that failed may have left it open, and Open would throw.
        Con.Close()
        Con.Open()
        Cmd.Connection = Con
        Cmd.CommandText = "insert into username (username, password, name) values (?, ?, ?)"
        Cmd.Parameters.Clear()
        ' Values bind by position to the ? marks, so the order of these adds must follow the
        ' column list; their names play no part.
        Cmd.Parameters.AddWithValue("@username", txtUserName.Text)
        Cmd.Parameters.AddWithValue("@password", txtPass.Text)
        Cmd.Parameters.AddWithValue("@name", txtName.Text)
        Cmd.ExecuteNonQuery()

        ' The learner's serial number is one more than the highest in use.
        Cmd.CommandText = "select max(slno) as slno from score"
        Cmd.Parameters.Clear()
        Dr = Cmd.ExecuteReader
        Dr.Read()
        Dim SlNo As Double = 1
        ' On an empty score table max yields one NULL row and the number stays 1; with a highest
        ' slno of 4 the new learner gets 5.
        If Not IsDBNull(Dr("slno")) Then SlNo = Dr("slno") + 1
        Dr.Close()

        ' One progress row for each test that the section's list offers, each starting at question 1.
        For Each Table As String In New String() {"score", "ScoreIntro", "ScoreKtc", "ScoreKfc", "ScoreMop"}
            ' score and ScoreIntro get Test1 to Test5 and the other three tables Test1 to Test3,
            ' so 19 rows in all.
            For Test As Integer = 1 To If(Table = "score" Or Table = "ScoreIntro", 5, 3)
                Cmd.CommandText = "insert into " & Table & " (slno, username, test, mytest, myslno, score) values (?, ?, ?, 'Test1', 1, 0)"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@slno", SlNo)
                Cmd.Parameters.AddWithValue("@username", txtUserName.Text)
                Cmd.Parameters.AddWithValue("@test", "Test" & Test)
                Cmd.ExecuteNonQuery()
            Next
        Next
        Con.Close()

        MsgBox("The learner " & txtUserName.Text & " is registered.", MsgBoxStyle.Information, "New Registration")
        ' Emptying the fields disables Register again through the TextChanged handler.
        txtName.Text = ""
        txtUserName.Text = ""
        txtPass.Text = ""
        txtName.Focus()
    End Sub

End Class
