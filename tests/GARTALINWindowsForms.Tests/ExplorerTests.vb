Imports System.IO

Public Class ExplorerTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temporary folder, named with a hyphen-free Guid. xUnit
    ''' builds a new instance for every test and calls Dispose afterwards, which deletes the whole
    ''' tree recursively.
    ''' </summary>
    Private ReadOnly root As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "explorer-" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub New()
        ' Creates the three levels a, a\deep and a\deep\deeper, so that loading one level below a
        ' selected node can be observed.
        Directory.CreateDirectory(Path.Combine(root, "a", "deep", "deeper"))
        ' The theory below expects this folder to be listed only when ShowHidden is on.
        Directory.CreateDirectory(Path.Combine(root, ".hidden"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(root, True)
    End Sub

    Private Shared Function Names(ByVal n As TreeNode) As String()
        ' Select c.Text introduces a range variable named Text, which Order By then sorts on. This
        ' makes the comparison independent of the order in which nodes were added.
        Return (From c As TreeNode In n.Nodes Select c.Text Order By Text).ToArray()
    End Function

    <Theory>
    <InlineData(False, New String() {"a"})>
    <InlineData(True, New String() {".hidden", "a"})>
    Public Sub OtherRootListsItsFoldersAndHiddenOnesOnlyWithShowHidden(ByVal showHidden As Boolean, ByVal listed As String())
        Dim ex As New Explorer With {._ORoot = root, .ShowHidden = showHidden, .Root = Explorer.RootDir.Other}
        Assert.Equal(listed, Names(ex.Nodes(0)))
    End Sub

    <Fact> Public Sub SelectingANodeSetsSelectedPathAndLoadsTheNextLevel()
        Dim ex As New Explorer With {._ORoot = root, .Root = Explorer.RootDir.Other}
        Using Host(ex)
            ex.Nodes(0).Expand()
            Dim a As TreeNode = ex.Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "a")
            Dim changed As String = Nothing
            AddHandler ex.SelectedPathChanged, Sub(s, e) changed = ex.SelectedPath
            ex.SelectedNode = a
            ' SelectedPath ends with a backslash after the folder path.
            Assert.Equal(Path.Combine(root, "a") & "\", ex.SelectedPath)
            Assert.Equal(ex.SelectedPath, changed)
            ' Selecting a loads the children of its child "deep", which shows that selection fills
            ' the level below the next one.
            Assert.Equal({"deeper"}, Names(a.Nodes(0)))
        End Using
    End Sub

    <Fact> Public Sub RefreshListPicksUpANewFolder()
        Dim ex As New Explorer With {._ORoot = root, .Root = Explorer.RootDir.Other}
        Using Host(ex)
            ex.SelectedNode = ex.Nodes(0)
            Directory.CreateDirectory(Path.Combine(root, "b"))
            ' RefreshList must reread the disk, so the folder "b", created after the tree was
            ' built, appears.
            ex.RefreshList()
            Assert.Equal({"a", "b"}, Names(ex.Nodes(0)))
        End Using
    End Sub
End Class
