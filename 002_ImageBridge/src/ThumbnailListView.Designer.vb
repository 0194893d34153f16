Partial Class ThumbnailListView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
            ' Remove update thread if possible
            If Not ListViewUpdateThread Is Nothing Then
                If ListViewUpdateThread.ThreadState = Threading.ThreadState.Suspended Then
                    ListViewUpdateThread.Resume()
                End If
                ListViewUpdateThread.Abort()
                ListViewUpdateThread = Nothing
            End If
        End If

        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lvExpl As System.Windows.Forms.ListView
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents chType As System.Windows.Forms.ColumnHeader
    Friend WithEvents chDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents chAttr As System.Windows.Forms.ColumnHeader
    Friend WithEvents fsWatcher As System.IO.FileSystemWatcher
    Friend WithEvents mnuCtx As System.Windows.Forms.ContextMenu
    Friend WithEvents miRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents miOpen As System.Windows.Forms.MenuItem
    Friend WithEvents miDelete As System.Windows.Forms.MenuItem
    Friend WithEvents miSep As System.Windows.Forms.MenuItem
    Friend WithEvents miSelectAll As System.Windows.Forms.MenuItem
    Private WithEvents miInvertSelection As System.Windows.Forms.MenuItem
    Private WithEvents miSep2 As System.Windows.Forms.MenuItem
    Friend WithEvents miCut As System.Windows.Forms.MenuItem
    Friend WithEvents miCopy As System.Windows.Forms.MenuItem
    Friend WithEvents miPaste As System.Windows.Forms.MenuItem
    Friend WithEvents miSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents miDeleteInvisible As System.Windows.Forms.MenuItem
    Friend WithEvents miImgOwner As System.Windows.Forms.MenuItem
    Friend WithEvents miSep3 As System.Windows.Forms.MenuItem
    Friend WithEvents pnlWebNav As System.Windows.Forms.Panel
    Friend WithEvents lblResults As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvExpl = New System.Windows.Forms.ListView()
        Me.chName = New System.Windows.Forms.ColumnHeader()
        Me.chSize = New System.Windows.Forms.ColumnHeader()
        Me.chType = New System.Windows.Forms.ColumnHeader()
        Me.chDate = New System.Windows.Forms.ColumnHeader()
        Me.chAttr = New System.Windows.Forms.ColumnHeader()
        Me.mnuCtx = New System.Windows.Forms.ContextMenu()
        Me.miOpen = New System.Windows.Forms.MenuItem()
        Me.miSep1 = New System.Windows.Forms.MenuItem()
        Me.miCut = New System.Windows.Forms.MenuItem()
        Me.miCopy = New System.Windows.Forms.MenuItem()
        Me.miPaste = New System.Windows.Forms.MenuItem()
        Me.miDelete = New System.Windows.Forms.MenuItem()
        Me.miDeleteInvisible = New System.Windows.Forms.MenuItem()
        Me.miSep = New System.Windows.Forms.MenuItem()
        Me.miImgOwner = New System.Windows.Forms.MenuItem()
        Me.miSep3 = New System.Windows.Forms.MenuItem()
        Me.miRefresh = New System.Windows.Forms.MenuItem()
        Me.miSep2 = New System.Windows.Forms.MenuItem()
        Me.miSelectAll = New System.Windows.Forms.MenuItem()
        Me.miInvertSelection = New System.Windows.Forms.MenuItem()
        Me.fsWatcher = New System.IO.FileSystemWatcher()
        Me.pnlWebNav = New System.Windows.Forms.Panel()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        CType(Me.fsWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWebNav.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvExpl
        '
        Me.lvExpl.AllowDrop = True
        Me.lvExpl.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName, Me.chSize, Me.chType, Me.chDate, Me.chAttr})
        Me.lvExpl.ContextMenu = Me.mnuCtx
        Me.lvExpl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvExpl.FullRowSelect = True
        Me.lvExpl.HideSelection = False
        Me.lvExpl.LabelEdit = True
        Me.lvExpl.Location = New System.Drawing.Point(0, 0)
        Me.lvExpl.Name = "lvExpl"
        Me.lvExpl.Size = New System.Drawing.Size(296, 392)
        Me.lvExpl.TabIndex = 0
        Me.lvExpl.UseCompatibleStateImageBehavior = False
        '
        'chName
        '
        Me.chName.Text = "Name"
        Me.chName.Width = 120
        '
        'chSize
        '
        Me.chSize.Text = "Size"
        Me.chSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSize.Width = 65
        '
        'chType
        '
        Me.chType.Text = "Type"
        Me.chType.Width = 55
        '
        'chDate
        '
        Me.chDate.Text = "Date Modified"
        Me.chDate.Width = 150
        '
        'chAttr
        '
        Me.chAttr.Text = "Attributes"
        '
        'mnuCtx
        '
        Me.mnuCtx.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miOpen, Me.miSep1, Me.miCut, Me.miCopy, Me.miPaste, Me.miDelete, Me.miDeleteInvisible, Me.miSep, Me.miImgOwner, Me.miSep3, Me.miRefresh, Me.miSep2, Me.miSelectAll, Me.miInvertSelection})
        '
        'miOpen
        '
        Me.miOpen.DefaultItem = True
        Me.miOpen.Index = 0
        Me.miOpen.Text = "Open"
        '
        'miSep1
        '
        Me.miSep1.Index = 1
        Me.miSep1.Text = "-"
        '
        'miCut
        '
        Me.miCut.Index = 2
        Me.miCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.miCut.Text = "Cut"
        '
        'miCopy
        '
        Me.miCopy.Index = 3
        Me.miCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.miCopy.Text = "Copy"
        '
        'miPaste
        '
        Me.miPaste.Index = 4
        Me.miPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.miPaste.Text = "Paste"
        '
        'miDelete
        '
        Me.miDelete.Index = 5
        Me.miDelete.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.miDelete.Text = "Delete"
        '
        'miDeleteInvisible
        '
        Me.miDeleteInvisible.Index = 6
        Me.miDeleteInvisible.Shortcut = System.Windows.Forms.Shortcut.ShiftDel
        Me.miDeleteInvisible.Text = "Delete Immediately [Invisible]"
        Me.miDeleteInvisible.Visible = False
        '
        'miSep
        '
        Me.miSep.Index = 7
        Me.miSep.Text = "-"
        '
        'miImgOwner
        '
        Me.miImgOwner.Index = 8
        Me.miImgOwner.Text = "Find Related Product"
        '
        'miSep3
        '
        Me.miSep3.Index = 9
        Me.miSep3.Text = "-"
        '
        'miRefresh
        '
        Me.miRefresh.Index = 10
        Me.miRefresh.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.miRefresh.Text = "Refresh"
        '
        'miSep2
        '
        Me.miSep2.Index = 11
        Me.miSep2.Text = "-"
        '
        'miSelectAll
        '
        Me.miSelectAll.Index = 12
        Me.miSelectAll.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.miSelectAll.Text = "Select &All"
        '
        'miInvertSelection
        '
        Me.miInvertSelection.Index = 13
        Me.miInvertSelection.Text = "&Invert Selection"
        '
        'fsWatcher
        '
        Me.fsWatcher.EnableRaisingEvents = True
        Me.fsWatcher.SynchronizingObject = Me
        '
        'pnlWebNav
        '
        Me.pnlWebNav.Controls.Add(Me.lblResults)
        Me.pnlWebNav.Controls.Add(Me.btnPrevious)
        Me.pnlWebNav.Controls.Add(Me.btnNext)
        Me.pnlWebNav.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlWebNav.Location = New System.Drawing.Point(0, 392)
        Me.pnlWebNav.Name = "pnlWebNav"
        Me.pnlWebNav.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.pnlWebNav.Size = New System.Drawing.Size(296, 32)
        Me.pnlWebNav.TabIndex = 2
        Me.pnlWebNav.Visible = False
        '
        'lblResults
        '
        Me.lblResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResults.AutoEllipsis = True
        Me.lblResults.Location = New System.Drawing.Point(65, 2)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(166, 28)
        Me.lblResults.TabIndex = 0
        Me.lblResults.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrevious
        '
        Me.btnPrevious.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnPrevious.Location = New System.Drawing.Point(0, 5)
        Me.btnPrevious.MaximumSize = New System.Drawing.Size(65, 20)
        Me.btnPrevious.MinimumSize = New System.Drawing.Size(65, 20)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(65, 20)
        Me.btnPrevious.TabIndex = 2
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.UseVisualStyleBackColor = True
        Me.btnPrevious.Visible = False
        '
        'btnNext
        '
        Me.btnNext.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnNext.Location = New System.Drawing.Point(231, 5)
        Me.btnNext.MaximumSize = New System.Drawing.Size(65, 20)
        Me.btnNext.MinimumSize = New System.Drawing.Size(65, 20)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(65, 20)
        Me.btnNext.TabIndex = 1
        Me.btnNext.Text = "Next"
        Me.btnNext.UseVisualStyleBackColor = True
        Me.btnNext.Visible = False
        '
        'ThumbnailListView
        '
        Me.Controls.Add(Me.lvExpl)
        Me.Controls.Add(Me.pnlWebNav)
        Me.Name = "ThumbnailListView"
        Me.Size = New System.Drawing.Size(296, 424)
        CType(Me.fsWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWebNav.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
