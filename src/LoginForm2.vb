''' <summary>
''' The login dialog of Exit > Logout: LoginForm1's logins over the start screen, which stays open.
''' </summary>
Public Class LoginForm2
    Inherits LoginForm1

    ' The quiz screens of the user who logs out go, so that the next login fills new ones: a quiz
    ' screen reloads its score only when its test list changes.
    Private Sub LoginForm2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Forms.frmQuestions = Nothing
        My.Forms.frmQnintro = Nothing
        My.Forms.frmQnktc = Nothing
        My.Forms.frmQnkfc = Nothing
        My.Forms.frmQnmop = Nothing
    End Sub

    ' Each Logout shows this same dialog again, so it is left empty for the next user.
    Protected Overrides Sub ShowStart()
        txtName.Text = ""
        txtPass.Text = ""
        txtName.Select()
        Me.Close()
    End Sub

End Class
