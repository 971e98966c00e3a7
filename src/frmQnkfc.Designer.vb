<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQnkfc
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQnkfc))
      Me.btnGo = New System.Windows.Forms.Button()
      Me.btnNext = New System.Windows.Forms.Button()
      Me.btnClear = New System.Windows.Forms.Button()
      Me.RadioD = New System.Windows.Forms.RadioButton()
      Me.Label7 = New System.Windows.Forms.Label()
      Me.lblFinalScore2 = New System.Windows.Forms.Label()
      Me.Label5 = New System.Windows.Forms.Label()
      Me.Label6 = New System.Windows.Forms.Label()
      Me.lblFinalScore1 = New System.Windows.Forms.Label()
      Me.lblScore = New System.Windows.Forms.Label()
      Me.lblMySlNo = New System.Windows.Forms.Label()
      Me.lblMyTest = New System.Windows.Forms.Label()
      Me.lblTest = New System.Windows.Forms.Label()
      Me.lblUserName = New System.Windows.Forms.Label()
      Me.lblSlNo = New System.Windows.Forms.Label()
      Me.lblName = New System.Windows.Forms.Label()
      Me.Label3 = New System.Windows.Forms.Label()
      Me.lblScore2 = New System.Windows.Forms.Label()
      Me.RadioB = New System.Windows.Forms.RadioButton()
      Me.RadioA = New System.Windows.Forms.RadioButton()
      Me.cboTest = New System.Windows.Forms.ComboBox()
      Me.lblQuestion = New System.Windows.Forms.Label()
      Me.lblQnNo = New System.Windows.Forms.Label()
      Me.RadioC = New System.Windows.Forms.RadioButton()
      Me.Label8 = New System.Windows.Forms.Label()
      Me.Label2 = New System.Windows.Forms.Label()
      Me.lblScore1 = New System.Windows.Forms.Label()
      Me.lblAnswer2 = New System.Windows.Forms.Label()
      Me.lblAnswer1 = New System.Windows.Forms.Label()
      Me.Label4 = New System.Windows.Forms.Label()
      Me.btnClose = New System.Windows.Forms.Button()
      Me.lblResult = New System.Windows.Forms.Label()
      Me.GroupBox1 = New System.Windows.Forms.GroupBox()
      Me.Label1 = New System.Windows.Forms.Label()
      Me.GroupBox1.SuspendLayout()
      Me.SuspendLayout()
      '
      'btnGo
      '
      Me.btnGo.BackColor = System.Drawing.SystemColors.Control
      Me.btnGo.Enabled = False
      Me.btnGo.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnGo.Location = New System.Drawing.Point(344, 227)
      Me.btnGo.Name = "btnGo"
      Me.btnGo.Size = New System.Drawing.Size(86, 31)
      Me.btnGo.TabIndex = 7
      Me.btnGo.Text = "GO"
      Me.btnGo.UseVisualStyleBackColor = False
      '
      'btnNext
      '
      Me.btnNext.BackColor = System.Drawing.SystemColors.Control
      Me.btnNext.Enabled = False
      Me.btnNext.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnNext.Location = New System.Drawing.Point(445, 226)
      Me.btnNext.Name = "btnNext"
      Me.btnNext.Size = New System.Drawing.Size(91, 32)
      Me.btnNext.TabIndex = 9
      Me.btnNext.Text = "NEXT"
      Me.btnNext.UseVisualStyleBackColor = False
      '
      'btnClear
      '
      Me.btnClear.BackColor = System.Drawing.SystemColors.Control
      Me.btnClear.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnClear.Location = New System.Drawing.Point(517, 635)
      Me.btnClear.Name = "btnClear"
      Me.btnClear.Size = New System.Drawing.Size(91, 32)
      Me.btnClear.TabIndex = 67
      Me.btnClear.Text = "CLEAR"
      Me.btnClear.UseVisualStyleBackColor = False
      '
      'RadioD
      '
      Me.RadioD.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.RadioD.ForeColor = System.Drawing.Color.MediumBlue
      Me.RadioD.Location = New System.Drawing.Point(51, 171)
      Me.RadioD.Name = "RadioD"
      Me.RadioD.Size = New System.Drawing.Size(815, 48)
      Me.RadioD.TabIndex = 6
      Me.RadioD.Text = "Answer D"
      Me.RadioD.UseVisualStyleBackColor = True
      '
      'Label7
      '
      Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.Label7.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label7.ForeColor = System.Drawing.Color.DarkRed
      Me.Label7.Location = New System.Drawing.Point(15, 180)
      Me.Label7.Name = "Label7"
      Me.Label7.Size = New System.Drawing.Size(30, 30)
      Me.Label7.TabIndex = 5
      Me.Label7.Text = "D"
      Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'lblFinalScore2
      '
      Me.lblFinalScore2.AutoSize = True
      Me.lblFinalScore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.lblFinalScore2.Font = New System.Drawing.Font("Times New Roman", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblFinalScore2.ForeColor = System.Drawing.Color.Red
      Me.lblFinalScore2.Location = New System.Drawing.Point(410, 589)
      Me.lblFinalScore2.Name = "lblFinalScore2"
      Me.lblFinalScore2.Size = New System.Drawing.Size(70, 40)
      Me.lblFinalScore2.TabIndex = 65
      Me.lblFinalScore2.Text = "100"
      Me.lblFinalScore2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      Me.lblFinalScore2.Visible = False
      '
      'Label5
      '
      Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.Label5.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label5.ForeColor = System.Drawing.Color.DarkRed
      Me.Label5.Location = New System.Drawing.Point(15, 74)
      Me.Label5.Name = "Label5"
      Me.Label5.Size = New System.Drawing.Size(30, 30)
      Me.Label5.TabIndex = 5
      Me.Label5.Text = "B"
      Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'Label6
      '
      Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.Label6.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label6.ForeColor = System.Drawing.Color.DarkRed
      Me.Label6.Location = New System.Drawing.Point(15, 127)
      Me.Label6.Name = "Label6"
      Me.Label6.Size = New System.Drawing.Size(30, 30)
      Me.Label6.TabIndex = 5
      Me.Label6.Text = "C"
      Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'lblFinalScore1
      '
      Me.lblFinalScore1.AutoSize = True
      Me.lblFinalScore1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.lblFinalScore1.Font = New System.Drawing.Font("Times New Roman", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblFinalScore1.ForeColor = System.Drawing.Color.Red
      Me.lblFinalScore1.Location = New System.Drawing.Point(101, 589)
      Me.lblFinalScore1.Name = "lblFinalScore1"
      Me.lblFinalScore1.Size = New System.Drawing.Size(305, 40)
      Me.lblFinalScore1.TabIndex = 66
      Me.lblFinalScore1.Text = "Your Final Score is:"
      Me.lblFinalScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      Me.lblFinalScore1.Visible = False
      '
      'lblScore
      '
      Me.lblScore.AutoSize = True
      Me.lblScore.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblScore.ForeColor = System.Drawing.Color.Purple
      Me.lblScore.Location = New System.Drawing.Point(14, 624)
      Me.lblScore.Name = "lblScore"
      Me.lblScore.Size = New System.Drawing.Size(63, 19)
      Me.lblScore.TabIndex = 62
      Me.lblScore.Text = "lblScore"
      Me.lblScore.Visible = False
      '
      'lblMySlNo
      '
      Me.lblMySlNo.AutoSize = True
      Me.lblMySlNo.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblMySlNo.ForeColor = System.Drawing.Color.Purple
      Me.lblMySlNo.Location = New System.Drawing.Point(14, 605)
      Me.lblMySlNo.Name = "lblMySlNo"
      Me.lblMySlNo.Size = New System.Drawing.Size(86, 19)
      Me.lblMySlNo.TabIndex = 63
      Me.lblMySlNo.Text = "lblMySlNO"
      Me.lblMySlNo.Visible = False
      '
      'lblMyTest
      '
      Me.lblMyTest.AutoSize = True
      Me.lblMyTest.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblMyTest.ForeColor = System.Drawing.Color.Purple
      Me.lblMyTest.Location = New System.Drawing.Point(14, 586)
      Me.lblMyTest.Name = "lblMyTest"
      Me.lblMyTest.Size = New System.Drawing.Size(78, 19)
      Me.lblMyTest.TabIndex = 64
      Me.lblMyTest.Text = "lblMyTest"
      Me.lblMyTest.Visible = False
      '
      'lblTest
      '
      Me.lblTest.AutoSize = True
      Me.lblTest.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblTest.ForeColor = System.Drawing.Color.Purple
      Me.lblTest.Location = New System.Drawing.Point(14, 567)
      Me.lblTest.Name = "lblTest"
      Me.lblTest.Size = New System.Drawing.Size(54, 19)
      Me.lblTest.TabIndex = 59
      Me.lblTest.Text = "lblTest"
      Me.lblTest.Visible = False
      '
      'lblUserName
      '
      Me.lblUserName.AutoSize = True
      Me.lblUserName.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblUserName.ForeColor = System.Drawing.Color.Purple
      Me.lblUserName.Location = New System.Drawing.Point(14, 548)
      Me.lblUserName.Name = "lblUserName"
      Me.lblUserName.Size = New System.Drawing.Size(97, 19)
      Me.lblUserName.TabIndex = 60
      Me.lblUserName.Text = "lblUserName"
      Me.lblUserName.Visible = False
      '
      'lblSlNo
      '
      Me.lblSlNo.AutoSize = True
      Me.lblSlNo.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSlNo.ForeColor = System.Drawing.Color.Purple
      Me.lblSlNo.Location = New System.Drawing.Point(14, 529)
      Me.lblSlNo.Name = "lblSlNo"
      Me.lblSlNo.Size = New System.Drawing.Size(58, 19)
      Me.lblSlNo.TabIndex = 61
      Me.lblSlNo.Text = "lblSlNo"
      Me.lblSlNo.Visible = False
      '
      'lblName
      '
      Me.lblName.AutoSize = True
      Me.lblName.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblName.ForeColor = System.Drawing.Color.MidnightBlue
      Me.lblName.Location = New System.Drawing.Point(129, 48)
      Me.lblName.Name = "lblName"
      Me.lblName.Size = New System.Drawing.Size(82, 31)
      Me.lblName.TabIndex = 57
      Me.lblName.Text = "Name"
      '
      'Label3
      '
      Me.Label3.AutoSize = True
      Me.Label3.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
      Me.Label3.Location = New System.Drawing.Point(30, 48)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(93, 31)
      Me.Label3.TabIndex = 58
      Me.Label3.Text = "Hello :"
      '
      'lblScore2
      '
      Me.lblScore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.lblScore2.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblScore2.Location = New System.Drawing.Point(899, 593)
      Me.lblScore2.Name = "lblScore2"
      Me.lblScore2.Size = New System.Drawing.Size(82, 34)
      Me.lblScore2.TabIndex = 56
      Me.lblScore2.Text = "100"
      Me.lblScore2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'RadioB
      '
      Me.RadioB.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.RadioB.ForeColor = System.Drawing.Color.MediumBlue
      Me.RadioB.Location = New System.Drawing.Point(51, 65)
      Me.RadioB.Name = "RadioB"
      Me.RadioB.Size = New System.Drawing.Size(815, 48)
      Me.RadioB.TabIndex = 6
      Me.RadioB.Text = "Answer B"
      Me.RadioB.UseVisualStyleBackColor = True
      '
      'RadioA
      '
      Me.RadioA.Checked = True
      Me.RadioA.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.RadioA.ForeColor = System.Drawing.Color.MediumBlue
      Me.RadioA.Location = New System.Drawing.Point(51, 12)
      Me.RadioA.Name = "RadioA"
      Me.RadioA.Size = New System.Drawing.Size(815, 48)
      Me.RadioA.TabIndex = 6
      Me.RadioA.TabStop = True
      Me.RadioA.Text = "Answer A"
      Me.RadioA.UseVisualStyleBackColor = True
      '
      'cboTest
      '
      Me.cboTest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cboTest.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboTest.FormattingEnabled = True
      Me.cboTest.Items.AddRange(New Object() {"Test1", "Test2", "Test3"})
      Me.cboTest.Location = New System.Drawing.Point(864, 48)
      Me.cboTest.Name = "cboTest"
      Me.cboTest.Size = New System.Drawing.Size(117, 31)
      Me.cboTest.TabIndex = 53
      '
      'lblQuestion
      '
      Me.lblQuestion.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblQuestion.ForeColor = System.Drawing.Color.MediumBlue
      Me.lblQuestion.Location = New System.Drawing.Point(97, 119)
      Me.lblQuestion.Name = "lblQuestion"
      Me.lblQuestion.Size = New System.Drawing.Size(884, 107)
      Me.lblQuestion.TabIndex = 48
      Me.lblQuestion.Text = "This is The Question"
      '
      'lblQnNo
      '
      Me.lblQnNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.lblQnNo.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblQnNo.ForeColor = System.Drawing.Color.DarkRed
      Me.lblQnNo.Location = New System.Drawing.Point(36, 115)
      Me.lblQnNo.Name = "lblQnNo"
      Me.lblQnNo.Size = New System.Drawing.Size(55, 31)
      Me.lblQnNo.TabIndex = 47
      Me.lblQnNo.Text = "1"
      Me.lblQnNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'RadioC
      '
      Me.RadioC.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.RadioC.ForeColor = System.Drawing.Color.MediumBlue
      Me.RadioC.Location = New System.Drawing.Point(51, 118)
      Me.RadioC.Name = "RadioC"
      Me.RadioC.Size = New System.Drawing.Size(815, 48)
      Me.RadioC.TabIndex = 6
      Me.RadioC.Text = "Answer C"
      Me.RadioC.UseVisualStyleBackColor = True
      '
      'Label8
      '
      Me.Label8.AutoSize = True
      Me.Label8.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label8.Location = New System.Drawing.Point(730, 50)
      Me.Label8.Name = "Label8"
      Me.Label8.Size = New System.Drawing.Size(128, 26)
      Me.Label8.TabIndex = 45
      Me.Label8.Text = "Select Test:"
      '
      'Label2
      '
      Me.Label2.AutoSize = True
      Me.Label2.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label2.Location = New System.Drawing.Point(31, 86)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(604, 26)
      Me.Label2.TabIndex = 46
      Me.Label2.Text = "Choose The Correct Answer From The Following Options"
      '
      'lblScore1
      '
      Me.lblScore1.AutoSize = True
      Me.lblScore1.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblScore1.Location = New System.Drawing.Point(769, 599)
      Me.lblScore1.Name = "lblScore1"
      Me.lblScore1.Size = New System.Drawing.Size(132, 23)
      Me.lblScore1.TabIndex = 55
      Me.lblScore1.Text = "Your Score is :"
      '
      'lblAnswer2
      '
      Me.lblAnswer2.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblAnswer2.ForeColor = System.Drawing.Color.Crimson
      Me.lblAnswer2.Location = New System.Drawing.Point(311, 529)
      Me.lblAnswer2.Name = "lblAnswer2"
      Me.lblAnswer2.Size = New System.Drawing.Size(670, 58)
      Me.lblAnswer2.TabIndex = 50
      Me.lblAnswer2.Text = "Correct Answer"
      Me.lblAnswer2.Visible = False
      '
      'lblAnswer1
      '
      Me.lblAnswer1.AutoSize = True
      Me.lblAnswer1.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblAnswer1.ForeColor = System.Drawing.Color.Navy
      Me.lblAnswer1.Location = New System.Drawing.Point(103, 529)
      Me.lblAnswer1.Name = "lblAnswer1"
      Me.lblAnswer1.Size = New System.Drawing.Size(212, 23)
      Me.lblAnswer1.TabIndex = 51
      Me.lblAnswer1.Text = "The Correct Answer is :"
      Me.lblAnswer1.Visible = False
      '
      'Label4
      '
      Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.Label4.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label4.ForeColor = System.Drawing.Color.DarkRed
      Me.Label4.Location = New System.Drawing.Point(15, 21)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(30, 30)
      Me.Label4.TabIndex = 5
      Me.Label4.Text = "A"
      Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'btnClose
      '
      Me.btnClose.BackColor = System.Drawing.SystemColors.Control
      Me.btnClose.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnClose.Location = New System.Drawing.Point(406, 635)
      Me.btnClose.Name = "btnClose"
      Me.btnClose.Size = New System.Drawing.Size(91, 32)
      Me.btnClose.TabIndex = 54
      Me.btnClose.Text = "CLOSE"
      Me.btnClose.UseVisualStyleBackColor = False
      '
      'lblResult
      '
      Me.lblResult.AutoSize = True
      Me.lblResult.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblResult.ForeColor = System.Drawing.Color.Red
      Me.lblResult.Location = New System.Drawing.Point(101, 492)
      Me.lblResult.Name = "lblResult"
      Me.lblResult.Size = New System.Drawing.Size(89, 31)
      Me.lblResult.TabIndex = 52
      Me.lblResult.Text = "Result"
      Me.lblResult.Visible = False
      '
      'GroupBox1
      '
      Me.GroupBox1.BackColor = System.Drawing.Color.MistyRose
      Me.GroupBox1.Controls.Add(Me.btnGo)
      Me.GroupBox1.Controls.Add(Me.btnNext)
      Me.GroupBox1.Controls.Add(Me.RadioD)
      Me.GroupBox1.Controls.Add(Me.RadioC)
      Me.GroupBox1.Controls.Add(Me.RadioB)
      Me.GroupBox1.Controls.Add(Me.RadioA)
      Me.GroupBox1.Controls.Add(Me.Label4)
      Me.GroupBox1.Controls.Add(Me.Label7)
      Me.GroupBox1.Controls.Add(Me.Label5)
      Me.GroupBox1.Controls.Add(Me.Label6)
      Me.GroupBox1.Location = New System.Drawing.Point(101, 223)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(880, 266)
      Me.GroupBox1.TabIndex = 49
      Me.GroupBox1.TabStop = False
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Font = New System.Drawing.Font("Times New Roman", 25.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.ForeColor = System.Drawing.Color.Red
      Me.Label1.Location = New System.Drawing.Point(369, 7)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(257, 38)
      Me.Label1.TabIndex = 44
      Me.Label1.Text = "KFC Model Test"
      '
      'frmQnkfc
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.LightSkyBlue
      Me.ClientSize = New System.Drawing.Size(994, 675)
      Me.Controls.Add(Me.btnClear)
      Me.Controls.Add(Me.lblFinalScore2)
      Me.Controls.Add(Me.lblFinalScore1)
      Me.Controls.Add(Me.lblScore)
      Me.Controls.Add(Me.lblMySlNo)
      Me.Controls.Add(Me.lblMyTest)
      Me.Controls.Add(Me.lblTest)
      Me.Controls.Add(Me.lblUserName)
      Me.Controls.Add(Me.lblSlNo)
      Me.Controls.Add(Me.lblName)
      Me.Controls.Add(Me.Label3)
      Me.Controls.Add(Me.lblScore2)
      Me.Controls.Add(Me.cboTest)
      Me.Controls.Add(Me.lblQuestion)
      Me.Controls.Add(Me.lblQnNo)
      Me.Controls.Add(Me.Label8)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.lblScore1)
      Me.Controls.Add(Me.lblAnswer2)
      Me.Controls.Add(Me.lblAnswer1)
      Me.Controls.Add(Me.btnClose)
      Me.Controls.Add(Me.lblResult)
      Me.Controls.Add(Me.GroupBox1)
      Me.Controls.Add(Me.Label1)
      Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.MaximizeBox = False
      Me.Name = "frmQnkfc"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Kerala Financial Code Questions"
      Me.GroupBox1.ResumeLayout(False)
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents btnGo As System.Windows.Forms.Button
   Friend WithEvents btnNext As System.Windows.Forms.Button
   Friend WithEvents btnClear As System.Windows.Forms.Button
   Friend WithEvents RadioD As System.Windows.Forms.RadioButton
   Friend WithEvents Label7 As System.Windows.Forms.Label
   Friend WithEvents lblFinalScore2 As System.Windows.Forms.Label
   Friend WithEvents Label5 As System.Windows.Forms.Label
   Friend WithEvents Label6 As System.Windows.Forms.Label
   Friend WithEvents lblFinalScore1 As System.Windows.Forms.Label
   Friend WithEvents lblScore As System.Windows.Forms.Label
   Friend WithEvents lblMySlNo As System.Windows.Forms.Label
   Friend WithEvents lblMyTest As System.Windows.Forms.Label
   Friend WithEvents lblTest As System.Windows.Forms.Label
   Friend WithEvents lblUserName As System.Windows.Forms.Label
   Friend WithEvents lblSlNo As System.Windows.Forms.Label
   Friend WithEvents lblName As System.Windows.Forms.Label
   Friend WithEvents Label3 As System.Windows.Forms.Label
   Friend WithEvents lblScore2 As System.Windows.Forms.Label
   Friend WithEvents RadioB As System.Windows.Forms.RadioButton
   Friend WithEvents RadioA As System.Windows.Forms.RadioButton
   Friend WithEvents cboTest As System.Windows.Forms.ComboBox
   Friend WithEvents lblQuestion As System.Windows.Forms.Label
   Friend WithEvents lblQnNo As System.Windows.Forms.Label
   Friend WithEvents RadioC As System.Windows.Forms.RadioButton
   Friend WithEvents Label8 As System.Windows.Forms.Label
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents lblScore1 As System.Windows.Forms.Label
   Friend WithEvents lblAnswer2 As System.Windows.Forms.Label
   Friend WithEvents lblAnswer1 As System.Windows.Forms.Label
   Friend WithEvents Label4 As System.Windows.Forms.Label
   Friend WithEvents btnClose As System.Windows.Forms.Button
   Friend WithEvents lblResult As System.Windows.Forms.Label
   Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
   Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
