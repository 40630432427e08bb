''' <summary>
''' Drives the main form through Harness to check behaviour that spans several controls: the preview
''' list, the shift button stepping each mode's option, the auto-step chain, moving into a target
''' folder, and the checks made before renaming. Each test makes its own folder under the harness
''' root and chooses it in the tree. It then sets controls and asserts on the resulting file names,
''' the control texts and the captions of the boxes the harness answered. Captions are recorded in
''' the order the boxes came up, so their sequence is part of each expectation.
''' </summary>
Public Class ChainTests

    <Fact>
    Public Sub Preview_ListsNewNamesTouchesNoFileAndTurnsOffMove()
        Using h As New Harness()
            Dim dir = h.NewFolder("d", "a.b.mkv", "c.d.mkv")
            h.Choose("d")
            h.SelectFiles("a.b.mkv", "c.d.mkv")
            h.Form.RB10.Checked = True
            h.Form.CBmoveTo.Checked = True
            ' Move is already checked when the preview is turned on, so this one step is expected
            ' to fill the preview, raise a single warning and clear the move box.
            h.Form.CBvorschau.Checked = True
            Assert.Equal({"Vorschau:", "a.b.mkv -> a b.mkv", "c.d.mkv -> c d.mkv"}, h.Form.LBvorschau.Items.Cast(Of String).ToArray())
            Assert.Equal({"WarnungNr.101"}, h.Captions)
            Assert.False(h.Form.CBmoveTo.Checked)
            ' The original names come back unchanged, which shows the preview renamed nothing.
            Assert.Equal({"a.b.mkv", "c.d.mkv"}, Harness.Names(dir))
        End Using
    End Sub

    <Fact>
    Public Sub Shift_StepsTheOptionsOfTheMode()
        Using h As New Harness()
            ' BTNupper acts on whichever mode button is checked, so each click is followed by a
            ' check of the field that mode uses.
            h.Form.RB9.Checked = True
            h.Form.BTNupper.PerformClick()
            Assert.Equal(".GERMAN", h.Form.TBzeichenfolge.Text)
            h.Form.RB5.Checked = True
            h.Form.BTNupper.PerformClick()
            Assert.Equal("F", h.Form.TBautoformatE.Text)
            h.Form.RB11.Checked = True
            h.Form.BTNupper.PerformClick()
            Assert.Equal("FILENAME", h.Form.TBfilenameTXT.Text)
            ' Shifting in mode 11 also moves the autoformat box from F back to E, so modes 5 and
            ' 11 share that field.
            Assert.Equal("E", h.Form.TBautoformatE.Text)
            h.Form.RB8.Checked = True
            h.Form.BTNupper.PerformClick()
            Assert.True(h.Form.CBinv.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub AutoStep_ChainsModesAndShiftsDroppingInvalidEntries()
        Using h As New Harness()
            Dim dir = h.NewFolder("d", "Film-720p.Teil.German.mkv", "Doku.Teil.GERMAN.mkv")
            h.Choose("d")
            ' Double-click fills the default chain and the default replace list.
            Harness.DoubleClick(h.Form.TB_Auto_Step)
            ' The default chain is replace, cut from text, five shifts, dots to spaces, then
            ' series format.
            Assert.Equal("1;9;s;s;s;s;s;10;5", h.Form.TB_Auto_Step.Text)
            Assert.Contains(":-720p:", h.Form.TBInput.Text)
            ' The chain holds an unknown mode 99 and an empty entry; renaming is expected to drop
            ' both and write the cleaned chain back into the box.
            h.Form.TB_Auto_Step.Text = "1;99;9;s;;10"
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal("1;9;s;10", h.Form.TB_Auto_Step.Text)
            ' Both names lose everything from the language tag on but keep .mkv, and their
            ' remaining dots become spaces; only the Film name also loses -720p, through the
            ' default replace list.
            Assert.Equal({"Doku Teil.mkv", "Film Teil.mkv"}, Harness.Names(dir))
        End Using
    End Sub

    <Fact>
    Public Sub Move_RenamesIntoTargetAndDeletesSourceFolder()
        Using h As New Harness()
            Dim src = h.NewFolder("Serie", "a.mkv", "b.srt")
            Dim target = h.NewFolder("Ziel")
            h.Choose("Serie")
            h.Form.RB12.Checked = True
            ' In mode 12 each file takes the folder's name, so a.mkv and b.srt become Serie.mkv
            ' and Serie.srt in the target.
            h.Form.TBmoveToDir.Text = target & "\"
            h.Form.CB_del_inpFolder.Checked = True
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"Serie.mkv", "Serie.srt"}, Harness.Names(target))
            ' Every file was moved and CB_del_inpFolder is set, so the emptied source folder is
            ' expected to be gone.
            Assert.False(Directory.Exists(src))
            Assert.Empty(h.Captions)
            ' A name the target already holds is not moved, so the source folder stays.
            Dim src2 = h.NewFolder("Neu", "a.mkv")
            File.WriteAllText(Path.Combine(target, "Neu.mkv"), "")
            h.Choose("Neu")
            h.Form.CBmoveTo.Checked = True
            h.Form.CB_del_inpFolder.Checked = True
            h.Form.BTNumbenennen.PerformClick()
            ' Two error boxes come up in this order and a.mkv stays in Neu.
            Assert.Equal({"FehlerNr.1002", "FehlerNr.1010"}, h.Captions)
            Assert.Equal({"a.mkv"}, Harness.Names(src2))
            ' Leaving the box reduces doubled backslashes, but keeps a network path's leading pair.
            h.Form.TBmoveToDir.Text = "\\server\share\"
            Harness.Raise(h.Form.TBmoveToDir, "OnLeave")
            Assert.Equal("\\server\share\", h.Form.TBmoveToDir.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Checks_ShowTheirBoxAndRenameNothing()
        Using h As New Harness()
            Dim dir = h.NewFolder("d", "ab.txt", "cb.txt", "e.txt", "f.txt")
            h.Choose("d")
            ' Clears the captions, queues the answers for the boxes to come and clicks rename,
            ' then asserts the captions and that all four files kept their names, so each check is
            ' shown to stop the rename.
            Dim check = Sub(expected As String(), answers As DialogResult())
                            h.Captions.Clear()
                            For Each a In answers : h.Answers.Enqueue(a) : Next
                            h.Form.BTNumbenennen.PerformClick()
                            Assert.Equal(expected, h.Captions)
                            Assert.Equal({"ab.txt", "cb.txt", "e.txt", "f.txt"}, Harness.Names(dir))
                        End Sub
            ' Nothing is selected yet.
            check({"FehlerNr.1000"}, {})
            h.SelectFiles("ab.txt", "cb.txt")
            check({"FehlerNr.1006"}, {})
            h.Form.TBzeichen.Text = "_"
            ' Position 10 lies beyond the six characters of ab.txt and cb.txt; answering No ends
            ' the click, and answering Yes leads on to FehlerNr.1007.
            h.Form.NumUDpos.Value = 10
            check({"Warnung Vergleich <>"}, {DialogResult.No})
            check({"Warnung Vergleich <>", "FehlerNr.1007"}, {DialogResult.Yes})
            h.Form.TBInput.Text = "a:c"
            h.Form.TBoutput.Text = "x:x"
            ' The replace pair a:c against x:x brings a box that is cancelled.
            check({"FehlerNr.1008"}, {DialogResult.Cancel})
            h.Form.RB10.Checked = True
            ' This target folder was never created.
            h.Form.TBmoveToDir.Text = Path.Combine(h.Root, "fehlt")
            check({"FehlerNr.1009"}, {})
            h.Form.CBmoveTo.Checked = False
            h.Form.RB12.Checked = True
            ' Mode 12 with move cleared brings a file-count warning, and answering No renames
            ' nothing.
            check({"Warnung Dateianzahl"}, {DialogResult.No})
        End Using
    End Sub
End Class
