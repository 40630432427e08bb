''' <summary>
''' Runs each renaming mode, RB0 through RB12, on a fresh folder and checks the resulting names,
''' along with the error boxes for names that do not fit the chosen positions. Prepare creates the
''' files, chooses the folder and selects the given names. After a rename, a test selects the new
''' names again before its next click, because the later steps work only on what is selected.
''' </summary>
Public Class RenameTests

    ''' <summary>Creates the folder, chooses it in the tree and selects the named files.</summary>
    Private Shared Function Prepare(h As Harness, name As String, files() As String, ParamArray selected() As String) As String
        Dim dir = h.NewFolder(name, files)
        h.Choose(name)
        h.SelectFiles(selected)
        Return dir
    End Function

    <Fact>
    Public Sub RB0_GivesTheFileANewName()
        Using h As New Harness()
            ' RB0 is set before Prepare; the result shows that TBDateiname replaces the whole
            ' name, extension included.
            h.Form.RB0.Checked = True
            Dim dir = Prepare(h, "d", {"a.txt", "b.txt"}, "a.txt")
            h.Form.TBDateiname.Text = "neu.txt"
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"b.txt", "neu.txt"}, Harness.Names(dir))
        End Using
    End Sub

    <Fact>
    Public Sub RB1_ReplacesColonListsPairwise()
        Using h As New Harness()
            Dim dir = Prepare(h, "d", {"a-720p.mkv", "b-1080p.mkv"}, "a-720p.mkv", "b-1080p.mkv")
            ' The two colon lists pair up by position: -720p becomes .HD and -1080p becomes
            ' .FullHD.
            h.Form.TBInput.Text = "-720p:-1080p"
            h.Form.TBoutput.Text = ".HD:.FullHD"
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"a.HD.mkv", "b.FullHD.mkv"}, Harness.Names(dir))
            ' An empty piece, as after a trailing colon, replaces nothing.
            h.SelectFiles("a.HD.mkv", "b.FullHD.mkv")
            h.Form.TBInput.Text = ".HD:"
            h.Form.TBoutput.Text = ".SD"
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"a.SD.mkv", "b.FullHD.mkv"}, Harness.Names(dir))
        End Using
    End Sub

    <Fact>
    Public Sub RB2_InsertsAtPosition()
        Using h As New Harness()
            Dim dir = Prepare(h, "d", {"ab.txt", "cd.txt"}, "ab.txt", "cd.txt")
            h.Form.TBzeichen.Text = "_"
            ' Position 6 equals the length of ab.txt, so _ goes after the extension, and no box
            ' comes up.
            h.Form.NumUDpos.Value = 6
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"ab.txt_", "cd.txt_"}, Harness.Names(dir))
            Assert.Empty(h.Captions)
        End Using
    End Sub

    <Fact>
    Public Sub RB3_DeletesCharactersOrEverythingFromStart()
        Using h As New Harness()
            Dim dir = Prepare(h, "d", {"abcdef.txt", "uvwxyz.txt"}, "abcdef.txt", "uvwxyz.txt")
            ' Start counts from zero: start 1 with length 2 removes b and c from abcdef.txt,
            ' leaving adef.txt.
            h.Form.NumUDstart.Value = 1
            h.Form.NumUDlang.Value = 2
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"adef.txt", "uxyz.txt"}, Harness.Names(dir))
            h.SelectFiles("adef.txt", "uxyz.txt")
            h.Form.NumUDlang.Value = 0
            ' With CBdelall set, everything from start 2 to the extension goes, so adef.txt
            ' becomes ad.txt.
            h.Form.CBdelall.Checked = True
            h.Form.NumUDstart.Value = 2
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"ad.txt", "ux.txt"}, Harness.Names(dir))
            ' A name too short for the start, or for start and length, is reported and kept.
            h.SelectFiles("ad.txt", "ux.txt")
            h.Form.NumUDstart.Value = 7
            h.Form.BTNumbenennen.PerformClick()
            h.Form.CBdelall.Checked = False
            h.Form.NumUDstart.Value = 2
            h.Form.NumUDlang.Value = 5
            h.Form.BTNumbenennen.PerformClick()
            ' There is one caption per click rather than per file, in the order of the two clicks.
            Assert.Equal({"FehlerNr.1015", "FehlerNr.1016"}, h.Captions)
            Assert.Equal({"ad.txt", "ux.txt"}, Harness.Names(dir))
        End Using
    End Sub

    <Fact>
    Public Sub RB4_NumbersWithLeadingZeros()
        Using h As New Harness()
            ' Eleven files, a.txt to k.txt, all selected.
            Dim files = "abcdefghijk".Select(Function(c) c & ".txt").ToArray()
            Dim dir = Prepare(h, "d", files, files)
            h.Form.NumUDnrstart.Value = 1
            h.Form.RB4.Checked = True
            h.Form.BTNumbenennen.PerformClick()
            ' Numbering from 1 over eleven files gives two digits, placed before the name: a.txt
            ' becomes 01a.txt and k.txt becomes 11k.txt.
            Assert.Equal("abcdefghijk".Select(Function(c, i) (i + 1).ToString("00") & c & ".txt").ToArray(), Harness.Names(dir))
            ' A position past the end of a name is reported and nothing is numbered.
            h.SelectFiles("01a.txt", "02b.txt")
            ' Position 8 lies past the seven characters of 01a.txt.
            h.Form.NumUDnrpos.Value = 8
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"FehlerNr.1017"}, h.Captions)
            Assert.Equal("01a.txt", Harness.Names(dir)(0))
        End Using
    End Sub

    <Fact>
    Public Sub RB5_FormatsSeriesNames()
        Using h As New Harness()
            Dim files = {"show name s01e02 title.mkv", "Name.S01E03.mkv", "Dark.S01E04.German.mkv", "Ende.S01E05.Schluss.mkv"}
            Dim dir = Prepare(h, "d", files, files)
            h.Form.CB_ProperCase.Checked = True
            h.Form.RB5.Checked = True
            ' The four names cover a spaced name with a lowercase code and text after it, and
            ' dotted names with nothing, a tag or other text after the code.
            h.Form.BTNumbenennen.PerformClick()
            ' Text after a dotted code goes behind it, with its letters where they stood.
            Assert.Equal({"Dark. - S01E04.german.mkv", "Ende. - S01E05 -.Schluss.mkv", "Name. - S01E03.mkv", "Show Name - S01E02 - Title.mkv"}, Harness.Names(dir))
        End Using
    End Sub

    <Fact>
    Public Sub RB6_RB7_ChangeCaseWithOrWithoutExtension()
        Using h As New Harness()
            Dim dir = Prepare(h, "d", {"Abc.TXT", "Def.Txt"}, "Abc.TXT", "Def.Txt")
            h.Form.RB6.Checked = True
            h.Form.BTNumbenennen.PerformClick()
            ' RB6 lowers only the name part; the extensions keep their case.
            Assert.Equal({"abc.TXT", "def.Txt"}, Harness.Names(dir))
            h.SelectFiles("abc.TXT", "def.Txt")
            ' With CB_FileExt_UpLow cleared, RB7 raises the extension too, so Def.Txt ends as
            ' DEF.TXT, whereas RB6 left .Txt alone.
            h.Form.CB_FileExt_UpLow.Checked = False
            h.Form.RB7.Checked = True
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"ABC.TXT", "DEF.TXT"}, Harness.Names(dir))
        End Using
    End Sub

    <Fact>
    Public Sub RB8_ReplacesUmlautsBothWays()
        Using h As New Harness()
            Dim dir = Prepare(h, "d", {"Mueller.txt", "Aerger.txt"}, "Mueller.txt", "Aerger.txt")
            h.Form.RB8.Checked = True
            h.Form.BTNumbenennen.PerformClick()
            ' ue and Ae become ü and Ä.
            Assert.Equal({"Müller.txt", "Ärger.txt"}, Harness.Names(dir))
            h.SelectFiles("Müller.txt", "Ärger.txt")
            ' CBinv reverses the direction and turns the umlauts back into two letters.
            h.Form.CBinv.Checked = True
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"Aerger.txt", "Mueller.txt"}, Harness.Names(dir))
        End Using
    End Sub

    <Fact>
    Public Sub RB9_CutsFromTextKeepsExtension()
        Using h As New Harness()
            Dim dir = Prepare(h, "d", {"Film.German.DL.mkv", "Doku.German.srt"}, "Film.German.DL.mkv", "Doku.German.srt")
            h.Form.RB9.Checked = True
            ' With the default text, everything from .German up to the extension goes:
            ' Film.German.DL.mkv becomes Film.mkv.
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"Doku.srt", "Film.mkv"}, Harness.Names(dir))
            h.SelectFiles("Doku.srt")
            ' An empty text to cut from is refused with one box and no rename.
            h.Form.TBzeichenfolge.Text = ""
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"FehlerNr.1023"}, h.Captions)
            Assert.Equal({"Doku.srt", "Film.mkv"}, Harness.Names(dir))
        End Using
    End Sub

    <Fact>
    Public Sub RB10_DotsToSpacesKeepsExtension()
        Using h As New Harness()
            Dim dir = Prepare(h, "d", {"a.b.c.mkv", "d.e.srt"}, "a.b.c.mkv", "d.e.srt")
            h.Form.RB10.Checked = True
            h.Form.BTNumbenennen.PerformClick()
            ' Every dot except the one before the extension becomes a space.
            Assert.Equal({"a b c.mkv", "d e.srt"}, Harness.Names(dir))
        End Using
    End Sub

    <Fact>
    Public Sub RB11_NameFromTextFile()
        Using h As New Harness()
            Dim dir = h.NewFolder("d", "x.mkv", "y.srt")
            ' The new name is read from filename.txt in the chosen folder; that file is not
            ' selected, so it keeps its own name.
            File.WriteAllText(Path.Combine(dir, "filename.txt"), "Neuer Name")
            h.Choose("d")
            h.SelectFiles("x.mkv", "y.srt")
            h.Form.RB11.Checked = True
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"Neuer Name.mkv", "Neuer Name.srt", "filename.txt"}, Harness.Names(dir))
        End Using
    End Sub

    <Fact>
    Public Sub RB12_FolderNameNumberedWhereTaken()
        Using h As New Harness()
            Dim dir = h.NewFolder("Serie", "a.mkv", "b.mkv", "c.srt")
            h.Choose("Serie")
            h.Form.RB12.Checked = True
            ' Each file takes the folder's name. The second .mkv finds Serie.mkv taken and gets 1
            ' appended, and ordinal sorting puts Serie1.mkv last because '.' comes before '1'.
            h.Form.BTNumbenennen.PerformClick()
            Assert.Equal({"Serie.mkv", "Serie.srt", "Serie1.mkv"}, Harness.Names(dir))
        End Using
    End Sub
End Class
