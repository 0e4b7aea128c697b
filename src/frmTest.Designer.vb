<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTest))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuIndex = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblWelcome = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblQuestion = New System.Windows.Forms.Label()
        Me.opt1 = New System.Windows.Forms.RadioButton()
        Me.opt2 = New System.Windows.Forms.RadioButton()
        Me.opt3 = New System.Windows.Forms.RadioButton()
        Me.opt4 = New System.Windows.Forms.RadioButton()
        Me.cmdCheckAnswer = New System.Windows.Forms.Button()
        Me.lblCurdesc = New System.Windows.Forms.Label()
        Me.pcbNext = New System.Windows.Forms.PictureBox()
        Me.pcbBack = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MenuStrip1.SuspendLayout()
        CType(Me.pcbNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcbBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIndex})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(707, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "mnu"
        '
        'mnuIndex
        '
        Me.mnuIndex.Name = "mnuIndex"
        Me.mnuIndex.Size = New System.Drawing.Size(156, 20)
        Me.mnuIndex.Text = "Click to choose an Option"
        '
        'lblWelcome
        '
        Me.lblWelcome.AutoSize = True
        Me.lblWelcome.BackColor = System.Drawing.Color.White
        Me.lblWelcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.Location = New System.Drawing.Point(258, 146)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(170, 39)
        Me.lblWelcome.TabIndex = 1
        Me.lblWelcome.Text = "Welcome"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.White
        Me.lblDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ForeColor = System.Drawing.Color.Gray
        Me.lblDescription.Location = New System.Drawing.Point(46, 194)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(612, 33)
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Text = "Please Select an Option from the Menu Above"
        '
        'lblQuestion
        '
        Me.lblQuestion.AutoSize = True
        Me.lblQuestion.BackColor = System.Drawing.Color.White
        Me.lblQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuestion.Location = New System.Drawing.Point(15, 56)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(77, 25)
        Me.lblQuestion.TabIndex = 3
        Me.lblQuestion.Text = "Label1"
        Me.lblQuestion.Visible = False
        '
        'opt1
        '
        Me.opt1.AutoSize = True
        Me.opt1.BackColor = System.Drawing.Color.White
        Me.opt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt1.Location = New System.Drawing.Point(16, 84)
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(140, 28)
        Me.opt1.TabIndex = 4
        Me.opt1.TabStop = True
        Me.opt1.Text = "RadioButton1"
        Me.opt1.UseVisualStyleBackColor = False
        Me.opt1.Visible = False
        '
        'opt2
        '
        Me.opt2.AutoSize = True
        Me.opt2.BackColor = System.Drawing.Color.White
        Me.opt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt2.Location = New System.Drawing.Point(16, 118)
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(140, 28)
        Me.opt2.TabIndex = 5
        Me.opt2.TabStop = True
        Me.opt2.Text = "RadioButton2"
        Me.opt2.UseVisualStyleBackColor = False
        Me.opt2.Visible = False
        '
        'opt3
        '
        Me.opt3.AutoSize = True
        Me.opt3.BackColor = System.Drawing.Color.White
        Me.opt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt3.Location = New System.Drawing.Point(17, 163)
        Me.opt3.Name = "opt3"
        Me.opt3.Size = New System.Drawing.Size(140, 28)
        Me.opt3.TabIndex = 6
        Me.opt3.TabStop = True
        Me.opt3.Text = "RadioButton3"
        Me.opt3.UseVisualStyleBackColor = False
        Me.opt3.Visible = False
        '
        'opt4
        '
        Me.opt4.AutoSize = True
        Me.opt4.BackColor = System.Drawing.Color.White
        Me.opt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt4.Location = New System.Drawing.Point(16, 206)
        Me.opt4.Name = "opt4"
        Me.opt4.Size = New System.Drawing.Size(140, 28)
        Me.opt4.TabIndex = 7
        Me.opt4.TabStop = True
        Me.opt4.Text = "RadioButton4"
        Me.opt4.UseVisualStyleBackColor = False
        Me.opt4.Visible = False
        '
        'cmdCheckAnswer
        '
        Me.cmdCheckAnswer.Location = New System.Drawing.Point(20, 240)
        Me.cmdCheckAnswer.Name = "cmdCheckAnswer"
        Me.cmdCheckAnswer.Size = New System.Drawing.Size(136, 33)
        Me.cmdCheckAnswer.TabIndex = 8
        Me.cmdCheckAnswer.Text = "Check Answer"
        Me.cmdCheckAnswer.UseVisualStyleBackColor = True
        Me.cmdCheckAnswer.Visible = False
        '
        'lblCurdesc
        '
        Me.lblCurdesc.AutoSize = True
        Me.lblCurdesc.BackColor = System.Drawing.Color.Transparent
        Me.lblCurdesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurdesc.Location = New System.Drawing.Point(283, 42)
        Me.lblCurdesc.Name = "lblCurdesc"
        Me.lblCurdesc.Size = New System.Drawing.Size(0, 24)
        Me.lblCurdesc.TabIndex = 11
        Me.lblCurdesc.Visible = False
        '
        'pcbNext
        '
        Me.pcbNext.BackgroundImage = My.Resources.Resources.button_pause1
        Me.pcbNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pcbNext.Location = New System.Drawing.Point(631, 27)
        Me.pcbNext.Name = "pcbNext"
        Me.pcbNext.Size = New System.Drawing.Size(64, 64)
        Me.pcbNext.TabIndex = 10
        Me.pcbNext.TabStop = False
        Me.pcbNext.Visible = False
        '
        'pcbBack
        '
        Me.pcbBack.BackColor = System.Drawing.Color.Transparent
        Me.pcbBack.BackgroundImage = My.Resources.Resources.rev_pause1
        Me.pcbBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pcbBack.Location = New System.Drawing.Point(0, 27)
        Me.pcbBack.Name = "pcbBack"
        Me.pcbBack.Size = New System.Drawing.Size(64, 64)
        Me.pcbBack.TabIndex = 9
        Me.pcbBack.TabStop = False
        Me.pcbBack.Visible = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(707, 373)
        Me.Controls.Add(Me.lblCurdesc)
        Me.Controls.Add(Me.pcbNext)
        Me.Controls.Add(Me.pcbBack)
        Me.Controls.Add(Me.cmdCheckAnswer)
        Me.Controls.Add(Me.opt4)
        Me.Controls.Add(Me.opt3)
        Me.Controls.Add(Me.opt2)
        Me.Controls.Add(Me.opt1)
        Me.Controls.Add(Me.lblQuestion)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblWelcome)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTest"
        Me.Text = "Multiple Choice Questions"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.pcbNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcbBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuIndex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblQuestion As System.Windows.Forms.Label
    Friend WithEvents opt1 As System.Windows.Forms.RadioButton
    Friend WithEvents opt2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt4 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCheckAnswer As System.Windows.Forms.Button
    Friend WithEvents pcbBack As System.Windows.Forms.PictureBox
    Friend WithEvents pcbNext As System.Windows.Forms.PictureBox
    Friend WithEvents lblCurdesc As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
