<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrowser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBrowser))
        Me.pcbClose = New System.Windows.Forms.PictureBox()
        Me.cmdGo = New System.Windows.Forms.Button()
        Me.cmdAddtab = New System.Windows.Forms.Button()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.cmdForward = New System.Windows.Forms.Button()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuBookmarking = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBookmarkthispage = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeeAllBookmarksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.pcbSearch = New System.Windows.Forms.PictureBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.pcbClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.pcbSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pcbClose
        '
        Me.pcbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pcbClose.BackgroundImage = My.Resources.rev_pause1
        Me.pcbClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pcbClose.Location = New System.Drawing.Point(704, 12)
        Me.pcbClose.Name = "pcbClose"
        Me.pcbClose.Size = New System.Drawing.Size(32, 32)
        Me.pcbClose.TabIndex = 1
        Me.pcbClose.TabStop = False
        '
        'cmdGo
        '
        Me.cmdGo.BackgroundImage = My.Resources.darkcheck
        Me.cmdGo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdGo.Location = New System.Drawing.Point(222, 111)
        Me.cmdGo.Name = "cmdGo"
        Me.cmdGo.Size = New System.Drawing.Size(53, 29)
        Me.cmdGo.TabIndex = 6
        Me.tt.SetToolTip(Me.cmdGo, "Search")
        Me.cmdGo.UseVisualStyleBackColor = True
        '
        'cmdAddtab
        '
        Me.cmdAddtab.BackgroundImage = My.Resources.addgreanbuble
        Me.cmdAddtab.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdAddtab.Location = New System.Drawing.Point(145, 180)
        Me.cmdAddtab.Name = "cmdAddtab"
        Me.cmdAddtab.Size = New System.Drawing.Size(53, 29)
        Me.cmdAddtab.TabIndex = 8
        Me.tt.SetToolTip(Me.cmdAddtab, "Add Tab")
        Me.cmdAddtab.UseVisualStyleBackColor = True
        '
        'cmdBack
        '
        Me.cmdBack.BackgroundImage = My.Resources.bck
        Me.cmdBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBack.Location = New System.Drawing.Point(12, 42)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(53, 29)
        Me.cmdBack.TabIndex = 9
        Me.tt.SetToolTip(Me.cmdBack, "Go Back")
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'cmdForward
        '
        Me.cmdForward.BackgroundImage = My.Resources.frwd
        Me.cmdForward.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdForward.Location = New System.Drawing.Point(98, 42)
        Me.cmdForward.Name = "cmdForward"
        Me.cmdForward.Size = New System.Drawing.Size(53, 29)
        Me.cmdForward.TabIndex = 10
        Me.tt.SetToolTip(Me.cmdForward, "Go Forward")
        Me.cmdForward.UseVisualStyleBackColor = True
        '
        'cmdRefresh
        '
        Me.cmdRefresh.BackgroundImage = My.Resources.rotatecounterclockwise
        Me.cmdRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdRefresh.Location = New System.Drawing.Point(98, 158)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(53, 29)
        Me.cmdRefresh.TabIndex = 11
        Me.tt.SetToolTip(Me.cmdRefresh, "Refresh Page")
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'cmdStop
        '
        Me.cmdStop.BackgroundImage = My.Resources.stopper
        Me.cmdStop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdStop.Location = New System.Drawing.Point(98, 120)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(53, 29)
        Me.cmdStop.TabIndex = 12
        Me.tt.SetToolTip(Me.cmdStop, "Stop")
        Me.cmdStop.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(397, 90)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(272, 122)
        Me.TabControl1.TabIndex = 13
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBookmarking})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(33, 262)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical90
        '
        'mnuBookmarking
        '
        Me.mnuBookmarking.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBookmarkthispage, Me.SeeAllBookmarksToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.mnuBookmarking.Name = "mnuBookmarking"
        Me.mnuBookmarking.Size = New System.Drawing.Size(20, 70)
        Me.mnuBookmarking.Text = "Bookmarks"
        Me.mnuBookmarking.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical90
        '
        'mnuBookmarkthispage
        '
        Me.mnuBookmarkthispage.Name = "mnuBookmarkthispage"
        Me.mnuBookmarkthispage.Size = New System.Drawing.Size(179, 22)
        Me.mnuBookmarkthispage.Text = "Bookmark this page"
        '
        'SeeAllBookmarksToolStripMenuItem
        '
        Me.SeeAllBookmarksToolStripMenuItem.Name = "SeeAllBookmarksToolStripMenuItem"
        Me.SeeAllBookmarksToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SeeAllBookmarksToolStripMenuItem.Text = "See All Bookmarks"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(176, 6)
        '
        'pcbSearch
        '
        Me.pcbSearch.BackColor = System.Drawing.Color.Transparent
        Me.pcbSearch.BackgroundImage = My.Resources.mg
        Me.pcbSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pcbSearch.Location = New System.Drawing.Point(281, 111)
        Me.pcbSearch.Name = "pcbSearch"
        Me.pcbSearch.Size = New System.Drawing.Size(40, 29)
        Me.pcbSearch.TabIndex = 15
        Me.pcbSearch.TabStop = False
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(367, 42)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(100, 29)
        Me.txtSearch.TabIndex = 16
        '
        'frmBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(749, 262)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.pcbSearch)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdAddtab)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.cmdForward)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdGo)
        Me.Controls.Add(Me.pcbClose)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmBrowser"
        Me.Text = "frmBrowser"
        CType(Me.pcbClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.pcbSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pcbClose As System.Windows.Forms.PictureBox
    Friend WithEvents cmdGo As System.Windows.Forms.Button
    Friend WithEvents cmdAddtab As System.Windows.Forms.Button
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents cmdForward As System.Windows.Forms.Button
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents cmdStop As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuBookmarking As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBookmarkthispage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeeAllBookmarksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pcbSearch As System.Windows.Forms.PictureBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents tt As System.Windows.Forms.ToolTip
End Class
