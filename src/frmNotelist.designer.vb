<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotelist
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotelist))
        Me.dgNotelist = New System.Windows.Forms.DataGridView()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdMultiSelect = New System.Windows.Forms.Button()
        CType(Me.dgNotelist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgNotelist
        '
        Me.dgNotelist.AllowUserToAddRows = False
        Me.dgNotelist.AllowUserToDeleteRows = False
        Me.dgNotelist.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgNotelist.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgNotelist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgNotelist.Location = New System.Drawing.Point(-1, 2)
        Me.dgNotelist.Name = "dgNotelist"
        Me.dgNotelist.Size = New System.Drawing.Size(769, 299)
        Me.dgNotelist.TabIndex = 1
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(551, 307)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(109, 27)
        Me.cmdDelete.TabIndex = 4
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        Me.cmdDelete.Visible = False
        '
        'cmdMultiSelect
        '
        Me.cmdMultiSelect.Location = New System.Drawing.Point(666, 307)
        Me.cmdMultiSelect.Name = "cmdMultiSelect"
        Me.cmdMultiSelect.Size = New System.Drawing.Size(102, 27)
        Me.cmdMultiSelect.TabIndex = 3
        Me.cmdMultiSelect.Text = "Multiple Selection"
        Me.cmdMultiSelect.UseVisualStyleBackColor = True
        '
        'frmNotelist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(769, 335)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdMultiSelect)
        Me.Controls.Add(Me.dgNotelist)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNotelist"
        Me.Text = "All Your Notes for this Book"
        CType(Me.dgNotelist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgNotelist As System.Windows.Forms.DataGridView
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdMultiSelect As System.Windows.Forms.Button
End Class
