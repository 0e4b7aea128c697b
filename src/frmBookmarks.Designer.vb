<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBookmarks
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBookmarks))
        Me.dgBookmarks = New System.Windows.Forms.DataGridView
        Me.cmdMultiSelect = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        CType(Me.dgBookmarks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgBookmarks
        '
        Me.dgBookmarks.AllowUserToAddRows = False
        Me.dgBookmarks.AllowUserToDeleteRows = False
        Me.dgBookmarks.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgBookmarks.BackgroundColor = System.Drawing.Color.White
        Me.dgBookmarks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBookmarks.Location = New System.Drawing.Point(2, 1)
        Me.dgBookmarks.Name = "dgBookmarks"
        Me.dgBookmarks.Size = New System.Drawing.Size(769, 299)
        Me.dgBookmarks.TabIndex = 0
        '
        'cmdMultiSelect
        '
        Me.cmdMultiSelect.Location = New System.Drawing.Point(669, 300)
        Me.cmdMultiSelect.Name = "cmdMultiSelect"
        Me.cmdMultiSelect.Size = New System.Drawing.Size(102, 27)
        Me.cmdMultiSelect.TabIndex = 1
        Me.cmdMultiSelect.Text = "Multiple Selection"
        Me.cmdMultiSelect.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(555, 300)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(109, 27)
        Me.cmdDelete.TabIndex = 2
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        Me.cmdDelete.Visible = False
        '
        'frmBookmarks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(771, 327)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdMultiSelect)
        Me.Controls.Add(Me.dgBookmarks)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBookmarks"
        Me.Text = "Bookmarks"
        CType(Me.dgBookmarks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgBookmarks As System.Windows.Forms.DataGridView
    Friend WithEvents cmdMultiSelect As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
End Class
