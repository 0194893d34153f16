' A ComboBox that replaces its native drop-down list with a borderless TreeView hosted in a
' ToolStripDropDown. Groups are gray top-level nodes whose Tag is an integer id, and items are
' child nodes whose Tag is the Guid of a ViewItem. Each ViewItem is kept in both the combo's Items
' and the per-group list in _items. WndProc catches the reflected CBN_DROPDOWN notification and
' shows the tree in place of the native list. Choosing a child node sets SelectedItem and closes
' the popup. A group must be added with AddGroup before AddItem can put items into it, and Reset
' clears both sides together.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class TreeViewComboBox
    Inherits ComboBox

    ''' <summary>
    ''' Wraps the TreeView so it can sit in the ToolStripDropDown. The TreeView property reads the
    ''' control back from this host.
    ''' </summary>
    Private treeViewHost As ToolStripControlHost
    Private _dropDown As ToolStripDropDown

    Public Sub New()
        Dim tv As New TreeView()
        tv.BorderStyle = BorderStyle.None
        tv.ShowLines = False
        tv.ShowPlusMinus = False
        tv.Font = Me.Font
        treeViewHost = New ToolStripControlHost(tv)

        _dropDown = New ToolStripDropDown()
        _dropDown.Items.Add(treeViewHost)
        ' Keeps the popup and hosted tree on the combo's font when it changes after construction.
        AddHandler FontChanged, AddressOf OnMyFontChanged

        AddHandler tv.BeforeCollapse, AddressOf treeView_BeforeCollapse
        AddHandler tv.BeforeSelect, AddressOf treeView_BeforeSelect
        AddHandler tv.AfterSelect, AddressOf treeView_AfterSelect
        AddHandler tv.Click, AddressOf treeView_Click
    End Sub


    Private Sub OnMyFontChanged(ByVal sender As Object, ByVal e As EventArgs)
        _dropDown.Font = Me.Font
        treeViewHost.Font = Me.Font
    End Sub

    Private Sub treeView_BeforeCollapse(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs)
        ' Groups must stay expanded, because there are no plus/minus glyphs to reopen them.
        e.Cancel = True
    End Sub

    Private Sub treeView_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Clicking a node that is already selected raises no AfterSelect, so the click position is
        ' mapped to a node and the selection logic is run again. This closes the popup even for an
        ' unchanged choice. Group nodes (Level 0) are ignored.
        Dim node As TreeNode = TreeView.GetNodeAt(TreeView.PointToClient(Cursor.Position))
        If node IsNot Nothing AndAlso node.Level > 0 Then
            treeView_AfterSelect(sender, New TreeViewEventArgs(node))
        End If
    End Sub

    Private Sub treeView_BeforeSelect(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs)
        ' Group headers cannot become the selection, so AfterSelect only ever sees child nodes.
        If e.Node IsNot Nothing AndAlso e.Node.Level = 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub treeView_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs)
        If e.Node Is Nothing Then
            SelectedItem = Nothing
        Else
            ' Parent exists because level-0 nodes are blocked in BeforeSelect. For example, a node
            ' under the group tagged 3 scans _items(3) for the ViewItem whose Guid matches the
            ' node's Tag.
            Dim groupNode As TreeNode = e.Node.Parent
            Dim groupId As Integer = CInt(groupNode.Tag)
            Dim Id As Guid = CType(e.Node.Tag, Guid)

            For Each item As ViewItem In _items(groupId)
                If item.ID = Id Then
                    SelectedItem = item
                End If
            Next
        End If
        _dropDown.Hide()
    End Sub

    Public ReadOnly Property TreeView() As TreeView
        Get
            Return TryCast(treeViewHost.Control, TreeView)
        End Get
    End Property

    Private Sub ShowDropDown()
        If _dropDown IsNot Nothing Then
            ' Sizes the popup from the combo's DropDownWidth and DropDownHeight settings.
            treeViewHost.Size = New System.Drawing.Size(DropDownWidth, DropDownHeight)
            TreeView.ExpandAll()

            ' Highlights the node of the current selection by matching Guids across every group,
            ' or clears the highlight when nothing is selected.
            Dim selectedViewItem As ViewItem = TryCast(SelectedItem, ViewItem)
            If selectedViewItem Is Nothing Then
                TreeView.SelectedNode = Nothing
            Else
                For Each groupNode As TreeNode In TreeView.Nodes
                    For Each n As TreeNode In groupNode.Nodes
                        Dim Id As Guid = CType(n.Tag, Guid)

                        If Id = selectedViewItem.ID Then
                            TreeView.SelectedNode = n
                        End If
                    Next
                Next
            End If

            ' Opens the popup directly under the combo, at x 0 and y equal to its height.
            _dropDown.Show(Me, 0, Height)
            TreeView.Focus()
        End If
    End Sub

    Public Shared Function HIWORD(ByVal n As Integer) As Integer
        ' For example, n = &H00070000 gives 7. WndProc uses this to read the notification code
        ' from WParam.
        Return (n >> 16) And &HFFFF
    End Function

    Private Const WM_USER As Integer = &H400
    ''' <summary>
    ''' &amp;H400 + &amp;H1C00 = &amp;H2000, so a reflected WM_COMMAND arrives as &amp;H2111.
    ''' </summary>
    Private Const WM_REFLECT As Integer = WM_USER + &H1C00
    Private Const WM_COMMAND As Integer = &H111
    Private Const CBN_DROPDOWN As Integer = 7
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_REFLECT + WM_COMMAND Then
            If HIWORD(CInt(m.WParam)) = CBN_DROPDOWN Then
                ShowDropDown()
                ' Skipping the base handler keeps the native list from opening over the tree.
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If _dropDown IsNot Nothing Then
                _dropDown.Dispose()
                _dropDown = Nothing
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Both dictionaries are keyed by group id and are filled and cleared together.
    ''' </summary>
    Private _groups As New Dictionary(Of Integer, String)()
    Private _items As New Dictionary(Of Integer, List(Of ViewItem))()

    Public Sub AddGroup(groupName As String, id As Integer)
        ' A duplicate id makes Dictionary.Add throw here, before any tree node is created.
        _groups.Add(id, groupName)
        _items.Add(id, New List(Of ViewItem)())
        Dim group_node As New TreeNode(groupName)
        group_node.Tag = id
        group_node.ForeColor = System.Drawing.Color.Gray
        TreeView.Nodes.Add(group_node)
    End Sub

    ''' <summary>
    ''' Returns Nothing for an unknown groupId. Otherwise it creates a ViewItem with a fresh Guid,
    ''' adds it to the combo's Items and the group list, and attaches a node under the matching
    ''' group.
    ''' </summary>
    Public Function AddItem(groupId As Integer, settingName As String, userId As Integer) As ViewItem
        If _groups.ContainsKey(groupId) Then
            Dim item As New ViewItem(userId, settingName)
            _items(groupId).Add(item)
            Items.Add(item)

            Dim it As New TreeNode(settingName)
            it.Tag = item.ID
            For Each n As TreeNode In TreeView.Nodes
                If CInt(n.Tag) = groupId Then
                    n.Nodes.Add(it)
                End If
            Next
            Return item
        End If
        Return Nothing
    End Function

    Public Sub Reset()
        Items.Clear()
        TreeView.Nodes.Clear()
        _groups.Clear()
        _items.Clear()
    End Sub

End Class
''' <summary>
''' A selectable entry. Its Guid links it to its tree node, and ToString supplies SettingName as the
''' text the combo shows.
''' </summary>
Public Class ViewItem
    Public Sub New(ByVal userId As Integer, ByVal name As String)
        Me.ID = Guid.NewGuid
        Me.SettingName = name
        Me.UserID = userId
    End Sub

    Public SettingName As String
    Public UserID As Integer
    Public ID As Guid
    Public Overrides Function ToString() As String
        Return SettingName
    End Function
End Class
