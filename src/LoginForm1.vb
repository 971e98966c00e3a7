Imports System.Data.OleDb

''' <summary>
''' Login screen that checks the typed name and password, first against three admin pairs from the
''' app settings and then against the username table. For a user found there, it loads the display
''' name and the saved score rows into the question forms before opening frmStart.
''' </summary>
Public Class LoginForm1
    ''' <summary>
    ''' One connection shared by every query in btnOk_Click, each query opening it and closing it
    ''' again. The "BrileNor" connection string is read when the form object is constructed.
    ''' </summary>
    Dim Con As New OleDbConnection(ConfigurationManager.ConnectionStrings("BrileNor").ConnectionString)
    ''' <summary>
    ''' One command reused for all six queries, so its text and parameters are replaced before each
    ''' ExecuteReader.
    ''' </summary>
    Dim Cmd As New OleDbCommand

    Dim Dr As OleDbDataReader

    ''' <summary>
    ''' Selecting the whole text on click or focus lets the next keystrokes replace the old entry
    ''' instead of adding to it.
    ''' </summary>
    Private Sub txtName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.Click
        txtName.SelectionStart = 0
        txtName.SelectionLength = Len(txtName.Text)
    End Sub

    Private Sub txtName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.GotFocus
        txtName.SelectionStart = 0
        txtName.SelectionLength = Len(txtName.Text)
    End Sub

    ''' <summary>
    ''' OK is enabled only while both boxes hold text. The txtPass handler repeats this test, so a
    ''' change in either box rechecks both.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If txtName.Text = "" Or txtPass.Text = "" Then
            btnOk.Enabled = False
        Else
            btnOk.Enabled = True
        End If
    End Sub

    Private Sub txtPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPass.Click
        txtPass.SelectionStart = 0
        txtPass.SelectionLength = Len(txtPass.Text)
    End Sub

    Private Sub txtPass_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPass.GotFocus
        txtPass.SelectionStart = 0
        txtPass.SelectionLength = Len(txtPass.Text)
    End Sub

    Private Sub txtPass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPass.TextChanged
        If txtName.Text = "" Or txtPass.Text = "" Then
            btnOk.Enabled = False
        Else
            btnOk.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole program at once, not just this form.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        End
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The admin logins are the program's settings (App.config, BrileNor.exe.config beside the program).
        Dim Setting As Specialized.NameValueCollection = ConfigurationManager.AppSettings
        ' VB's And binds tighter than Or, so this reads as (name1 and pass1) or (name2 and pass2).
        ' A missing setting returns Nothing, which VB's string = treats as "". Because OK stays
        ' disabled while either box is empty, a missing pair can never match.
        If txtName.Text = Setting("AdminName1") And txtPass.Text = Setting("AdminPassword1") Or txtName.Text = Setting("AdminName2") And txtPass.Text = Setting("AdminPassword2") Then
            frmStart.mnuReg.Visible = True
            frmStart.mnuTest.Visible = False
            frmStart.Label1.Visible = True
            frmStart.Label2.Visible = True
            ShowStart()

        ElseIf txtName.Text = Setting("AdminName3") And txtPass.Text = Setting("AdminPassword3") Then
            frmStart.mnuReg.Visible = True
            frmStart.mnuTest.Visible = False
            frmStart.Label1.Visible = True
            frmStart.Label2.Visible = True
            ShowStart()
        Else
            ' Closed first: a login that failed may have left it open, and Open would throw.
            Con.Close()
            Con.Open()

            Cmd.Connection = Con
            ' OleDb binds ? placeholders by position and ignores the "@" names, so the
            ' AddWithValue calls must follow the order of the ? marks.
            Cmd.CommandText = "select * from username where username=? and password=?"
            ' Clearing is needed because Cmd still holds the parameters of the previous query.
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@username", txtName.Text)
            Cmd.Parameters.AddWithValue("@password", txtPass.Text)
            Dr = Cmd.ExecuteReader


            ' Only the first matching row is used. Its name column is copied into the name label
            ' of all five question forms.
            If Dr.Read Then


                frmQuestions.lblName.Text = Dr("name")
                frmQnintro.lblName.Text = Dr("name")
                frmQnktc.lblName.Text = Dr("name")
                frmQnkfc.lblName.Text = Dr("name")
                frmQnmop.lblName.Text = Dr("name")
                ' The reader and connection are closed before the connection is reopened for the
                ' next query.
                Dr.Close()
                Con.Close()
                ' Ordinary users get the opposite menu setup to admins: the test menu is shown and
                ' the registration menu is hidden.
                frmStart.mnuReg.Visible = False
                frmStart.mnuTest.Visible = True
                Con.Open()

                Cmd.Connection = Con
                ' The same pattern repeats for five score tables: the first row for this username
                ' fills that form's labels. When there is no row, the labels keep whatever text
                ' they already had.
                Cmd.CommandText = "select * from score where username=?"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@username", txtName.Text)
                Dr = Cmd.ExecuteReader

                If Dr.Read Then

                    frmQuestions.lblSlNo.Text = Dr("slno")
                    frmQuestions.lblUserName.Text = Dr("username")
                    frmQuestions.lblMyTest.Text = Dr("mytest")
                    ' The mytest value fills both the label and the combo box's text.
                    frmQuestions.cboTest.Text = Dr("mytest")
                    Dr.Close()
                    Con.Close()
                Else
                    Dr.Close()
                    Con.Close()
                End If

                ' The connection was closed in both branches above, so it must be reopened here.
                Con.Open()

                Cmd.Connection = Con
                Cmd.CommandText = "select * from scoreintro where username=?"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@username", txtName.Text)
                Dr = Cmd.ExecuteReader

                If Dr.Read Then

                    frmQnintro.lblSlNo.Text = Dr("slno")
                    frmQnintro.lblUserName.Text = Dr("username")
                    frmQnintro.lblMyTest.Text = Dr("mytest")
                    frmQnintro.cboTest.Text = Dr("mytest")
                    Dr.Close()
                    Con.Close()
                Else
                    Dr.Close()
                    Con.Close()
                End If

                Con.Open()

                Cmd.Connection = Con
                Cmd.CommandText = "select * from scoreKtc where username=?"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@username", txtName.Text)
                Dr = Cmd.ExecuteReader

                If Dr.Read Then

                    frmQnktc.lblSlNo.Text = Dr("slno")
                    frmQnktc.lblUserName.Text = Dr("username")
                    frmQnktc.lblMyTest.Text = Dr("mytest")
                    frmQnktc.cboTest.Text = Dr("mytest")
                    Dr.Close()
                    Con.Close()
                Else
                    Dr.Close()
                    Con.Close()
                End If

                Con.Open()

                Cmd.Connection = Con
                Cmd.CommandText = "select * from scoreKfc where username=?"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@username", txtName.Text)
                Dr = Cmd.ExecuteReader

                If Dr.Read Then

                    frmQnkfc.lblSlNo.Text = Dr("slno")
                    frmQnkfc.lblUserName.Text = Dr("username")
                    frmQnkfc.lblMyTest.Text = Dr("mytest")
                    frmQnkfc.cboTest.Text = Dr("mytest")
                    Dr.Close()
                    Con.Close()
                Else
                    Dr.Close()
                    Con.Close()
                End If

                Con.Open()

                Cmd.Connection = Con
                Cmd.CommandText = "select * from scoreMop where username=?"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@username", txtName.Text)
                Dr = Cmd.ExecuteReader

                If Dr.Read Then

                    frmQnmop.lblSlNo.Text = Dr("slno")
                    frmQnmop.lblUserName.Text = Dr("username")
                    frmQnmop.lblMyTest.Text = Dr("mytest")
                    frmQnmop.cboTest.Text = Dr("mytest")
                    Dr.Close()
                    Con.Close()
                Else
                    Dr.Close()
                    Con.Close()
                End If

                ' These two labels are hidden for ordinary users and shown for admins.
                frmStart.Label1.Visible = False
                frmStart.Label2.Visible = False
                ShowStart()
            Else
                ' Clearing both boxes raises TextChanged, which disables OK until a new name and
                ' password are typed.
                Dr.Close()
                Con.Close()
                txtName.Text = ""
                txtPass.Text = ""
                MsgBox("The Username or Password is Wrong. Try Again...", MsgBoxStyle.Critical, "Invalid Username / Password")
                txtName.Focus()
            End If

        End If
    End Sub

    ' LoginForm1 leaves for the start screen; LoginForm2, the dialog over it, only closes.
    Protected Overridable Sub ShowStart()
        ' Hide keeps this form alive rather than closing it. ShowDialog then blocks here until
        ' frmStart is closed.
        Me.Hide()
        frmStart.ShowDialog()
    End Sub

End Class
