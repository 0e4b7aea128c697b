<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpeak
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpeak))
        Me.lblClose = New System.Windows.Forms.Label()
        Me.tbRate = New System.Windows.Forms.TrackBar()
        Me.tbVolume = New System.Windows.Forms.TrackBar()
        Me.lblRate = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSpeak = New System.Windows.Forms.Button()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.cmbPaneselect = New System.Windows.Forms.ComboBox()
        Me.lblPaneselect = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.tbRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblClose
        '
        Me.lblClose.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblClose.AutoSize = True
        Me.lblClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClose.Location = New System.Drawing.Point(419, 8)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(43, 37)
        Me.lblClose.TabIndex = 0
        Me.lblClose.Text = " ^"
        '
        'tbRate
        '
        Me.tbRate.Location = New System.Drawing.Point(12, 8)
        Me.tbRate.Maximum = 5
        Me.tbRate.Minimum = -5
        Me.tbRate.Name = "tbRate"
        Me.tbRate.Size = New System.Drawing.Size(169, 45)
        Me.tbRate.TabIndex = 6
        '
        'tbVolume
        '
        Me.tbVolume.Location = New System.Drawing.Point(220, 8)
        Me.tbVolume.Maximum = 100
        Me.tbVolume.Name = "tbVolume"
        Me.tbVolume.Size = New System.Drawing.Size(169, 45)
        Me.tbVolume.TabIndex = 7
        Me.tbVolume.Value = 100
        '
        'lblRate
        '
        Me.lblRate.AutoSize = True
        Me.lblRate.Location = New System.Drawing.Point(27, 40)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(82, 13)
        Me.lblRate.TabIndex = 8
        Me.lblRate.Text = "Rate of Speech"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(232, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Volume"
        '
        'cmdSpeak
        '
        Me.cmdSpeak.Location = New System.Drawing.Point(15, 56)
        Me.cmdSpeak.Name = "cmdSpeak"
        Me.cmdSpeak.Size = New System.Drawing.Size(82, 27)
        Me.cmdSpeak.TabIndex = 10
        Me.cmdSpeak.Text = "Speak"
        Me.cmdSpeak.UseVisualStyleBackColor = True
        '
        'cmdStop
        '
        Me.cmdStop.Location = New System.Drawing.Point(99, 56)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(82, 27)
        Me.cmdStop.TabIndex = 11
        Me.cmdStop.Text = "Stop"
        Me.cmdStop.UseVisualStyleBackColor = True
        '
        'cmbPaneselect
        '
        Me.cmbPaneselect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaneselect.FormattingEnabled = True
        Me.cmbPaneselect.Items.AddRange(New Object() {"Detailed View", "Slide View"})
        Me.cmbPaneselect.Location = New System.Drawing.Point(268, 60)
        Me.cmbPaneselect.Name = "cmbPaneselect"
        Me.cmbPaneselect.Size = New System.Drawing.Size(121, 21)
        Me.cmbPaneselect.TabIndex = 12
        '
        'lblPaneselect
        '
        Me.lblPaneselect.AutoSize = True
        Me.lblPaneselect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaneselect.Location = New System.Drawing.Point(189, 63)
        Me.lblPaneselect.Name = "lblPaneselect"
        Me.lblPaneselect.Size = New System.Drawing.Size(73, 13)
        Me.lblPaneselect.TabIndex = 13
        Me.lblPaneselect.Text = "Read from :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(27, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(399, 26)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "HOW TO USE READ OUT ALOUD :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1) Choose the view from which text is t" & _
            "o be read 2) Select the text  3) Click ""speak"""
        '
        'frmSpeak
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.search_shape
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(474, 124)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPaneselect)
        Me.Controls.Add(Me.cmbPaneselect)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.cmdSpeak)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.tbVolume)
        Me.Controls.Add(Me.tbRate)
        Me.Controls.Add(Me.lblClose)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSpeak"
        Me.Text = "frmSpeak"
        CType(Me.tbRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbVolume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents tbRate As System.Windows.Forms.TrackBar
    Friend WithEvents tbVolume As System.Windows.Forms.TrackBar
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSpeak As System.Windows.Forms.Button
    Friend WithEvents cmdStop As System.Windows.Forms.Button
    Friend WithEvents cmbPaneselect As System.Windows.Forms.ComboBox
    Friend WithEvents lblPaneselect As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
