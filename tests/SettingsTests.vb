''' <summary>
''' Checks the settings file in the program folder: saving from the form, loading it in a new form,
''' resetting to the saved values or the defaults, removing it, and reading a file with a value that
''' does not convert. Both settings tests delete the file in Finally, because a new form loads it at
''' start. The last test deletes folders through the tree's context menu.
''' </summary>
Public Class SettingsTests

    Private Shared ReadOnly SettingsFile As String = Path.Combine(Harness.ProgramDir, "RTSettings.xml")

    <Fact>
    Public Sub Settings_SaveLoadResetAndRemove()
        Try
            Using h As New Harness()
                Dim start = h.NewFolder("Start")
                h.Choose("Start")
                h.Form.TBInput.Text = "alt"
                h.Form.TBoutput.Text = "neu"
                h.Form.RB7.Checked = True
                ' Saving brings up one box captioned OK.
                h.Form.BTN_User_Settings.PerformClick()
                Assert.Equal({"OK"}, h.Captions)
                Assert.True(File.Exists(SettingsFile))

                ' A new main form loads the settings at start.
                h.Captions.Clear()
                Using f As New RenameTool()
                    f.Show()
                    f.Timer1.Stop()
                    Assert.Equal("alt", f.TBInput.Text)
                    Assert.Equal("neu", f.TBoutput.Text)
                    Assert.True(f.RB7.Checked)
                    f.TBInput.Text = "anders"
                    h.Answers.Enqueue(DialogResult.Yes)
                    ' Reset asks first: Yes restores the saved value, No applies the defaults,
                    ' which check RB1 again.
                    f.BTNreset.PerformClick()
                    Assert.Equal("alt", f.TBInput.Text)
                    h.Answers.Enqueue(DialogResult.No)
                    f.BTNreset.PerformClick()
                    Assert.Equal("", f.TBInput.Text)
                    Assert.True(f.RB1.Checked)
                    ' The defaults take the saved start folder as the move target.
                    Assert.Equal(start & "\", f.TBmoveToDir.Text)
                    ' The two resets each showed a Vorgabe wählen box. This click shows Vorgabe
                    ' bearbeiten, answered No, and then Vorgabe entfernen?, answered Yes, which
                    ' deletes the file.
                    h.Answers.Enqueue(DialogResult.No)
                    h.Answers.Enqueue(DialogResult.Yes)
                    f.BTN_User_Settings.PerformClick()
                    Assert.False(File.Exists(SettingsFile))
                    Assert.Equal({"Vorgabe wählen", "Vorgabe wählen", "Vorgabe bearbeiten", "Vorgabe entfernen?"}, h.Captions)
                End Using
            End Using
        Finally
            File.Delete(SettingsFile)
        End Try
    End Sub

    <Fact>
    Public Sub Settings_ValueThatDoesNotConvertIsReportedAndTheRestRead()
        ' CB_Alles_Auswählen gets a value that is not a Boolean, while TB_Input is valid.
        File.WriteAllText(SettingsFile, "<?xml version=""1.0""?><Rename-Tool-Settings CB_Alles_Auswählen=""vielleicht"" TB_Input=""abc"" />")
        Try
            Using h As New Harness()
                ' The bad value brings one box at start, and TB_Input is still read.
                Assert.Equal({"FehlerNr.1013"}, h.Captions)
                Assert.Equal("abc", h.Form.TBInput.Text)
            End Using
        Finally
            File.Delete(SettingsFile)
        End Try
    End Sub

    <Fact>
    Public Sub DeleteFolder_RemovesItAndShowsTheRemainingSubfolders()
        Using h As New Harness()
            Dim a = h.NewFolder("a", "x.txt")
            h.NewFolder("b")
            h.NewFolder("c")
            h.Choose("a")
            h.Answers.Enqueue(DialogResult.Yes)
            ' The deletion is confirmed with Yes, and the root node is left listing the other two
            ' folders.
            h.Form.DeleteToolStripMenuItem.PerformClick()
            Assert.False(Directory.Exists(a))
            Assert.Equal({"b", "c"}, h.RootNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(n) n).ToArray())
            Assert.Equal({"Verzeichnis löschen"}, h.Captions)
            ' A top node, such as a drive, has no parent to collapse.
            h.Form.TVOrdner.SelectedNode = h.RootNode
            h.Answers.Enqueue(DialogResult.Yes)
            h.Form.DeleteToolStripMenuItem.PerformClick()
            ' Deleting the root node, confirmed Yes, removes the whole temporary folder.
            Assert.False(Directory.Exists(h.Root))
        End Using
    End Sub
End Class
