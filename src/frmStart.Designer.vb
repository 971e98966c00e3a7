<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStart
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuReg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewReg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSyrato = New System.Windows.Forms.ToolStripMenuItem()
        Me.KTCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KFCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MOPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblZendatix = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReg, Me.mnuTest, Me.mnuHelp, Me.mnuLog})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1370, 31)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuReg
        '
        Me.mnuReg.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewReg})
        Me.mnuReg.Name = "mnuReg"
        Me.mnuReg.Size = New System.Drawing.Size(56, 27)
        Me.mnuReg.Text = "Reg"
        '
        'mnuNewReg
        '
        Me.mnuNewReg.Name = "mnuNewReg"
        Me.mnuNewReg.Size = New System.Drawing.Size(227, 28)
        Me.mnuNewReg.Text = "New Registration"
        '
        'mnuTest
        '
        Me.mnuTest.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSyrato, Me.KTCToolStripMenuItem, Me.KFCToolStripMenuItem, Me.IntroToolStripMenuItem, Me.MOPToolStripMenuItem})
        Me.mnuTest.Name = "mnuTest"
        Me.mnuTest.Size = New System.Drawing.Size(58, 27)
        Me.mnuTest.Text = "Test"
        '
        'mnuSyrato
        '
        Me.mnuSyrato.Name = "mnuSyrato"
        Me.mnuSyrato.Size = New System.Drawing.Size(183, 28)
        Me.mnuSyrato.Text = "SYRATO"
        '
        'KTCToolStripMenuItem
        '
        Me.KTCToolStripMenuItem.Name = "KTCToolStripMenuItem"
        Me.KTCToolStripMenuItem.Size = New System.Drawing.Size(183, 28)
        Me.KTCToolStripMenuItem.Text = "KTC"
        '
        'KFCToolStripMenuItem
        '
        Me.KFCToolStripMenuItem.Name = "KFCToolStripMenuItem"
        Me.KFCToolStripMenuItem.Size = New System.Drawing.Size(183, 28)
        Me.KFCToolStripMenuItem.Text = "KFC"
        '
        'IntroToolStripMenuItem
        '
        Me.IntroToolStripMenuItem.Name = "IntroToolStripMenuItem"
        Me.IntroToolStripMenuItem.Size = New System.Drawing.Size(183, 28)
        Me.IntroToolStripMenuItem.Text = "Introduction"
        '
        'MOPToolStripMenuItem
        '
        Me.MOPToolStripMenuItem.Name = "MOPToolStripMenuItem"
        Me.MOPToolStripMenuItem.Size = New System.Drawing.Size(183, 28)
        Me.MOPToolStripMenuItem.Text = "MOP"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpFile})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(62, 27)
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpFile
        '
        Me.mnuHelpFile.Name = "mnuHelpFile"
        Me.mnuHelpFile.Size = New System.Drawing.Size(156, 28)
        Me.mnuHelpFile.Text = "Help File"
        '
        'mnuLog
        '
        Me.mnuLog.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLogout, Me.mnuExit1})
        Me.mnuLog.Name = "mnuLog"
        Me.mnuLog.Size = New System.Drawing.Size(57, 27)
        Me.mnuLog.Text = "Exit"
        '
        'mnuLogout
        '
        Me.mnuLogout.Name = "mnuLogout"
        Me.mnuLogout.Size = New System.Drawing.Size(152, 28)
        Me.mnuLogout.Text = "Logout"
        '
        'mnuExit1
        '
        Me.mnuExit1.Name = "mnuExit1"
        Me.mnuExit1.Size = New System.Drawing.Size(152, 28)
        Me.mnuExit1.Text = "Exit"
        '
        'lblZendatix
        '
        Me.lblZendatix.AutoSize = True
        Me.lblZendatix.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblZendatix.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZendatix.ForeColor = System.Drawing.Color.Red
        Me.lblZendatix.Location = New System.Drawing.Point(10, 650)
        Me.lblZendatix.Name = "lblZendatix"
        Me.lblZendatix.Size = New System.Drawing.Size(849, 23)
        Me.lblZendatix.TabIndex = 1
        Me.lblZendatix.Text = "Prepared By : ""Sample blog"" Team - www.sample-blog.example , www.second-blog.example"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(860, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Reg എന്ന മെനുവില്" & ChrW(8205) & " നിന്നും New Registration ല്" & ChrW(8205) & " ക്ലിക്ക്" & ChrW(8204) & " ചെയ്ത് പുതിയൊരു യൂസറിനെ രജിസ്റ്റര്" & ChrW(8205) & " ചെയ്യുക."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.ForestGreen
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(960, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "രജിസ്റ്റര്" & ChrW(8205) & " ചെയ്തിട്ടുണ്ടെങ്കില്" & ChrW(8205) & " Exit എന്ന മെനുവില്" & ChrW(8205) & " നിന്നും Logout ല്" & ChrW(8205) & " ക്ലിക്ക്" & ChrW(8204) & " ചെയ്ത് പുതിയ യൂസറില്" & ChrW(8205) & " ലോഗിന്" & ChrW(8205) & " ചെയ്യുക."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'frmStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1370, 750)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblZendatix)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmStart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SYRATO Model Test"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuReg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblZendatix As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents mnuNewReg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSyrato As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLogout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KTCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KFCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MOPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
