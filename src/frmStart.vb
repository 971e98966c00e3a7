''' <summary>
''' Serves as a start screen whose timer scrolls a label leftward across the window in an endless
''' loop, and whose menu opens other forms. Every menu item except exit opens its form as a modal
''' dialog, so the handler waits until that form closes, while the exit item ends the program at
''' once.
''' </summary>
Public Class frmStart
    Private Sub frmStart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        ' Starts the label at 1440, the same position the tick handler wraps back to.
        lblZendatix.Left = 1440
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        lblZendatix.Left = lblZendatix.Left - 1
        ' The exact equality works only because each tick moves one pixel; a full pass from 1440
        ' to -850 takes 2290 ticks.
        If lblZendatix.Left = -850 Then
            lblZendatix.Left = 1440
        End If

    End Sub

    Private Sub mnuNewReg_Click(sender As System.Object, e As System.EventArgs) Handles mnuNewReg.Click
        frmRegistration.ShowDialog()
    End Sub

    Private Sub mnuSyrato_Click(sender As System.Object, e As System.EventArgs) Handles mnuSyrato.Click
        frmQuestions.ShowDialog()
    End Sub

    Private Sub IntroToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles IntroToolStripMenuItem.Click
        frmQnintro.ShowDialog()
    End Sub


    Private Sub KTCToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KTCToolStripMenuItem.Click
        frmQnktc.ShowDialog()
    End Sub

    Private Sub KFCToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KFCToolStripMenuItem.Click
        frmQnkfc.ShowDialog()
    End Sub

    Private Sub MOPToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MOPToolStripMenuItem.Click
        frmQnmop.ShowDialog()
    End Sub

    Private Sub mnuHelpFile_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpFile.Click
        frmHelp.ShowDialog()
    End Sub

    Private Sub mnuLogout_Click(sender As System.Object, e As System.EventArgs) Handles mnuLogout.Click
        ' The start form stays open underneath while the login dialog is shown.
        LoginForm2.ShowDialog()
    End Sub

    ''' <summary>
    ''' The End statement stops the process immediately, so open forms get no normal closing events.
    ''' </summary>
    Private Sub mnuExit1_Click(sender As System.Object, e As System.EventArgs) Handles mnuExit1.Click
        End
    End Sub
End Class
