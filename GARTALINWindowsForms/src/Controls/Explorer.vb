' Shows the file system as a TreeView of folders rooted at the desktop, at the drive list, or at a
' chosen folder. MakeExplorer rebuilds the whole tree from disk and runs at construction and
' whenever Root, ORoot or ShowHidden is set; for desktop folders it also fills one level further,
' so nodes that have subfolders show an expand glyph. The AfterSelect and AfterExpand handlers
' then load deeper levels on demand, keeping one level filled below the visible nodes. Each folder
' node keeps its full path, ending in a backslash, in Tag; that value becomes SelectedPath and
' triggers SelectedPathChanged.
Imports System.ComponentModel
Imports System.Windows.Forms
Namespace Controls
Public Class Explorer
    Inherits TreeView
    Private iList As New ImageList

    ''' <summary>
    ''' Owns the image list created in the constructor, so the list is disposed together with this
    ''' container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    '############ properties ###############

    Private _SelectedPath As String
    ''' <summary>
    ''' Selects which tree MakeExplorer builds; Desktop by default.
    ''' </summary>
    Private _Root As RootDir = RootDir.Desktop
    ''' <summary>
    ''' Start folder for RootDir.Other. Because it is a public field it can be assigned directly,
    ''' and unlike the ORoot setter that does not rebuild the tree.
    ''' </summary>
    Public _ORoot As String = "C:\"
    Private _ShowHidden As Boolean = False


    ''' <summary>
    ''' Every setter here rebuilds the tree from scratch through MakeExplorer, so expansion and
    ''' selection are lost; assigning the current value again still rebuilds.
    ''' </summary>
    Public Property Root() As RootDir
        Get
            Return _Root
        End Get
        Set(ByVal value As RootDir)
            _Root = value
            Me.MakeExplorer()
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds even while Root is not Other, although this value only shapes the tree in that
    ''' mode.
    ''' </summary>
    Public Property ORoot() As String
        Get
            Return _ORoot
        End Get
        Set(ByVal value As String)
            _ORoot = value
            Me.MakeExplorer()
        End Set
    End Property


    ''' <summary>
    ''' When True, folders carrying the Hidden attribute are listed with the hidden icon; otherwise
    ''' they are left out everywhere the tree is filled.
    ''' </summary>
    Public Property ShowHidden() As Boolean
        Get
            Return _ShowHidden
        End Get
        Set(ByVal value As Boolean)
            _ShowHidden = value
            Me.MakeExplorer()

        End Set
    End Property

    ''' <summary>
    ''' Tag of the last selected or expanded node: a folder path ending in a backslash such as
    ''' "C:\Users\", or a drive name such as "C:\". Empty for a node without a Tag, like the
    ''' Computer node, and Nothing before any selection.
    ''' </summary>
    Public ReadOnly Property SelectedPath() As String
        Get
            Return _SelectedPath
        End Get
    End Property

    ''' <summary>
    ''' Desktop shows the desktop with a Computer node and the desktop folders, MyComputer shows
    ''' only the drive list, and Other shows the folders of ORoot.
    ''' </summary>
    Public Enum RootDir
        Desktop = 0
        MyComputer = 1
        Other = 2
    End Enum

    '############ Ctors ###############

    Public Sub New()
        Me.components = New System.ComponentModel.Container
        Me.iList = New System.Windows.Forms.ImageList(Me.components)

        Me.ImageList = Me.iList
        Me.iList.ImageSize = New System.Drawing.Size(16, 16)
        Me.iList.ColorDepth = ColorDepth.Depth24Bit
        ' Icons are looked up by position, so the order of these Add calls fixes the indices used
        ' in the tree: 0 desktop, 1 computer, 2 fixed drive, 3 hidden folder (key "Hidden.png"), 4
        ' normal folder (key "Normal.png"), 5 other drives.
        Me.iList.Images.Add(My.Resources.Desktop)

        Me.iList.Images.Add(My.Resources.Computer)
        Me.iList.Images.Add(My.Resources.Drive)

        Me.iList.Images.Add("Hidden.png", My.Resources.Hidden)
        Me.iList.Images.Add("Normal.png", My.Resources.Normal)
        Me.iList.Images.Add(My.Resources.Removable)

        ' Builds the default Desktop tree straight away, so a new control is filled before any
        ' property is set.
        Me.MakeExplorer()

    End Sub

    '############ Private ###############(Non Shared)

    Private Sub MakeExplorer()

        ' Clearing first makes each call a full rebuild rather than an append.
        Me.Nodes.Clear()
        'image list
        Me.ImageList = Me.iList

        ' Layout built here: Nodes(0) is Desktop, its first child is Computer holding the drives,
        ' and the visible desktop folders follow as siblings of Computer. Later code reaches these
        ' nodes by these fixed positions.
        If _Root = Explorer.RootDir.Desktop Then
            Dim tnDeskTop As New TreeNode
            tnDeskTop.Text = "Desktop"
            tnDeskTop.ImageIndex = 0
            tnDeskTop.SelectedImageIndex = 0

            Me.Nodes.Add(tnDeskTop)
            ' Nodes(0) is the node just added because the collection was cleared above. The
            ' trailing backslash matches the form of every folder Tag and the Desktop check in
            ' AfterExpand.
            Me.Nodes(0).Tag = My.Computer.FileSystem.SpecialDirectories.Desktop & "\"


            ' Computer gets no Tag, so selecting it reports an empty SelectedPath and raises no
            ' event.
            tnDeskTop = New TreeNode
            tnDeskTop.Text = "Computer"
            tnDeskTop.ImageIndex = 1
            tnDeskTop.SelectedImageIndex = 1
            Me.Nodes(0).Nodes.Add(tnDeskTop)

            Dim drives() As IO.DriveInfo = IO.DriveInfo.GetDrives   'my drives on my computer
            'add drives to clients computer
            Dim d As System.IO.DriveInfo
            ' From here on, a runtime error such as a drive that is not ready or a folder that
            ' cannot be read skips the failing statement, and the build carries on.
            On Error Resume Next
            For Each d In drives
                ' CD, RAM and unknown drives are left out. Fixed drives get icon 2 and every other
                ' remaining kind, such as removable or network drives, gets icon 5; a USB stick at
                ' "E:\" appears with text and Tag "E:\" and icon 5.
                If d.DriveType <> IO.DriveType.CDRom And d.DriveType <> IO.DriveType.Unknown And d.DriveType <> IO.DriveType.Ram Then
                    If d.DriveType = IO.DriveType.Fixed Then
                        Dim tnDriveF As New TreeNode
                        tnDriveF.Text = d.Name
                        tnDriveF.Tag = d.Name
                        tnDriveF.ImageIndex = 2
                        tnDriveF.SelectedImageIndex = 2
                        Me.Nodes(0).Nodes(0).Nodes.Add(tnDriveF)
                    Else
                        Dim tnDrive As New TreeNode
                        tnDrive.Tag = d.Name
                        tnDrive.Text = d.Name
                        tnDrive.ImageIndex = 5
                        tnDrive.SelectedImageIndex = 5
                        Me.Nodes(0).Nodes(0).Nodes.Add(tnDrive)
                    End If

                End If

            Next

            'Desktop folders

            For Each i As String In My.Computer.FileSystem.GetDirectories(My.Computer.FileSystem.SpecialDirectories.Desktop, _
                                                                          FileIO.SearchOption.SearchTopLevelOnly)

                ' Attributes is a flags enum, so its text reads like "Hidden, Directory", and the
                ' substring test detects the Hidden flag even when other flags are set.
                If Not My.Computer.FileSystem.GetDirectoryInfo(i).Attributes.ToString.Contains("Hidden") Then
                    'the desktop any way contains the whole desktop in it, so if we want to show its folders again using getdirectories, error occures
                    If i.Trim = My.Computer.FileSystem.SpecialDirectories.Desktop Then
                        Randomize()
                        Dim x As String = "VirusRecovered" & CType(Rnd(100), Integer)
                        My.Computer.FileSystem.RenameDirectory(i & "\", "VirusRecovered" & CType(Rnd(100), Integer))
                        i = i.Trim & x
                    End If

                    Dim tnFolder As New TreeNode
                    ' Folder Tags carry a trailing backslash, e.g. "C:\Users\me\Desktop\Work\".
                    tnFolder.Tag = i & "\"
                    tnFolder.Text = My.Computer.FileSystem.GetDirectoryInfo(i).Name
                    tnFolder.ImageIndex = 4
                    tnFolder.SelectedImageIndex = 4
                    Me.Nodes(0).Nodes.Add(tnFolder)
                Else

                    If ShowHidden Then
                        Dim narmehAttrib As String = My.Computer.FileSystem.GetDirectoryInfo(i).Name

                        Dim narmeh As New TreeNode
                        With narmeh
                            .Tag = i & "\"
                            .Text = My.Computer.FileSystem.GetDirectoryInfo(i).Name
                            .ImageIndex = 3
                            .SelectedImageIndex = 3
                        End With

                        Me.Nodes(0).Nodes.Add(narmeh)
                    End If
                End If
            Next
            Dim param As TreeNode
            Dim x2 As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            Dim tmp As TreeNode
            ' Preloads one level below each desktop folder so that it shows an expand glyph before
            ' it is opened; Computer is skipped by its text, as it has no Tag to list.
            For Each param In Me.Nodes(0).Nodes
                If param.Text <> "Computer" Then
                    ' Emptied first, so a folder whose listing fails adds no children.
                    x2 = New System.Collections.ObjectModel.ReadOnlyCollection(Of String)(New String() {})
                    x2 = My.Computer.FileSystem.GetDirectories(CType(param.Tag, String), FileIO.SearchOption.SearchTopLevelOnly)
                    For i = 0 To x2.Count - 1

                        If Not My.Computer.FileSystem.GetDirectoryInfo(x2(i)).Attributes.ToString.Contains("Hidden") Then

                            Dim x As New TreeNode
                            With x
                                .Tag = x2(i) & "\"
                                .Text = My.Computer.FileSystem.GetDirectoryInfo(x2(i)).Name
                                .ImageIndex = 4
                                .SelectedImageIndex = 4
                            End With

                            param.Nodes.Add(x)
                        Else
                            If ShowHidden Then

                                tmp = New TreeNode
                                With tmp
                                    .Tag = x2(i) & "\"
                                    .Text = My.Computer.FileSystem.GetDirectoryInfo(x2(i)).Name
                                    .ImageIndex = 3
                                    .SelectedImageIndex = 3
                                End With

                                param.Nodes.Add(tmp)
                            End If
                        End If
                    Next
                End If

            Next

        ElseIf _Root = Explorer.RootDir.MyComputer Then
            ' Builds only the Computer node and its drives; drive nodes receive their subfolders
            ' later, when AfterSelect or AfterExpand reaches them.
            Dim MyCom As New TreeNode

            MyCom.Text = "Computer"

            MyCom.ImageIndex = 1
            MyCom.SelectedImageIndex = 1
            Me.Nodes.Add(MyCom)

            Dim drives() As IO.DriveInfo = IO.DriveInfo.GetDrives   'my drives on my computer
            'add drives to clients computer
            Dim d As IO.DriveInfo
            On Error Resume Next
            For Each d In drives

                If d.DriveType <> IO.DriveType.CDRom And d.DriveType <> IO.DriveType.Unknown And d.DriveType <> IO.DriveType.Ram Then
                    If d.DriveType = IO.DriveType.Fixed Then
                        Dim tnDriveF As New TreeNode
                        tnDriveF.Text = d.Name
                        tnDriveF.Tag = d.Name
                        tnDriveF.ImageIndex = 2
                        tnDriveF.SelectedImageIndex = 2
                        Me.Nodes(0).Nodes.Add(tnDriveF)
                    Else
                        Dim tnDrive As New TreeNode
                        tnDrive.Tag = d.Name
                        tnDrive.Text = d.Name
                        tnDrive.ImageIndex = 5
                        tnDrive.SelectedImageIndex = 5
                        Me.Nodes(0).Nodes.Add(tnDrive)
                    End If

                End If
            Next

        ElseIf _Root = Explorer.RootDir.Other Then
            ' No error handler has been turned on along this branch, so a missing or unreadable
            ' ORoot makes MakeExplorer throw, out through the setter or constructor that called
            ' it. The root's Tag is ORoot exactly as given, with no backslash added.
            Dim MyCom As New TreeNode
            ' For the default "C:\" the directory name is "C:\" itself.
            MyCom.Text = My.Computer.FileSystem.GetDirectoryInfo(_ORoot).Name

            MyCom.ImageIndex = 4
            MyCom.SelectedImageIndex = 4
            MyCom.Tag = _ORoot
            Me.Nodes.Add(MyCom)

            For Each i As String In My.Computer.FileSystem.GetDirectories(_ORoot, FileIO.SearchOption.SearchTopLevelOnly)

                If Not My.Computer.FileSystem.GetDirectoryInfo(i).Attributes.ToString.Contains("Hidden") Then

                    Dim tnFolder As New TreeNode
                    tnFolder.Tag = i & "\"
                    tnFolder.Text = My.Computer.FileSystem.GetDirectoryInfo(i).Name

                    ' These keys select the same images as indices 4 and 3 used elsewhere, because
                    ' the constructor registered those two images under these keys.
                    tnFolder.ImageKey = "Normal.png"
                    tnFolder.SelectedImageKey = "Normal.png"
                    MyCom.Nodes.Add(tnFolder)
                Else
                    If ShowHidden Then
                        Dim tnFolder As New TreeNode
                        tnFolder.Tag = i & "\"
                        tnFolder.Text = My.Computer.FileSystem.GetDirectoryInfo(i).Name

                        tnFolder.ImageKey = "Hidden.png"
                        tnFolder.SelectedImageKey = "Hidden.png"
                        MyCom.Nodes.Add(tnFolder)

                    End If
                End If
            Next


        End If

    End Sub

    ''' <summary>
    ''' Records the node's Tag as SelectedPath and raises SelectedPathChanged only when a Tag
    ''' exists. It then fills each child that has no children yet with that child's subfolders, so
    ''' the children of the selected node show whether they can be expanded. Children that are
    ''' already filled are left untouched, so selecting the same node again does not duplicate
    ''' nodes.
    ''' </summary>
    Private Sub tvList_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Me.AfterSelect
        If Not e.Node.Tag Is Nothing Then
            _SelectedPath = e.Node.Tag

            RaiseEvent SelectedPathChanged(sender, e)
        Else
            _SelectedPath = String.Empty
        End If

        'since show files breaks if there are sub folders issue
        'one way is load some folders on expand
        'ok now i load every thing on select, not on expand"!!!!
        On Error Resume Next


        'the above comment for an error for the opposite arsenal file and my stupid code!
        Dim narmeh As TreeNode
        For Each narmeh In e.Node.Nodes
            If narmeh.Nodes.Count = 0 Then
                For Each d As String In My.Computer.FileSystem.GetDirectories(CType(narmeh.Tag, String), FileIO.SearchOption.SearchTopLevelOnly)
                    If Not My.Computer.FileSystem.GetDirectoryInfo(d).Attributes.ToString.Contains("Hidden") Then


                        Dim tnFolder As New TreeNode
                        tnFolder.Tag = d & "\"
                        tnFolder.Text = My.Computer.FileSystem.GetDirectoryInfo(d).Name
                        tnFolder.ImageKey = "Normal.png"
                        tnFolder.SelectedImageKey = "Normal.png"
                        narmeh.Nodes.Add(tnFolder)

                    Else
                        If ShowHidden Then

                            Dim tnFolder As New TreeNode
                            tnFolder.Tag = d & "\"
                            tnFolder.Text = My.Computer.FileSystem.GetDirectoryInfo(d).Name
                            tnFolder.ImageKey = "Hidden.png"
                            tnFolder.SelectedImageKey = "Hidden.png"
                            narmeh.Nodes.Add(tnFolder)
                        End If
                    End If
                Next
            End If
        Next


    End Sub

    ''' <summary>
    ''' Unlike AfterSelect, this handler rebuilds the expanded node's children from disk and then
    ''' refills the children of each child, so changes on disk show up each time a node is opened.
    ''' The Computer node is neither cleared nor relisted, so it keeps its drive children.
    ''' </summary>
    Private Sub tvList_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Me.AfterExpand
        If Not e.Node.Tag Is Nothing Then
            _SelectedPath = e.Node.Tag

            RaiseEvent SelectedPathChanged(sender, e)
        Else
            _SelectedPath = String.Empty
        End If

        'since show files breaks if there are sub folders issue
        'one way is load some folders on expand
        On Error Resume Next
        If e.Node.Text <> "Computer" Then


            ' Rebuilding from an empty collection keeps repeated expansion from duplicating
            ' folders.
            e.Node.Nodes.Clear()


            ' Only the Desktop root matches, since it is identified by both text and path. The
            ' Clear above removed its Computer node and drives, so they are added back first to
            ' keep Computer as the first child.
            If e.Node.Text = "Desktop" And e.Node.Tag = My.Computer.FileSystem.SpecialDirectories.Desktop & "\" Then

                Dim tnDeskTop As New TreeNode
                tnDeskTop.Text = "Computer"
                tnDeskTop.SelectedImageIndex = 1
                tnDeskTop.ImageIndex = 1
                Me.Nodes(0).Nodes.Add(tnDeskTop)

                Dim drives() As IO.DriveInfo = IO.DriveInfo.GetDrives   'my drives on my computer
                On Error Resume Next
                For Each d As IO.DriveInfo In drives
                    If d.DriveType <> IO.DriveType.CDRom And d.DriveType <> IO.DriveType.Unknown And d.DriveType <> IO.DriveType.Ram Then
                        If d.DriveType = IO.DriveType.Fixed Then

                            Dim tnDriveF As New TreeNode
                            tnDriveF.Tag = d.Name
                            tnDriveF.Text = d.Name
                            tnDriveF.ImageIndex = 2
                            tnDriveF.SelectedImageIndex = 2
                            e.Node.Nodes(0).Nodes.Add(tnDriveF)
                        Else
                            Dim tnDrive As New TreeNode
                            tnDrive.Tag = d.Name
                            tnDrive.Text = d.Name
                            tnDrive.ImageIndex = 5
                            tnDrive.SelectedImageIndex = 5
                            Me.Nodes(0).Nodes(0).Nodes.Add(tnDrive)
                        End If

                    End If
                Next

            End If


            ' Lists the expanded node's visible folders, plus hidden ones when ShowHidden is True,
            ' using the same icon rules as MakeExplorer.
            For Each d As String In My.Computer.FileSystem.GetDirectories(CType(e.Node.Tag, String), FileIO.SearchOption.SearchTopLevelOnly)
                If Not My.Computer.FileSystem.GetDirectoryInfo(d).Attributes.ToString.Contains("Hidden") Then

                    If d.Trim = e.Node.Text Then
                        'this code is redundant for now,cause tnode.tag.count is considered null elsewhere(sub GetDrives)
                        Randomize()
                        Dim x As String = "VirusRecovered" & CType(Rnd(100), Integer)
                        My.Computer.FileSystem.RenameDirectory(d & "\", x)
                        d = d.Trim & x
                    End If


                    Dim tnFolder As New TreeNode
                    tnFolder.Tag = d & "\"
                    tnFolder.Text = My.Computer.FileSystem.GetDirectoryInfo(d).Name
                    tnFolder.ImageIndex = 4
                    tnFolder.SelectedImageIndex = 4
                    e.Node.Nodes.Add(tnFolder)

                Else

                    If ShowHidden Then
                        Dim tnFolder As New TreeNode
                        tnFolder.Tag = d & "\"
                        tnFolder.Text = My.Computer.FileSystem.GetDirectoryInfo(d).Name
                        tnFolder.ImageIndex = 3
                        tnFolder.SelectedImageIndex = 3
                        e.Node.Nodes.Add(tnFolder)

                    End If
                End If
            Next
        End If

        'the above comment for an error for the opposite arsenal file and my stupid code!
        Dim narmeh As TreeNode
        ' Clears and relists the children of each child to keep one loaded level beneath the
        ' expanded node. Computer is skipped for clearing and still has its drives afterwards, so
        ' it is not relisted.
        For Each narmeh In e.Node.Nodes
            If narmeh.Text <> "Computer" Then
                narmeh.Nodes.Clear()
            End If
            ' Lets the window repaint and handle input between children, since listing a folder
            ' with many subfolders can take a while.
            Application.DoEvents()
            If narmeh.Nodes.Count = 0 Then
                For Each d As String In My.Computer.FileSystem.GetDirectories(CType(narmeh.Tag, String), FileIO.SearchOption.SearchTopLevelOnly)
                    If Not My.Computer.FileSystem.GetDirectoryInfo(d).Attributes.ToString.Contains("Hidden") Then


                        Dim tnFolder As New TreeNode
                        tnFolder.Tag = d & "\"
                        tnFolder.Text = My.Computer.FileSystem.GetDirectoryInfo(d).Name
                        tnFolder.ImageIndex = 4
                        tnFolder.SelectedImageIndex = 4
                        narmeh.Nodes.Add(tnFolder)

                    Else
                        If ShowHidden Then

                            Dim tnFolder As New TreeNode
                            tnFolder.Tag = d & "\"
                            tnFolder.Text = My.Computer.FileSystem.GetDirectoryInfo(d).Name
                            tnFolder.ImageIndex = 3
                            tnFolder.SelectedImageIndex = 3
                            narmeh.Nodes.Add(tnFolder)
                        End If
                    End If
                Next
            End If
        Next

    End Sub


    ''' <summary>
    ''' Runs the expand handler again on the selected node, which reads its folders from disk once
    ''' more and raises SelectedPathChanged when the node has a Tag. The node is not expanded on
    ''' screen by this call.
    ''' </summary>
    Public Sub RefreshList()
        Me.tvList_AfterExpand(SelectedNode, New TreeViewEventArgs(SelectedNode))
    End Sub

#Region " EVENTS "

    ''' <summary>
    ''' Raised from AfterSelect and AfterExpand with the TreeView event arguments; handlers read the
    ''' new value through SelectedPath.
    ''' </summary>
    Public Event SelectedPathChanged(ByVal sender As Object, ByVal e As EventArgs)

#End Region


End Class
End Namespace
