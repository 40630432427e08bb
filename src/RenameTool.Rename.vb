' Turns the user's file selection into new names and applies them as renames or moves, and also
' fills the folder tree and the file list and resets or toggles the form's input fields.
' StartRename drives a run: it copies the selected names into VorschauArrVor and VorschauArrTemp,
' clears VorschauArrNach for new names, and calls FileRename for each pair. EditFileName builds
' those new names from whichever mode button RB0 to RB12 is checked. The lists, SchleifenZaehler
' and the HM_ flags are form-level state shared by these methods. ReadFiles reloads the list after
' a real run, with "[..]" always as its first entry.
Imports System.IO

Partial Public Class RenameTool
    Inherits System.Windows.Forms.Form

    Public Sub EditFileName()
        Dim QuellOrdner_temp As String
        Dim HMFileName As String
        Dim VorschauBoxOutput As String
        Dim ZielNameVergleich As String

        ' Every early Exit Sub below leaves VorschauArrNach shorter than VorschauArrVor, and
        ' StartRename then renames nothing because the counts differ.
        If Not QuellOrdner = Nothing Then
            If LBFiles.SelectedIndices.Count = 0 Then  'ist eine Datei angeklickt?
                MsgBox("Bitte Datei(en) auswählen", MsgBoxStyle.Information, "FehlerNr.1004")
                Exit Sub
            End If
            ' HM_No_File is set by ReadFiles when the list holds only "[..]", so selecting just
            ' that entry still fails here.
            If HM_No_File = True Then
                MsgBox("Bitte Datei(en) auswählen", MsgBoxStyle.Information, "FehlerNr.1005")
                Exit Sub
            End If

            QuellOrdner_temp = QuellOrdner
            ' A drive root such as "C:\" is exactly three characters and already ends in a
            ' backslash, while "C:\Daten" becomes "C:\Daten\", so file names can be appended
            ' directly.
            If (QuellOrdner.Length > 3) Then QuellOrdner_temp &= "\"
            ' Holds the previous computed name; duplicates are detected only between consecutive
            ' results, not across the whole batch.
            ZielNameVergleich = Nothing

            ' Mode RB12 asks for confirmation once more than four files are selected, so five
            ' files prompt and four do not.
            If RB12.Checked And LBFiles.SelectedItems.Count > 4 Then
                If MsgBox("Achtung! Sie haben " & LBFiles.SelectedItems.Count & " Dateien ausgewählt!" &
                          vbNewLine &
                          "Soll das Umbennen der Dateien jetzt gestartet werden?", MsgBoxStyle.Question +
                          MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Warnung Dateianzahl") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' In insert mode this warns when the insert position differs from the length of the
            ' text in TBDateiname, but the user may go on.
            If RB2.Checked And NumUDpos.Value <> TBDateiname.Text.Length Then
                If MsgBox("Warnung! Dateinamen länge (" & TBDateiname.Text.Length & ") ist <> " &
                          "Nummernbox (" & NumUDpos.Value & ")!" &
                          vbNewLine &
                          "Vorgang fortsetzen ?", MsgBoxStyle.Exclamation +
                          MsgBoxStyle.YesNo, "Warnung Vergleich <>") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' Deleting the source folder after renaming drops files that were not selected, so
            ' every mode except RB12 warns first.
            If RB12.Checked = False And CB_del_inpFolder.Checked Then
                If MsgBox("Warnung! Quellordner löschen ist aktiviert!!" & vbNewLine & "Dateien die nicht bearbeitet werden gehen verloren!" &
                          vbNewLine &
                          "Vorgang fortsetzen ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Warnung Quellordner löschen aktiv") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            HMFileName = Nothing

            For VBCounter As Integer = 0 To VorschauArrTemp.Count - 1
                ' The error flag is reset for each file so that a failure on an earlier name
                ' cannot stop a later one.
                HM_Ren_Error = False
                HMFileName = VorschauArrTemp(VBCounter).ToString
                If Not (HMFileName = "[..]") Then
                    ' The last split element is the extension, for example "film.part1.mkv" gives
                    ' "mkv"; a name without a dot yields the whole name.
                    Dim ExtenSplit As String() = HMFileName.Split("."c)
                    If RB0.Checked Then
                        ' Mode RB0 gives every file the same name from TBDateiname, which the
                        ' duplicate check below then catches from the second file on.
                        If TBDateiname.Text = Nothing Then
                            MsgBox("Fehlende Eingabe!", MsgBoxStyle.Critical, "FehlerNr.1005")
                            Exit Sub
                        End If
                        VorschauBoxOutput = TBDateiname.Text
                    ElseIf RB1.Checked Then
                        If TBInput.Text = Nothing Then
                            MsgBox("Fehlende Eingabe!", MsgBoxStyle.Critical, "FehlerNr.1006")
                            Exit Sub
                        End If
                        VorschauBoxOutput = Func_RB01(HMFileName, ExtenSplit(ExtenSplit.Length - 1), HM_Ren_Error)
                    ElseIf RB2.Checked Then
                        ' The position may equal the name length, which appends at the end; for
                        ' "abc.txt" with position 3 and "_" the result is "abc_.txt".
                        If NumUDpos.Value > HMFileName.Length Then
                            MsgBox("Dateiname ist zu kurz", MsgBoxStyle.Critical, "FehlerNr.1007")
                            Exit Sub
                        End If
                        VorschauBoxOutput = HMFileName.Insert(NumUDpos.Value, TBzeichen.Text)
                    ElseIf RB3.Checked Then
                        ' These helpers report failure through the ByRef HM_Ren_Error; where the
                        ' flag is tested right after the call, one failed name ends the whole run.
                        VorschauBoxOutput = Func_RB03(HMFileName, ExtenSplit(ExtenSplit.Length - 1), HM_Ren_Error)
                        If HM_Ren_Error = True Then Exit Sub
                    ElseIf RB4.Checked Then
                        VorschauBoxOutput = Func_RB04(HMFileName, ExtenSplit(ExtenSplit.Length - 1), SchleifenZaehler, HM_Ren_Error)
                        If HM_Ren_Error = True Then Exit Sub
                    ElseIf RB5.Checked Then
                        VorschauBoxOutput = Func_RB05(HMFileName, ExtenSplit(ExtenSplit.Length - 1), HM_Ren_Error)
                        If HM_Ren_Error = True Then Exit Sub
                    ElseIf RB6.Checked Then
                        VorschauBoxOutput = Func_RB06(HMFileName, ExtenSplit(ExtenSplit.Length - 1), HM_Ren_Error)
                    ElseIf RB7.Checked Then
                        VorschauBoxOutput = Func_RB07(HMFileName, ExtenSplit(ExtenSplit.Length - 1), HM_Ren_Error)
                        If HM_Ren_Error = True Then Exit Sub
                    ElseIf RB8.Checked Then
                        VorschauBoxOutput = Func_RB08(HMFileName, ExtenSplit(ExtenSplit.Length - 1), HM_Ren_Error)
                        If HM_Ren_Error = True Then Exit Sub
                    ElseIf RB9.Checked Then
                        VorschauBoxOutput = Func_RB09(HMFileName, ExtenSplit(ExtenSplit.Length - 1), HM_Ren_Error)
                        If HM_Ren_Error = True Then Exit Sub
                    ElseIf RB10.Checked Then
                        VorschauBoxOutput = Func_RB10(HMFileName, ExtenSplit(ExtenSplit.Length - 1), HM_Ren_Error)
                        If HM_Ren_Error = True Then Exit Sub
                    ElseIf RB11.Checked Then
                        ' Mode RB11 passes the source folder path instead of the file name, and
                        ' RB12 passes OrdnerName plus the running SchleifenZaehler.
                        VorschauBoxOutput = Func_RB11(QuellOrdner_temp, ExtenSplit(ExtenSplit.Length - 1), HM_Ren_Error)
                        If HM_Ren_Error = True Then Exit Sub
                    ElseIf RB12.Checked Then
                        VorschauBoxOutput = Func_RB12(OrdnerName, ExtenSplit(ExtenSplit.Length - 1), SchleifenZaehler, HM_Ren_Error)
                        If HM_Ren_Error = True Then Exit Sub
                    Else
                        Exit Sub
                    End If
                    ' OK keeps the repeated name and continues, while Cancel stops before it is
                    ' added.
                    If VorschauBoxOutput = ZielNameVergleich Then
                        If MsgBox("Dateiname schon vorhanden!" & vbNewLine & vbNewLine & VorschauBoxOutput,
                            MsgBoxStyle.Critical + MsgBoxStyle.OkCancel,
                            "FehlerNr.1008") = MsgBoxResult.Cancel Then Exit Sub
                    End If
                    ' The stored name is trimmed, but the comparison value on the next pass keeps
                    ' any surrounding spaces.
                    VorschauArrNach.Add(Trim(VorschauBoxOutput))
                    ZielNameVergleich = VorschauBoxOutput
                Else
                    ' In preview mode the parent entry is kept as a row so the result list stays
                    ' aligned with the source list.
                    If CBvorschau.Checked Then VorschauArrNach.Add("[..]")
                End If
            Next
        Else
            MsgBox("Fehler - kein QuellOrdner", MsgBoxStyle.Critical, "FehlerNr.1012")
        End If
    End Sub

    ''' <summary>
    ''' Renames one file inside RenameOrdner, or moves it to TBmoveToDir when CBmoveTo is checked;
    ''' RenameOrdner must already end with a backslash.
    ''' </summary>
    Public Sub FileRename(ByVal NewFileName As String, ByVal Filename As String, ByVal RenameOrdner As String, ByRef SchleifenZaehler As Integer, ByRef LastFileName As String)
        ' Trimming here matches the trimmed names EditFileName stores, so an unchanged name
        ' compares equal and is skipped.
        NewFileName = Trim(NewFileName)

        ' In preview mode nothing touches the disk, but LastFileName is still updated at the end.
        If CBvorschau.Checked = False Then
            Try
                If Not (NewFileName = Filename) Then
                    If CBmoveTo.Checked Then
                        MoveToDir(RenameOrdner, Filename, TBmoveToDir.Text, NewFileName)
                        ' MoveToDir reports its own errors in a message box and does not throw, so
                        ' success is checked by looking for the target file and for the source file
                        ' being gone (a refused move leaves both).
                        If Not File.Exists(TBmoveToDir.Text & NewFileName) Or File.Exists(RenameOrdner & Filename) Then
                            MsgBox("Verschieben der Datei fehlgeschlagen!" & vbNewLine & vbNewLine & "Quellname: " & vbNewLine & Filename & vbNewLine & vbNewLine & "Zielname: " & vbNewLine & NewFileName, MsgBoxStyle.Critical, "FehlerNr.1010")
                            Exit Sub
                        End If
                    Else
                        ' The Visual Basic Rename function throws when the source is missing or
                        ' the target exists, which lands in the Catch below with both names shown.
                        Rename(RenameOrdner & Filename, RenameOrdner & NewFileName)
                    End If

                    ' SchleifenZaehler counts only files actually renamed or moved; StartRename
                    ' deletes the source folder only when it is above zero.
                    SchleifenZaehler += 1
                End If
                ' Unchanged names are also recorded, while a failed move returns before this line
                ' and is not recorded.
                ArrFilename.Add(Filename)
            Catch ex As Exception
                MsgBox(ex.Message & vbNewLine & vbNewLine & "Quellname: " & vbNewLine & Filename & vbNewLine & vbNewLine & "Zielname: " & vbNewLine & NewFileName, MsgBoxStyle.Critical, "FehlerNr.1011")
                Exit Sub
            End Try
        End If
        System.Threading.Thread.Sleep(10)
        ' LastFileName is ByRef and ends as the last name handled, even when that file failed in
        ' the Catch above.
        LastFileName = NewFileName
    End Sub

    ''' <summary>
    ''' Knoten.Tag must hold the folder's full path; each child node gets its own full path in Tag
    ''' so it can be expanded the same way later.
    ''' </summary>
    Private Sub Read_Directory(ByVal Knoten As TreeNode)
        ' Methode zum hinzufügen von Knoten
        ' Ordner oberer Knoten
        Dim Unterordner As DirectoryInfo
        Dim UnterUnterordner As DirectoryInfo
        Dim neuerKnoten As TreeNode
        Dim KnotenOrdner As DirectoryInfo = New DirectoryInfo(CType(Knoten.Tag, String))
        ' BeginUpdate and EndUpdate bracket the node changes so the tree redraws once instead of
        ' once per added folder.
        TVOrdner.BeginUpdate()
        Me.Cursor = Cursors.WaitCursor

        ' Old children are cleared first so re-expanding a node does not list its subfolders
        ' twice.
        Knoten.Nodes.Clear()
        ' An access error while listing ends the loop, keeps the nodes added so far, and still
        ' restores the tree and the cursor.
        Try
            For Each Unterordner In KnotenOrdner.GetDirectories
                neuerKnoten = Knoten.Nodes.Add(Unterordner.Name)
                neuerKnoten.Tag = Unterordner.FullName
                Try

                    ' Only the first grandchild is needed: one child node is added and the loop
                    ' exits, so the subfolder shows as expandable without reading its whole
                    ' subtree.
                    For Each UnterUnterordner In New DirectoryInfo(Unterordner.FullName).GetDirectories()
                        neuerKnoten.Nodes.Add(KnotenOrdner.Name)
                        Exit For
                    Next
                Catch
                End Try
            Next

        Catch
        End Try

        TVOrdner.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The ByRef index keeps its previous value when no mode button is checked; with several
    ''' checked, the highest number would win.
    ''' </summary>
    Public Sub RadioButtonAuswerten(ByRef RBindex As Integer)
        If RB0.Checked = True Then RBindex = 0
        If RB1.Checked = True Then RBindex = 1
        If RB2.Checked = True Then RBindex = 2
        If RB3.Checked = True Then RBindex = 3
        If RB4.Checked = True Then RBindex = 4
        If RB5.Checked = True Then RBindex = 5
        If RB6.Checked = True Then RBindex = 6
        If RB7.Checked = True Then RBindex = 7
        If RB8.Checked = True Then RBindex = 8
        If RB9.Checked = True Then RBindex = 9
        If RB10.Checked = True Then RBindex = 10
        If RB11.Checked = True Then RBindex = 11
        If RB12.Checked = True Then RBindex = 12
    End Sub

    ''' <summary>
    ''' Parameters are untyped, so the paths are concatenated late bound; ZielDir must end with a
    ''' backslash, which StartRename ensures.
    ''' </summary>
    Public Sub MoveToDir(ByVal QuellDir, ByVal QuellDateiname, ByVal ZielDir, ByVal ZielDateiname)
        ' A missing source file or target folder makes this return silently; only an existing
        ' target file or a failed move shows a message.
        If File.Exists(QuellDir & QuellDateiname) Then
            If Directory.Exists(ZielDir) Then
                If Not File.Exists(ZielDir & ZielDateiname) Then
                    Try
                        File.Move(QuellDir & QuellDateiname, ZielDir & ZielDateiname)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "FehlerNr.1036")
                    End Try
                Else
                    MsgBox("Datei: " & ZielDir & ZielDateiname & " schon vorhanden!", MsgBoxStyle.Exclamation, "FehlerNr.1002")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds LBFiles and the name lists from the folder's files, filtered by TBextension and
    ''' ArrFileExtension, then refreshes the folder list.
    ''' </summary>
    Public Sub ReadFiles(ByVal QuellOrdner As String)
        Dim OrdnerInfo As DirectoryInfo
        Dim Datei As FileInfo

        ' HMCBall stays True for the whole reload and is reset just before Ordnerliste.
        HMCBall = True

        Try
            OrdnerInfo = New DirectoryInfo(QuellOrdner)
            LBFiles.Items.Clear()
            ArrFilename.Clear()
            ArrFilenameVorschau.Clear()

            LBFiles.Items.Add("[..]")

            For Each Datei In OrdnerInfo.GetFiles
                For ALoop As Integer = 0 To ArrFileExtension.Count - 1
                    ' A filter of "*" or an empty filter accepts every file; otherwise the match
                    ' is case-insensitive, so "Clip.MKV" has Extension ".mkv" and matches the
                    ' entry "mkv".
                    If TBextension.Text.ToLower = "*" Or TBextension.Text.ToLower = Nothing Then
                        LBFiles.Items.Add(Datei.Name)
                    ElseIf Datei.Extension.ToLower = "." & ArrFileExtension(ALoop).ToLower Then
                        LBFiles.Items.Add(Datei.Name)
                    End If
                    ArrFilename.Add(Datei.Name)
                    ArrFilenameVorschau.Add(Datei.Name)
                Next
            Next

            If CBsetall.Checked = True Then
                CBall.Checked = True
                ' Selecting all includes the "[..]" row, which the rename methods skip.
                For i As Integer = 0 To LBFiles.Items.Count - 1
                    LBFiles.SetSelected(i, True)
                Next
            End If

        Catch e As Exception
            ' Errors are shown only once StartTimerIndex is above 3; before that, a bad folder
            ' just leaves the list empty.
            If (StartTimerIndex > 3) Then MsgBox(e.Message, MsgBoxStyle.Critical, "FehlerNr.1003: " & QuellOrdner)
            LBFiles.Items.Clear()
        End Try

        ' The first row is always "[..]", so the list "[..]", "a.txt", "b.txt" shows "Dateien: 2".
        If LBFiles.Items.Count > 1 Then
            TSSLdateien.Text = "Dateien: " & LBFiles.Items.Count - 1
            HM_No_File = False
        Else
            TSSLdateien.Text = "Dateien: 0"
            HM_No_File = True
        End If

        HMCBall = False
        Ordnerliste(QuellOrdner)

    End Sub

    ''' <summary>
    ''' The list is reloaded with the filter still in TBextension, before that filter is reset to
    ''' "*" below.
    ''' </summary>
    Public Sub ResetEingabe()
        If Not QuellOrdner = Nothing Then ReadFiles(QuellOrdner)


        'Eingabefelder auf Vorgabe setzten
        CBfileExt.Enabled = False
        TBextension.Text = "*"
        TBzeichenfolge.Text = ".German"
        TBfilenameTXT.Text = "filename"
        TBautoformatT1.Text = "-"
        TBautoformatT2.Text = "-"
        TBautoformatE.Text = "E"
        TBautoformatS.Text = "S"
        HM_TBInput_Vorgabe = "aced-:aida-:arc-:atax-:euhd-:hqc-:ind-:law-:mdgp-:tvp-:vodtv-:wtv-:zzgtv-:-480p:-720p:-1080p:480p:720p:1080p"
        HM_AutoStep_Vorgabe = "1;9;s;s;s;s;s;10;5"
        TBmoveToDir.Text = StartUpPath
        ' A zero-length selection at the end of the text puts the caret after the path.
        TBmoveToDir.Select(TBmoveToDir.Text.Length, 0)
        CB_del_inpFolder.Checked = False
        CB_del_inpFolder.Visible = False
        CBmoveTo.Checked = False
        CBall.Checked = False
        CBsetall.Checked = False
        CBinv.Checked = False
        CBdelall.Checked = False
        CB_ProperCase.Checked = False
        CB_FileExt_UpLow.Checked = True
        CBfNull.Checked = True
        CB_Auto_Step.Checked = False
        CBAe.Checked = False
        CBOe.Checked = False
        CBUe.Checked = False
        CBkae.Checked = False
        CBkoe.Checked = False
        CBkue.Checked = False

        TBInput.Text = Nothing
        TBoutput.Text = Nothing
        TBDateiname.Text = Nothing
        TBzeichen.Text = Nothing
        TB_Auto_Step.Text = Nothing

        NumUDstart.Value = 0
        NumUDlang.Value = 0
        NumUDpos.Value = 0
        NumUDnrpos.Value = 0
        NumUDnrstart.Value = 0

        ' Mode RB1 is the default mode after a reset.
        RB1.Checked = True
    End Sub

    ''' <summary>
    ''' Indexes outside 0 to 12 change nothing, so the current mode stays checked.
    ''' </summary>
    Public Sub SetRadioButton(ByVal Index As Integer)

        If Index = 0 Then RB0.Checked = True
        If Index = 1 Then RB1.Checked = True
        If Index = 2 Then RB2.Checked = True
        If Index = 3 Then RB3.Checked = True
        If Index = 4 Then RB4.Checked = True
        If Index = 5 Then RB5.Checked = True
        If Index = 6 Then RB6.Checked = True
        If Index = 7 Then RB7.Checked = True
        If Index = 8 Then RB8.Checked = True
        If Index = 9 Then RB9.Checked = True
        If Index = 10 Then RB10.Checked = True
        If Index = 11 Then RB11.Checked = True
        If Index = 12 Then RB12.Checked = True

    End Sub

    Public Sub StartRename()
        Dim QuellOrdner_temp As String
        Dim LastInfolder As String

        QuellOrdner_temp = QuellOrdner
        If (QuellOrdner.Length > 3) Then QuellOrdner_temp &= "\"
        LastInfolder = Nothing
        ' All three lists are rebuilt each run, so entries at the same index in VorschauArrVor and
        ' VorschauArrNach refer to the same file.
        VorschauArrVor.Clear()
        VorschauArrTemp.Clear()
        VorschauArrNach.Clear()
        SchleifenZaehler = 0

        For VBCounter As Integer = 0 To LBFiles.SelectedItems.Count - 1
            If Not (LBFiles.SelectedItems(VBCounter).ToString = "[..]") Then
                VorschauArrVor.Add(LBFiles.SelectedItems(VBCounter).ToString)
                VorschauArrTemp.Add(LBFiles.SelectedItems(VBCounter).ToString)
            End If
        Next

        ' SchleifenZaehler is cleared again after Auto_Step, so whatever it was counting up to
        ' that point does not count as renames.
        Auto_Step()

        SchleifenZaehler = 0

        If CBmoveTo.Checked Then
            If Directory.Exists(TBmoveToDir.Text) = False Then
                MsgBox("Verzeichnis: " & TBmoveToDir.Text & " nicht gefunden!", MsgBoxStyle.Exclamation, "FehlerNr.1009")
                Exit Sub
            End If
            ' A backslash is appended so file names can be concatenated directly; if the target is
            ' the source folder itself, moving is switched off and a plain rename is done.
            If TBmoveToDir.Text.EndsWith("\") = False Then TBmoveToDir.Text = TBmoveToDir.Text & "\"
            If TBmoveToDir.Text = QuellOrdner_temp Then CBmoveTo.Checked = False
        End If

        ' Renaming only runs when every selected file has a computed name, so a partly filled
        ' VorschauArrNach cancels the whole batch.
        If (VorschauArrNach.Count = VorschauArrVor.Count And VorschauArrNach.Count > 0) Then
            For VBCounter As Integer = 0 To VorschauArrTemp.Count - 1
                If Not (VorschauArrVor(VBCounter).ToString = "[..]") Then
                    FileRename(VorschauArrNach(VBCounter).ToString, VorschauArrVor(VBCounter).ToString, QuellOrdner_temp, SchleifenZaehler, LastInfolder)
                End If
            Next
            ' The source folder is removed only when at least one file was actually renamed or
            ' moved.
            If CB_del_inpFolder.Checked And SchleifenZaehler > 0 Then
                Del_Quellordner(QuellOrdner)
            End If
            ' After a real run the list is reloaded from disk so it shows the new names; in
            ' preview mode the list is left as it was.
            If Not CBvorschau.Checked Then
                ReadFiles(QuellOrdner)
                If Not CBsetall.Checked Then CBall.Checked = False
                TBDateiname.Text = Nothing
            End If
        End If

    End Sub

    ''' <summary>
    ''' Toggles the input field of the checked mode: RB9 cycles the suffix through six spellings,
    ''' RB11 switches the name text between upper and lower case, and RB5 swaps "E" and "F".
    ''' </summary>
    Public Sub Shift()
        If RB8.Checked And Not CBinv.Checked Then CBinv.Checked = True
        ' The cycle runs ".German", ".GERMAN", ".german", " German", " GERMAN", " german" and
        ' back; any other text is uppercased, which then stays as it is on later calls.
        If RB9.Checked And Not TBzeichenfolge.Text = Nothing Then
            If TBzeichenfolge.Text = ".German" Then
                TBzeichenfolge.Text = ".GERMAN"
            ElseIf TBzeichenfolge.Text = ".GERMAN" Then
                TBzeichenfolge.Text = ".german"
            ElseIf TBzeichenfolge.Text = ".german" Then
                TBzeichenfolge.Text = " German"
            ElseIf TBzeichenfolge.Text = " German" Then
                TBzeichenfolge.Text = " GERMAN"
            ElseIf TBzeichenfolge.Text = " GERMAN" Then
                TBzeichenfolge.Text = " german"
            ElseIf TBzeichenfolge.Text = " german" Then
                TBzeichenfolge.Text = ".German"
            Else
                TBzeichenfolge.Text = TBzeichenfolge.Text.ToUpper
            End If
        End If
        ' The Else branch also runs whenever RB11 is not checked, so TBfilenameTXT is lowercased
        ' on every call outside that mode.
        If RB11.Checked And Not TBfilenameTXT.Text = Nothing And Not TBfilenameTXT.Text = TBfilenameTXT.Text.ToUpper Then
            TBfilenameTXT.Text = TBfilenameTXT.Text.ToUpper
        Else
            TBfilenameTXT.Text = TBfilenameTXT.Text.ToLower
        End If
        ' Outside mode RB5 the field is always set back to "E".
        If RB5.Checked And Not TBautoformatE.Text = "F" Then TBautoformatE.Text = "F" Else TBautoformatE.Text = "E"
    End Sub

End Class
