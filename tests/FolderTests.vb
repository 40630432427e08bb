''' <summary>
''' Checks how choosing a folder in the tree fills the file list and the status bar, how the list
''' opens a file or steps up through its [..] entry, how the extension filter limits the list, and
''' how the select-all boxes behave. Items turns the list's entries into strings so they can be
''' compared with plain arrays.
''' </summary>
Public Class FolderTests

    Private Shared Function Items(lb As ListBox) As String()
        Return lb.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub Folders_ListSubfoldersAndFilesOpenAndGoUp()
        Using h As New Harness()
            h.NewFolder("a", "x.mkv", "y.srt")
            h.NewFolder("b")
            h.Choose("a")
            ' Expanding the root node lists both subfolders; sorting keeps the check independent
            ' of the order they arrive in.
            Assert.Equal({"a", "b"}, h.RootNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(n) n).ToArray())
            ' The [..] entry comes first, and the status count of 2 leaves it out.
            Assert.Equal({"[..]", "x.mkv", "y.srt"}, Items(h.Form.LBFiles))
            Assert.Equal(Path.Combine(h.Root, "a"), h.Form.TSSLdir.Text)
            Assert.Equal("Dateien: 2", h.Form.TSSLdateien.Text)
            ' Opening a file asks first; the shell's answer is the system's part.
            h.Form.LBFiles.SelectedItem = "x.mkv"
            Harness.DoubleClick(h.Form.LBFiles)
            h.Form.TSSLdir.PerformClick()
            ' After the double-click on x.mkv and the click on the path label, exactly one box
            ' asking to open it has come up.
            Assert.Equal({"x.mkv öffnen"}, h.Captions)
            h.Form.LBFiles.ClearSelected()
            h.Form.LBFiles.SelectedItem = "[..]"
            Harness.DoubleClick(h.Form.LBFiles)
            Assert.Equal(h.Root, h.Form.TSSLdir.Text)
            ' Going up to the root, which holds no files, brings the count to 0.
            Assert.Equal("Dateien: 0", h.Form.TSSLdateien.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Filter_ListsOnlyTheExtensions()
        Using h As New Harness()
            h.NewFolder("a", "x.mkv", "y.srt", "z.avi")
            h.Choose("a")
            h.Form.TBextension.Text = "mkv;srt"
            Assert.Equal({"[..]", "x.mkv", "y.srt"}, Items(h.Form.LBFiles))
            Harness.DoubleClick(h.Form.TBextension)
            ' Double-clicking the filter box changes the list to mkv and avi.
            Assert.Equal({"[..]", "x.mkv", "z.avi"}, Items(h.Form.LBFiles))
            h.Form.TBextension.Text = ""
            Harness.Raise(h.Form.TBextension, "OnLeave")
            ' Leaving the box empty puts * back, and the list shows [..] plus all three files.
            Assert.Equal("*", h.Form.TBextension.Text)
            Assert.Equal(4, h.Form.LBFiles.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SelectAll_NoneAndAlwaysOnLoad()
        Using h As New Harness()
            h.NewFolder("a", "x.mkv", "y.srt")
            h.NewFolder("b", "z.avi")
            h.Choose("a")
            h.Form.CBall.Checked = True
            Assert.Equal(3, h.Form.LBFiles.SelectedItems.Count)
            h.Form.CBall.Checked = False
            Assert.Equal(0, h.Form.LBFiles.SelectedItems.Count)
            ' With CBsetall on, choosing another folder selects every entry, [..] included.
            h.Form.CBsetall.Checked = True
            h.Choose("b")
            Assert.Equal({"[..]", "z.avi"}, h.Form.LBFiles.SelectedItems.Cast(Of String).ToArray())
        End Using
    End Sub
End Class
