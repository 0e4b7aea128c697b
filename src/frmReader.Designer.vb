<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReader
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReader))
        Me.pbPresborder = New System.Windows.Forms.PictureBox()
        Me.pnlPres = New System.Windows.Forms.Panel()
        Me.wbPres = New Global.prjBrilanor.PaneBrowser()
        Me.cmsPres = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPrescopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPresspeak = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlDesc = New System.Windows.Forms.Panel()
        Me.wbDesc = New Global.prjBrilanor.PaneBrowser()
        Me.cmsDesc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDesccopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDescspeak = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbDescborder = New System.Windows.Forms.PictureBox()
        Me.mnuReader = New System.Windows.Forms.MenuStrip()
        Me.mnuIndex = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNextpage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrevpage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSpeak = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebsearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuToggleupdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCheckupdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHistoryHeading = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBookmarking = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBmrkthispage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeebm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecentBookmarksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOther = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddnotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeenotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.NotesForThisTopicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pcbSearch = New System.Windows.Forms.PictureBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.cmdStopsearch = New System.Windows.Forms.Button()
        Me.cmdEndsearch = New System.Windows.Forms.Button()
        Me.cmdNextresult = New System.Windows.Forms.Button()
        Me.cmdPrevresult = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.pnlSidetb = New System.Windows.Forms.Panel()
        Me.cmdTbnotes = New System.Windows.Forms.Button()
        Me.cmdTbtest = New System.Windows.Forms.Button()
        Me.cmdTbabout = New System.Windows.Forms.Button()
        Me.cmdTbhelp = New System.Windows.Forms.Button()
        Me.lblQuickaccess = New System.Windows.Forms.Label()
        Me.cmdTbexit = New System.Windows.Forms.Button()
        Me.cmdTbsearch = New System.Windows.Forms.Button()
        Me.cmdTbspeak = New System.Windows.Forms.Button()
        Me.cmdTbbm = New System.Windows.Forms.Button()
        Me.cmdTbwebsearch = New System.Windows.Forms.Button()
        Me.cmdWebSearch = New System.Windows.Forms.Button()
        Me.pcbLogo = New System.Windows.Forms.PictureBox()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblSlideview = New System.Windows.Forms.Label()
        Me.lblDetailedview = New System.Windows.Forms.Label()
        Me.pnlSpeak = New System.Windows.Forms.Panel()
        Me.cmdWebresult = New System.Windows.Forms.Button()
        CType(Me.pbPresborder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPres.SuspendLayout()
        Me.cmsPres.SuspendLayout()
        Me.pnlDesc.SuspendLayout()
        Me.cmsDesc.SuspendLayout()
        CType(Me.pbDescborder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuReader.SuspendLayout()
        CType(Me.pcbSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSidetb.SuspendLayout()
        CType(Me.pcbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbPresborder
        '
        Me.pbPresborder.Image = My.Resources.Resources.panepic
        Me.pbPresborder.Location = New System.Drawing.Point(116, 118)
        Me.pbPresborder.Name = "pbPresborder"
        Me.pbPresborder.Size = New System.Drawing.Size(100, 50)
        Me.pbPresborder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbPresborder.TabIndex = 0
        Me.pbPresborder.TabStop = False
        '
        'pnlPres
        '
        Me.pnlPres.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPres.Controls.Add(Me.wbPres)
        Me.pnlPres.Location = New System.Drawing.Point(96, 209)
        Me.pnlPres.Name = "pnlPres"
        Me.pnlPres.Size = New System.Drawing.Size(173, 300)
        Me.pnlPres.TabIndex = 1
        '
        'wbPres
        '
        Me.wbPres.ContextMenuStrip = Me.cmsPres
        Me.wbPres.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbPres.Location = New System.Drawing.Point(0, 0)
        Me.wbPres.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbPres.Name = "wbPres"
        Me.wbPres.Size = New System.Drawing.Size(169, 296)
        Me.wbPres.TabIndex = 0
        '
        'cmsPres
        '
        Me.cmsPres.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrescopy, Me.mnuPresspeak})
        Me.cmsPres.Name = "cmsPres"
        Me.cmsPres.Size = New System.Drawing.Size(159, 48)
        '
        'mnuPrescopy
        '
        Me.mnuPrescopy.Name = "mnuPrescopy"
        Me.mnuPrescopy.Size = New System.Drawing.Size(158, 22)
        Me.mnuPrescopy.Text = "Copy"
        '
        'mnuPresspeak
        '
        Me.mnuPresspeak.Name = "mnuPresspeak"
        Me.mnuPresspeak.Size = New System.Drawing.Size(158, 22)
        Me.mnuPresspeak.Text = "Read Out Aloud"
        '
        'pnlDesc
        '
        Me.pnlDesc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDesc.Controls.Add(Me.wbDesc)
        Me.pnlDesc.Location = New System.Drawing.Point(337, 179)
        Me.pnlDesc.Name = "pnlDesc"
        Me.pnlDesc.Size = New System.Drawing.Size(200, 100)
        Me.pnlDesc.TabIndex = 2
        '
        'wbDesc
        '
        Me.wbDesc.ContextMenuStrip = Me.cmsDesc
        Me.wbDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbDesc.Location = New System.Drawing.Point(0, 0)
        Me.wbDesc.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbDesc.Name = "wbDesc"
        Me.wbDesc.Size = New System.Drawing.Size(196, 96)
        Me.wbDesc.TabIndex = 0
        '
        'cmsDesc
        '
        Me.cmsDesc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDesccopy, Me.mnuDescspeak})
        Me.cmsDesc.Name = "cmsDesc"
        Me.cmsDesc.Size = New System.Drawing.Size(155, 48)
        '
        'mnuDesccopy
        '
        Me.mnuDesccopy.Name = "mnuDesccopy"
        Me.mnuDesccopy.Size = New System.Drawing.Size(154, 22)
        Me.mnuDesccopy.Text = "Copy"
        '
        'mnuDescspeak
        '
        Me.mnuDescspeak.Name = "mnuDescspeak"
        Me.mnuDescspeak.Size = New System.Drawing.Size(154, 22)
        Me.mnuDescspeak.Text = "Read out aloud"
        '
        'pbDescborder
        '
        Me.pbDescborder.Image = My.Resources.Resources.panepic
        Me.pbDescborder.Location = New System.Drawing.Point(434, 145)
        Me.pbDescborder.Name = "pbDescborder"
        Me.pbDescborder.Size = New System.Drawing.Size(100, 50)
        Me.pbDescborder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbDescborder.TabIndex = 3
        Me.pbDescborder.TabStop = False
        '
        'mnuReader
        '
        Me.mnuReader.BackColor = System.Drawing.SystemColors.Control
        Me.mnuReader.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIndex, Me.PageToolStripMenuItem, Me.mnuHistoryHeading, Me.mnuBookmarking, Me.mnuOther, Me.mnuNotes})
        Me.mnuReader.Location = New System.Drawing.Point(0, 0)
        Me.mnuReader.Name = "mnuReader"
        Me.mnuReader.Size = New System.Drawing.Size(856, 24)
        Me.mnuReader.TabIndex = 4
        Me.mnuReader.Text = "MenuStrip1"
        '
        'mnuIndex
        '
        Me.mnuIndex.Name = "mnuIndex"
        Me.mnuIndex.Size = New System.Drawing.Size(47, 20)
        Me.mnuIndex.Text = "Index"
        '
        'PageToolStripMenuItem
        '
        Me.PageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNextpage, Me.mnuPrevpage, Me.ToolStripMenuItem1, Me.mnuSpeak, Me.mnuSearch, Me.mnuWebsearch, Me.mnuTest, Me.ToolStripMenuItem4, Me.mnuToggleupdate, Me.ToolStripMenuItem5, Me.mnuCheckupdate})
        Me.PageToolStripMenuItem.Name = "PageToolStripMenuItem"
        Me.PageToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.PageToolStripMenuItem.Text = "Options"
        '
        'mnuNextpage
        '
        Me.mnuNextpage.Image = My.Resources.Resources.frwd
        Me.mnuNextpage.Name = "mnuNextpage"
        Me.mnuNextpage.Size = New System.Drawing.Size(188, 22)
        Me.mnuNextpage.Text = "Next Page"
        '
        'mnuPrevpage
        '
        Me.mnuPrevpage.Image = My.Resources.Resources.bck
        Me.mnuPrevpage.Name = "mnuPrevpage"
        Me.mnuPrevpage.Size = New System.Drawing.Size(188, 22)
        Me.mnuPrevpage.Text = "Previous Page"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(185, 6)
        '
        'mnuSpeak
        '
        Me.mnuSpeak.Image = My.Resources.Resources.speaker_48
        Me.mnuSpeak.Name = "mnuSpeak"
        Me.mnuSpeak.Size = New System.Drawing.Size(188, 22)
        Me.mnuSpeak.Text = "Read out Loud"
        '
        'mnuSearch
        '
        Me.mnuSearch.Image = My.Resources.Resources.Search_48
        Me.mnuSearch.Name = "mnuSearch"
        Me.mnuSearch.Size = New System.Drawing.Size(188, 22)
        Me.mnuSearch.Text = "Search"
        '
        'mnuWebsearch
        '
        Me.mnuWebsearch.Image = My.Resources.Resources.Internet_48
        Me.mnuWebsearch.Name = "mnuWebsearch"
        Me.mnuWebsearch.Size = New System.Drawing.Size(188, 22)
        Me.mnuWebsearch.Text = "Internet"
        '
        'mnuTest
        '
        Me.mnuTest.Image = My.Resources.Resources.test2
        Me.mnuTest.Name = "mnuTest"
        Me.mnuTest.Size = New System.Drawing.Size(188, 22)
        Me.mnuTest.Text = "Test yourself"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(185, 6)
        '
        'mnuToggleupdate
        '
        Me.mnuToggleupdate.Checked = True
        Me.mnuToggleupdate.CheckOnClick = True
        Me.mnuToggleupdate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuToggleupdate.Name = "mnuToggleupdate"
        Me.mnuToggleupdate.Size = New System.Drawing.Size(188, 22)
        Me.mnuToggleupdate.Text = "Update tracker on/off"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(185, 6)
        '
        'mnuCheckupdate
        '
        Me.mnuCheckupdate.Name = "mnuCheckupdate"
        Me.mnuCheckupdate.Size = New System.Drawing.Size(188, 22)
        Me.mnuCheckupdate.Text = "Check for Updates"
        '
        'mnuHistoryHeading
        '
        Me.mnuHistoryHeading.Name = "mnuHistoryHeading"
        Me.mnuHistoryHeading.Size = New System.Drawing.Size(57, 20)
        Me.mnuHistoryHeading.Text = "History"
        '
        'mnuBookmarking
        '
        Me.mnuBookmarking.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBmrkthispage, Me.mnuSeebm, Me.ToolStripMenuItem2, Me.RecentBookmarksToolStripMenuItem})
        Me.mnuBookmarking.Name = "mnuBookmarking"
        Me.mnuBookmarking.Size = New System.Drawing.Size(90, 20)
        Me.mnuBookmarking.Text = "Bookmarking"
        '
        'mnuBmrkthispage
        '
        Me.mnuBmrkthispage.Name = "mnuBmrkthispage"
        Me.mnuBmrkthispage.Size = New System.Drawing.Size(182, 22)
        Me.mnuBmrkthispage.Text = "Bookmark This Page"
        '
        'mnuSeebm
        '
        Me.mnuSeebm.Image = My.Resources.Resources.bckmrk
        Me.mnuSeebm.Name = "mnuSeebm"
        Me.mnuSeebm.Size = New System.Drawing.Size(182, 22)
        Me.mnuSeebm.Text = "See All Bookmarks"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(179, 6)
        '
        'RecentBookmarksToolStripMenuItem
        '
        Me.RecentBookmarksToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecentBookmarksToolStripMenuItem.Name = "RecentBookmarksToolStripMenuItem"
        Me.RecentBookmarksToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.RecentBookmarksToolStripMenuItem.Text = "Recent Bookmarks"
        '
        'mnuOther
        '
        Me.mnuOther.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuAbout})
        Me.mnuOther.Name = "mnuOther"
        Me.mnuOther.Size = New System.Drawing.Size(49, 20)
        Me.mnuOther.Text = "Other"
        '
        'mnuHelp
        '
        Me.mnuHelp.AutoSize = False
        Me.mnuHelp.Image = My.Resources.Resources.Help_48
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(156, 22)
        Me.mnuHelp.Text = "Zalnovel Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Image = My.Resources.Resources.About_32
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(161, 22)
        Me.mnuAbout.Text = "About Zalnovel"
        '
        'mnuNotes
        '
        Me.mnuNotes.BackColor = System.Drawing.SystemColors.Control
        Me.mnuNotes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddnotes, Me.mnuSeenotes, Me.ToolStripMenuItem3, Me.NotesForThisTopicToolStripMenuItem})
        Me.mnuNotes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuNotes.Name = "mnuNotes"
        Me.mnuNotes.Size = New System.Drawing.Size(50, 20)
        Me.mnuNotes.Text = "Notes"
        '
        'mnuAddnotes
        '
        Me.mnuAddnotes.Name = "mnuAddnotes"
        Me.mnuAddnotes.Size = New System.Drawing.Size(199, 22)
        Me.mnuAddnotes.Text = "Add a Note to this page"
        '
        'mnuSeenotes
        '
        Me.mnuSeenotes.Image = My.Resources.Resources.Emblem_Note_48
        Me.mnuSeenotes.Name = "mnuSeenotes"
        Me.mnuSeenotes.Size = New System.Drawing.Size(199, 22)
        Me.mnuSeenotes.Text = "See All Notes"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(196, 6)
        '
        'NotesForThisTopicToolStripMenuItem
        '
        Me.NotesForThisTopicToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesForThisTopicToolStripMenuItem.Name = "NotesForThisTopicToolStripMenuItem"
        Me.NotesForThisTopicToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.NotesForThisTopicToolStripMenuItem.Text = "Notes for this Topic"
        '
        'pcbSearch
        '
        Me.pcbSearch.BackColor = System.Drawing.Color.White
        Me.pcbSearch.BackgroundImage = My.Resources.Resources.mg
        Me.pcbSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pcbSearch.Location = New System.Drawing.Point(0, 25)
        Me.pcbSearch.Name = "pcbSearch"
        Me.pcbSearch.Size = New System.Drawing.Size(28, 20)
        Me.pcbSearch.TabIndex = 5
        Me.pcbSearch.TabStop = False
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(32, 25)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(123, 20)
        Me.txtSearch.TabIndex = 6
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(159, 25)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(75, 21)
        Me.cmdSearch.TabIndex = 7
        Me.cmdSearch.Text = "Search"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'cmdStopsearch
        '
        Me.cmdStopsearch.Location = New System.Drawing.Point(238, 25)
        Me.cmdStopsearch.Name = "cmdStopsearch"
        Me.cmdStopsearch.Size = New System.Drawing.Size(38, 21)
        Me.cmdStopsearch.TabIndex = 8
        Me.cmdStopsearch.Text = "Stop"
        Me.cmdStopsearch.UseVisualStyleBackColor = True
        Me.cmdStopsearch.Visible = False
        '
        'cmdEndsearch
        '
        Me.cmdEndsearch.Location = New System.Drawing.Point(238, 25)
        Me.cmdEndsearch.Name = "cmdEndsearch"
        Me.cmdEndsearch.Size = New System.Drawing.Size(102, 21)
        Me.cmdEndsearch.TabIndex = 9
        Me.cmdEndsearch.Text = "Exit Search Mode"
        Me.cmdEndsearch.UseVisualStyleBackColor = True
        Me.cmdEndsearch.Visible = False
        '
        'cmdNextresult
        '
        Me.cmdNextresult.Location = New System.Drawing.Point(420, 25)
        Me.cmdNextresult.Name = "cmdNextresult"
        Me.cmdNextresult.Size = New System.Drawing.Size(49, 21)
        Me.cmdNextresult.TabIndex = 10
        Me.cmdNextresult.Text = "Next"
        Me.cmdNextresult.UseVisualStyleBackColor = True
        Me.cmdNextresult.Visible = False
        '
        'cmdPrevresult
        '
        Me.cmdPrevresult.Location = New System.Drawing.Point(346, 25)
        Me.cmdPrevresult.Name = "cmdPrevresult"
        Me.cmdPrevresult.Size = New System.Drawing.Size(68, 21)
        Me.cmdPrevresult.TabIndex = 11
        Me.cmdPrevresult.Text = "Previous"
        Me.cmdPrevresult.UseVisualStyleBackColor = True
        Me.cmdPrevresult.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(3, 48)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo.Size = New System.Drawing.Size(0, 16)
        Me.lblInfo.TabIndex = 12
        '
        'pnlSidetb
        '
        Me.pnlSidetb.BackColor = System.Drawing.Color.Transparent
        Me.pnlSidetb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSidetb.Controls.Add(Me.cmdTbnotes)
        Me.pnlSidetb.Controls.Add(Me.cmdTbtest)
        Me.pnlSidetb.Controls.Add(Me.cmdTbabout)
        Me.pnlSidetb.Controls.Add(Me.cmdTbhelp)
        Me.pnlSidetb.Controls.Add(Me.lblQuickaccess)
        Me.pnlSidetb.Controls.Add(Me.cmdTbexit)
        Me.pnlSidetb.Controls.Add(Me.cmdTbsearch)
        Me.pnlSidetb.Controls.Add(Me.cmdTbspeak)
        Me.pnlSidetb.Controls.Add(Me.cmdTbbm)
        Me.pnlSidetb.Controls.Add(Me.cmdTbwebsearch)
        Me.pnlSidetb.Location = New System.Drawing.Point(642, 27)
        Me.pnlSidetb.Name = "pnlSidetb"
        Me.pnlSidetb.Size = New System.Drawing.Size(59, 376)
        Me.pnlSidetb.TabIndex = 13
        '
        'cmdTbnotes
        '
        Me.cmdTbnotes.BackColor = System.Drawing.Color.White
        Me.cmdTbnotes.BackgroundImage = My.Resources.Resources.Emblem_Note_48
        Me.cmdTbnotes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTbnotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTbnotes.Location = New System.Drawing.Point(0, 299)
        Me.cmdTbnotes.Name = "cmdTbnotes"
        Me.cmdTbnotes.Size = New System.Drawing.Size(58, 52)
        Me.cmdTbnotes.TabIndex = 20
        Me.cmdTbnotes.TabStop = False
        Me.tt.SetToolTip(Me.cmdTbnotes, "See All The Notes")
        Me.cmdTbnotes.UseVisualStyleBackColor = False
        '
        'cmdTbtest
        '
        Me.cmdTbtest.BackColor = System.Drawing.Color.White
        Me.cmdTbtest.BackgroundImage = My.Resources.Resources.test2
        Me.cmdTbtest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTbtest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTbtest.Location = New System.Drawing.Point(-4, 323)
        Me.cmdTbtest.Name = "cmdTbtest"
        Me.cmdTbtest.Size = New System.Drawing.Size(58, 52)
        Me.cmdTbtest.TabIndex = 19
        Me.cmdTbtest.TabStop = False
        Me.tt.SetToolTip(Me.cmdTbtest, "Take a Test")
        Me.cmdTbtest.UseVisualStyleBackColor = False
        '
        'cmdTbabout
        '
        Me.cmdTbabout.BackColor = System.Drawing.Color.White
        Me.cmdTbabout.BackgroundImage = My.Resources.Resources.About_32
        Me.cmdTbabout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTbabout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTbabout.Location = New System.Drawing.Point(0, 114)
        Me.cmdTbabout.Name = "cmdTbabout"
        Me.cmdTbabout.Size = New System.Drawing.Size(53, 52)
        Me.cmdTbabout.TabIndex = 18
        Me.cmdTbabout.TabStop = False
        Me.tt.SetToolTip(Me.cmdTbabout, "About Zalnovel")
        Me.cmdTbabout.UseVisualStyleBackColor = False
        '
        'cmdTbhelp
        '
        Me.cmdTbhelp.BackColor = System.Drawing.Color.White
        Me.cmdTbhelp.BackgroundImage = My.Resources.Resources.Help_48
        Me.cmdTbhelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTbhelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTbhelp.Location = New System.Drawing.Point(1, 187)
        Me.cmdTbhelp.Name = "cmdTbhelp"
        Me.cmdTbhelp.Size = New System.Drawing.Size(53, 52)
        Me.cmdTbhelp.TabIndex = 17
        Me.cmdTbhelp.TabStop = False
        Me.tt.SetToolTip(Me.cmdTbhelp, "Help for zalnoVel")
        Me.cmdTbhelp.UseVisualStyleBackColor = False
        '
        'lblQuickaccess
        '
        Me.lblQuickaccess.AutoSize = True
        Me.lblQuickaccess.BackColor = System.Drawing.Color.White
        Me.lblQuickaccess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuickaccess.Location = New System.Drawing.Point(6, 126)
        Me.lblQuickaccess.Name = "lblQuickaccess"
        Me.lblQuickaccess.Size = New System.Drawing.Size(48, 26)
        Me.lblQuickaccess.TabIndex = 16
        Me.lblQuickaccess.Text = "Quick" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Access"
        Me.lblQuickaccess.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdTbexit
        '
        Me.cmdTbexit.BackColor = System.Drawing.Color.White
        Me.cmdTbexit.BackgroundImage = My.Resources.Resources.exit_48
        Me.cmdTbexit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTbexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTbexit.Location = New System.Drawing.Point(0, 250)
        Me.cmdTbexit.Name = "cmdTbexit"
        Me.cmdTbexit.Size = New System.Drawing.Size(58, 52)
        Me.cmdTbexit.TabIndex = 4
        Me.cmdTbexit.TabStop = False
        Me.tt.SetToolTip(Me.cmdTbexit, "Exit this book")
        Me.cmdTbexit.UseVisualStyleBackColor = False
        '
        'cmdTbsearch
        '
        Me.cmdTbsearch.BackColor = System.Drawing.Color.White
        Me.cmdTbsearch.BackgroundImage = My.Resources.Resources.Search_48
        Me.cmdTbsearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTbsearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTbsearch.Location = New System.Drawing.Point(0, 217)
        Me.cmdTbsearch.Name = "cmdTbsearch"
        Me.cmdTbsearch.Size = New System.Drawing.Size(58, 52)
        Me.cmdTbsearch.TabIndex = 3
        Me.cmdTbsearch.TabStop = False
        Me.tt.SetToolTip(Me.cmdTbsearch, "Search Book")
        Me.cmdTbsearch.UseVisualStyleBackColor = False
        '
        'cmdTbspeak
        '
        Me.cmdTbspeak.BackColor = System.Drawing.Color.White
        Me.cmdTbspeak.BackgroundImage = My.Resources.Resources.speaker_48
        Me.cmdTbspeak.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTbspeak.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTbspeak.Location = New System.Drawing.Point(2, 129)
        Me.cmdTbspeak.Name = "cmdTbspeak"
        Me.cmdTbspeak.Size = New System.Drawing.Size(53, 52)
        Me.cmdTbspeak.TabIndex = 2
        Me.cmdTbspeak.TabStop = False
        Me.tt.SetToolTip(Me.cmdTbspeak, "Read Page Aloud")
        Me.cmdTbspeak.UseVisualStyleBackColor = False
        '
        'cmdTbbm
        '
        Me.cmdTbbm.BackColor = System.Drawing.Color.White
        Me.cmdTbbm.BackgroundImage = My.Resources.Resources.bckmrk
        Me.cmdTbbm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTbbm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTbbm.Location = New System.Drawing.Point(2, 71)
        Me.cmdTbbm.Name = "cmdTbbm"
        Me.cmdTbbm.Size = New System.Drawing.Size(53, 52)
        Me.cmdTbbm.TabIndex = 1
        Me.cmdTbbm.TabStop = False
        Me.tt.SetToolTip(Me.cmdTbbm, "See All Bookmarks")
        Me.cmdTbbm.UseVisualStyleBackColor = False
        '
        'cmdTbwebsearch
        '
        Me.cmdTbwebsearch.BackColor = System.Drawing.Color.White
        Me.cmdTbwebsearch.BackgroundImage = My.Resources.Resources.Internet_48
        Me.cmdTbwebsearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTbwebsearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTbwebsearch.Location = New System.Drawing.Point(1, -1)
        Me.cmdTbwebsearch.Name = "cmdTbwebsearch"
        Me.cmdTbwebsearch.Size = New System.Drawing.Size(53, 52)
        Me.cmdTbwebsearch.TabIndex = 0
        Me.cmdTbwebsearch.TabStop = False
        Me.tt.SetToolTip(Me.cmdTbwebsearch, "Web Search")
        Me.cmdTbwebsearch.UseVisualStyleBackColor = False
        '
        'cmdWebSearch
        '
        Me.cmdWebSearch.Location = New System.Drawing.Point(475, 26)
        Me.cmdWebSearch.Name = "cmdWebSearch"
        Me.cmdWebSearch.Size = New System.Drawing.Size(75, 21)
        Me.cmdWebSearch.TabIndex = 14
        Me.cmdWebSearch.Text = "Web Search"
        Me.cmdWebSearch.UseVisualStyleBackColor = True
        Me.cmdWebSearch.Visible = False
        '
        'pcbLogo
        '
        Me.pcbLogo.BackgroundImage = My.Resources.Resources.zalnovelfinal
        Me.pcbLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pcbLogo.Location = New System.Drawing.Point(240, 89)
        Me.pcbLogo.Name = "pcbLogo"
        Me.pcbLogo.Size = New System.Drawing.Size(100, 50)
        Me.pcbLogo.TabIndex = 15
        Me.pcbLogo.TabStop = False
        '
        'tt
        '
        Me.tt.AutoPopDelay = 5000
        Me.tt.InitialDelay = 0
        Me.tt.ReshowDelay = 0
        '
        'lblSlideview
        '
        Me.lblSlideview.AutoSize = True
        Me.lblSlideview.BackColor = System.Drawing.Color.White
        Me.lblSlideview.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlideview.Location = New System.Drawing.Point(28, 118)
        Me.lblSlideview.Name = "lblSlideview"
        Me.lblSlideview.Size = New System.Drawing.Size(92, 20)
        Me.lblSlideview.TabIndex = 16
        Me.lblSlideview.Text = "Slide View"
        '
        'lblDetailedview
        '
        Me.lblDetailedview.AutoSize = True
        Me.lblDetailedview.BackColor = System.Drawing.Color.White
        Me.lblDetailedview.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailedview.Location = New System.Drawing.Point(41, 179)
        Me.lblDetailedview.Name = "lblDetailedview"
        Me.lblDetailedview.Size = New System.Drawing.Size(119, 20)
        Me.lblDetailedview.TabIndex = 17
        Me.lblDetailedview.Text = "Detailed View"
        '
        'pnlSpeak
        '
        Me.pnlSpeak.BackColor = System.Drawing.Color.White
        Me.pnlSpeak.Location = New System.Drawing.Point(392, 89)
        Me.pnlSpeak.Name = "pnlSpeak"
        Me.pnlSpeak.Size = New System.Drawing.Size(68, 45)
        Me.pnlSpeak.TabIndex = 18
        '
        'cmdWebresult
        '
        Me.cmdWebresult.Location = New System.Drawing.Point(156, 47)
        Me.cmdWebresult.Name = "cmdWebresult"
        Me.cmdWebresult.Size = New System.Drawing.Size(96, 21)
        Me.cmdWebresult.TabIndex = 19
        Me.cmdWebresult.Text = "Search on Web?"
        Me.cmdWebresult.UseVisualStyleBackColor = True
        '
        'frmReader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.backgrnd
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(856, 415)
        Me.Controls.Add(Me.cmdWebresult)
        Me.Controls.Add(Me.pnlSpeak)
        Me.Controls.Add(Me.lblDetailedview)
        Me.Controls.Add(Me.lblSlideview)
        Me.Controls.Add(Me.pcbLogo)
        Me.Controls.Add(Me.cmdWebSearch)
        Me.Controls.Add(Me.pnlSidetb)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.cmdPrevresult)
        Me.Controls.Add(Me.cmdNextresult)
        Me.Controls.Add(Me.cmdEndsearch)
        Me.Controls.Add(Me.cmdStopsearch)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.pcbSearch)
        Me.Controls.Add(Me.pnlDesc)
        Me.Controls.Add(Me.pnlPres)
        Me.Controls.Add(Me.pbPresborder)
        Me.Controls.Add(Me.mnuReader)
        Me.Controls.Add(Me.pbDescborder)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mnuReader
        Me.Name = "frmReader"
        Me.Opacity = 0R
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pbPresborder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPres.ResumeLayout(False)
        Me.cmsPres.ResumeLayout(False)
        Me.pnlDesc.ResumeLayout(False)
        Me.cmsDesc.ResumeLayout(False)
        CType(Me.pbDescborder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuReader.ResumeLayout(False)
        Me.mnuReader.PerformLayout()
        CType(Me.pcbSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSidetb.ResumeLayout(False)
        Me.pnlSidetb.PerformLayout()
        CType(Me.pcbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbPresborder As System.Windows.Forms.PictureBox
    Friend WithEvents pnlPres As System.Windows.Forms.Panel
    Friend WithEvents wbPres As Global.prjBrilanor.PaneBrowser
    Friend WithEvents pnlDesc As System.Windows.Forms.Panel
    Friend WithEvents wbDesc As Global.prjBrilanor.PaneBrowser
    Friend WithEvents pbDescborder As System.Windows.Forms.PictureBox
    Friend WithEvents mnuReader As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuIndex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNextpage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrevpage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSpeak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHistoryHeading As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBookmarking As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBmrkthispage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeebm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOther As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecentBookmarksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pcbSearch As System.Windows.Forms.PictureBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmdStopsearch As System.Windows.Forms.Button
    Friend WithEvents cmdEndsearch As System.Windows.Forms.Button
    Friend WithEvents cmdNextresult As System.Windows.Forms.Button
    Friend WithEvents cmdPrevresult As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents mnuSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWebsearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlSidetb As System.Windows.Forms.Panel
    Friend WithEvents cmdTbwebsearch As System.Windows.Forms.Button
    Friend WithEvents cmdTbbm As System.Windows.Forms.Button
    Friend WithEvents cmdTbspeak As System.Windows.Forms.Button
    Friend WithEvents cmdTbsearch As System.Windows.Forms.Button
    Friend WithEvents cmdWebSearch As System.Windows.Forms.Button
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pcbLogo As System.Windows.Forms.PictureBox
    Friend WithEvents cmdTbexit As System.Windows.Forms.Button
    Friend WithEvents lblQuickaccess As System.Windows.Forms.Label
    Friend WithEvents cmdTbabout As System.Windows.Forms.Button
    Friend WithEvents cmdTbhelp As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents lblSlideview As System.Windows.Forms.Label
    Friend WithEvents lblDetailedview As System.Windows.Forms.Label
    Friend WithEvents pnlSpeak As System.Windows.Forms.Panel
    Friend WithEvents cmsDesc As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDesccopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDescspeak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsPres As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuPrescopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPresspeak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddnotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeenotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NotesForThisTopicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdTbnotes As System.Windows.Forms.Button
    Friend WithEvents cmdTbtest As System.Windows.Forms.Button
    Friend WithEvents cmdWebresult As System.Windows.Forms.Button
    Friend WithEvents mnuToggleupdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCheckupdate As System.Windows.Forms.ToolStripMenuItem
End Class
