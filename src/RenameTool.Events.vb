' Event handlers of a file-renaming form. A folder tree chooses the source folder, and the form's
' controls feed a rename preview and an automatic sequence of rename steps. TreeView() adds one
' node per drive with a single placeholder child. BeforeExpand hands each node to Read_Directory,
' and selecting or collapsing a node runs TVOrdner_Ordner_auswerten, which sets the shared
' QuellOrdner and calls ReadFiles. The preview copies the selected names into VorschauArrVor and
' VorschauArrTemp, then calls Auto_Step, which runs EditFileName once per step and feeds each
' step's VorschauArrNach back in as the next step's input. Most text and number fields select
' their matching option radio button as soon as they are edited.
Imports System.IO
Partial Public Class RenameTool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checking the box needs at least one selected file, and it blocks the delete-source and
    ''' move-to options. Unchecking restores the file list and re-enables the locked controls.
    ''' </summary>
    Private Sub CBvorschau_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBvorschau.CheckedChanged
        If CBvorschau.Checked Then

            If LBFiles.SelectedIndices.Count = 0 Then
                ' Setting Checked to False fires this handler again, and its Else branch resets
                ' the controls.
                CBvorschau.Checked = False : Exit Sub
            End If

            LBFiles.Hide()
            LBvorschau.Show()
            LBvorschau.Items.Clear()
            LBvorschau.Items.Add("Vorschau:")

            If CB_del_inpFolder.Checked = True Then
                If MsgBox("Keine Vorschau bei Option: ""Quellordnerlöschen""" & vbNewLine & "Option wird abgewählt!", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "WarnungNr.100") = MsgBoxResult.Cancel Then
                    ' LBFiles is already hidden at this point. Unchecking runs the Else branch,
                    ' which shows the file list again.
                    CBvorschau.Checked = False : Exit Sub
                Else
                    CB_del_inpFolder.Checked = False
                End If
            End If

            If CBmoveTo.Checked = True Then
                If MsgBox("Keine Vorschau bei Option: ""in Ordner verschieben""" & vbNewLine & "Option wird abgewählt!", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "WarnungNr.101") = MsgBoxResult.Cancel Then
                    CBvorschau.Checked = False : Exit Sub
                Else
                    CBmoveTo.Checked = False
                End If
            End If

            ' VorschauArrVor keeps the original names for display. VorschauArrTemp is the working
            ' input that Auto_Step replaces with each step's output. All three lists are emptied
            ' so results from an earlier preview cannot mix in.
            VorschauArrVor.Clear()
            VorschauArrTemp.Clear()
            VorschauArrNach.Clear()

            For b As Integer = 0 To LBFiles.SelectedItems.Count - 1
                VorschauArrVor.Add(LBFiles.SelectedItems(b).ToString)
                VorschauArrTemp.Add(LBFiles.SelectedItems(b).ToString)
            Next

            Auto_Step()

            ' Pairs are listed only when each input produced exactly one result. On a count
            ' mismatch, only the "Vorschau:" header is shown. The "[..]" entry is skipped because
            ' LBFiles_DoubleClick treats it as a step up to the parent folder.
            If VorschauArrNach.Count = VorschauArrVor.Count And VorschauArrNach.Count > 0 Then
                For b As Integer = 0 To VorschauArrTemp.Count - 1
                    If VorschauArrVor.Item(b).ToString = "[..]" Then
                    Else
                        LBvorschau.Items.Add(VorschauArrVor.Item(b).ToString & " -> " & VorschauArrNach.Item(b))
                    End If
                Next
            End If
            'letzte Zeile gesperrt
            CBall.Enabled = False
            ' While the preview is shown, these controls are locked so the settings that produced
            ' it cannot change underneath it.
            CBsetall.Enabled = False
            BTNreset.Enabled = False
            BTN_User_Settings.Enabled = False
            GBoption.Enabled = False
            TBextension.Enabled = False
            TB_Auto_Step.Enabled = False

            ' Orange marks both the preview box and the rename button as being in preview mode.
            CBvorschau.BackColor = Color.Orange
            BTNumbenennen.BackColor = Color.Orange


        Else
            LBvorschau.Items.Clear()
            LBvorschau.Hide()
            LBFiles.Show()
            CBvorschau.BackColor = Color.Empty
            ' Color.Empty alone does not bring back the themed look; UseVisualStyleBackColor must
            ' be set as well.
            CBvorschau.UseVisualStyleBackColor = True
            BTNumbenennen.BackColor = Color.Empty
            BTNumbenennen.UseVisualStyleBackColor = True
            'letzte Zeile frei
            CBall.Enabled = True
            CBsetall.Enabled = True
            BTNreset.Enabled = True
            BTN_User_Settings.Enabled = True
            GBoption.Enabled = True
            TBextension.Enabled = True
            TB_Auto_Step.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' On "[..]", collapsing the parent node fires AfterCollapse, which makes the parent folder the
    ''' source and reloads the list. Any other item is opened with its shell association after
    ''' confirmation. Any exception, such as having no selection or no parent node at a drive root,
    ''' only clears the selection.
    ''' </summary>
    Private Sub LBFiles_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBFiles.DoubleClick
        Try
            If LBFiles.SelectedItem.ToString = "[..]" Then
                TVOrdner.SelectedNode.Parent.Collapse()
            Else
                If MsgBox("Soll die Datei """ & LBFiles.SelectedItem.ToString & """ nun geöffnet werden?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, LBFiles.SelectedItem.ToString & " öffnen") = MsgBoxResult.Ok Then
                    Dim Start_file As New Process
                    With Start_file.StartInfo
                        ' The path is built from the current source folder and the list text, so
                        ' it is only valid while the list matches QuellOrdner.
                        .FileName = QuellOrdner & "\" & LBFiles.SelectedItem.ToString
                    End With
                    Start_file.Start()
                End If
            End If
        Catch
            LBFiles.SelectedIndex = -1
        End Try
    End Sub
    ''' <summary>
    ''' TBDateiname shows the selected name only when CBall is unchecked and HMCBall is False.
    ''' Otherwise the field is cleared, including when an exception occurs.
    ''' </summary>
    Private Sub LBFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBFiles.SelectedIndexChanged
        Try
            If LBFiles.SelectedItems.Count > 0 And CBall.Checked = False And HMCBall = False Then
                TBDateiname.Text = If(LBFiles.SelectedItem.ToString IsNot "[..]", LBFiles.SelectedItem.ToString, Nothing)
            Else
                TBDateiname.Text = Nothing
            End If
        Catch
            TBDateiname.Text = Nothing
        End Try
        ' When CBall is checked and the user narrows the selection to one item, CBall is
        ' unchecked. The saved index is then reapplied, so the clicked item ends up selected. That
        ' assignment re-enters this handler with CBall off and fills TBDateiname.
        If LBFiles.SelectedItems.Count = 1 And CBall.Checked = True And HMCBall = False Then
            Dim sindex As Integer = LBFiles.SelectedIndex
            CBall.Checked = False
            LBFiles.SelectedIndex = sindex
        End If
    End Sub
    ''' <summary>
    ''' On entering, the position is set to the current name length, so "abc.txt" gives 7, the end
    ''' of the name. When the value actually changes, ValueChanged also selects RB3.
    ''' </summary>
    Private Sub NumUDstart_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUDstart.Enter
        NumUDstart.Value = TBDateiname.Text.Length
    End Sub
    Private Sub NumUDstart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUDstart.ValueChanged
        RB3.Checked = True
    End Sub
    ''' <summary>
    ''' Any length above zero disables CBfileExt and CBdelall. Returning to zero enables them again.
    ''' </summary>
    Private Sub NumUDlang_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUDlang.ValueChanged
        RB3.Checked = True
        If NumUDlang.Value > 0 Then
            CBfileExt.Enabled = False
            CBdelall.Enabled = False
        Else
            CBfileExt.Enabled = True
            CBdelall.Enabled = True
        End If
    End Sub
    Private Sub NumUDnrstart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUDnrstart.ValueChanged
        RB4.Checked = True
    End Sub
    Private Sub NumUDnrpos_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUDnrpos.Enter
        NumUDnrpos.Value = TBDateiname.Text.Length
    End Sub
    Private Sub NumUDnrpos_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUDnrpos.ValueChanged
        RB4.Checked = True
    End Sub
    Private Sub NumUDpos_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUDpos.Enter
        NumUDpos.Value = TBDateiname.Text.Length
    End Sub
    Private Sub NumUDpos_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUDpos.ValueChanged
        RB2.Checked = True
    End Sub
    ''' <summary>
    ''' RB0 works on a single file, so multi-selection and CBall are switched off. The selection is
    ''' cleared before each mode change, so no stale multi-selection survives.
    ''' </summary>
    Private Sub RB0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB0.CheckedChanged
        If RB0.Checked = True Then
            CBall.Checked = False
            CBall.Enabled = False
            LBFiles.SelectedIndex = -1
            LBFiles.SelectionMode = SelectionMode.One
        Else
            LBFiles.SelectedIndex = -1
            CBall.Enabled = True
            LBFiles.SelectionMode = SelectionMode.MultiExtended
        End If
    End Sub
    ''' <summary>
    ''' This handler runs on both check and uncheck of RB8, so the six boxes end up checked either
    ''' way.
    ''' </summary>
    Private Sub RB8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB8.CheckedChanged
        CBkae.Checked = True
        CBkoe.Checked = True
        CBkue.Checked = True
        CBAe.Checked = True
        CBOe.Checked = True
        CBUe.Checked = True
    End Sub
    ''' <summary>
    ''' This handler runs on both transitions: CBall and CBsetall are checked each time. Leaving
    ''' RB12 also clears CB_del_inpFolder, so deleting the source folder stays selected only
    ''' together with RB12.
    ''' </summary>
    Private Sub RB12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB12.CheckedChanged
        CBall.Checked = True
        CBsetall.Checked = True
        If RB12.Checked = False Then CB_del_inpFolder.Checked = False
    End Sub
    Private Sub TBautoformatT1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBautoformatT1.TextChanged
        RB5.Checked = True
    End Sub
    Private Sub TBautoformatS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBautoformatS.TextChanged
        RB5.Checked = True
    End Sub
    Private Sub TBautoformatE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBautoformatE.TextChanged
        RB5.Checked = True
    End Sub
    Private Sub TBautoformatT2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBautoformatT2.TextChanged
        RB5.Checked = True
    End Sub
    Private Sub TBDateiname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBDateiname.TextChanged
        ' The status bar shows the live character count, which is the same length that the NumUD
        ' Enter handlers copy.
        TSSLzeichen.Text = "Zeichen: " & TBDateiname.Text.Length
    End Sub
    Private Sub TBextension_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBextension.DoubleClick
        ' Double-click fills in a sample filter list.
        TBextension.Text = "avi;mkv;mov"
    End Sub
    Private Sub TBextension_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBextension.Leave
        ' An emptied filter falls back to "*", which TextChanged shows as unfiltered with the
        ' plain background.
        If TBextension.Text = Nothing Or TBextension.Text = "" Then
            TBextension.Text = "*"
        End If
    End Sub
    Private Sub TBextension_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBextension.TextChanged
        ArrFileExtension = Nothing
        ' "avi;mkv;mov" splits into three entries, and "*" gives one. The array is rebuilt before
        ' the file list is reloaded.
        ArrFileExtension = TBextension.Text.Split(";")
        ReadFiles(QuellOrdner)
        If TBextension.Text = "*" Or TBextension.Text = Nothing Then
            TBextension.BackColor = Color.Empty
        Else
            TBextension.BackColor = Color.Orange
        End If

        ReadFiles(QuellOrdner)
    End Sub
    Private Sub TBinsert_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RB2.Checked = True
    End Sub
    Private Sub TBInput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBInput.TextChanged
        RB1.Checked = True
    End Sub
    Private Sub TBInput_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBInput.DoubleClick
        ' Double-click toggles between the default text HM_TBInput_Vorgabe and an empty field.
        If TBInput.Text = HM_TBInput_Vorgabe Then
            TBInput.Text = Nothing
        ElseIf TBInput.Text <> HM_TBInput_Vorgabe Then
            TBInput.Text = HM_TBInput_Vorgabe
        End If
    End Sub
    Private Sub TBmoveToDir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBmoveToDir.TextChanged
        ' Typing a target folder turns on the move option, which CBvorschau_CheckedChanged then
        ' refuses during a preview.
        CBmoveTo.Checked = True
    End Sub
    Private Sub TBmoveToDir_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBmoveToDir.Leave
        ' Doubled backslashes are reduced once, so "C:\\a" becomes "C:\a". The leading "\\" of a
        ' network path stays.
        If TBmoveToDir.Text.Contains("\\") Then TBmoveToDir.Text = If(TBmoveToDir.Text.StartsWith("\\"), "\", "") & TBmoveToDir.Text.Replace("\\", "\")
    End Sub
    Private Sub TBoutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBoutput.TextChanged
        RB1.Checked = True
    End Sub
    ''' <summary>
    ''' Double-click toggles between empty and the default sequence. Filling in the sequence also
    ''' gives an empty TBInput its default text.
    ''' </summary>
    Private Sub TB_Auto_Step_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_Auto_Step.DoubleClick
        If TB_Auto_Step.Text = Nothing Then
            TB_Auto_Step.Text = HM_AutoStep_Vorgabe
            If TBInput.Text = Nothing Then TBInput.Text = HM_TBInput_Vorgabe
        Else
            TB_Auto_Step.Text = Nothing
        End If
    End Sub
    Private Sub TB_Auto_Step_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_Auto_Step.TextChanged
        ' In VB, Nothing compares equal to "", so this condition is True exactly when the text is
        ' non-empty. A sequence forces CBsetall on; clearing the text only unchecks CB_Auto_Step.
        If TB_Auto_Step.Text <> "" Or TB_Auto_Step.Text <> Nothing Then
            CB_Auto_Step.Checked = True
            CBsetall.Checked = True
        Else
            CB_Auto_Step.Checked = False
        End If
    End Sub
    Private Sub TB_Auto_Step_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_Auto_Step.KeyPress
        ' Only digits, ';' (59), lowercase 's' (115) and Backspace reach the text. Every other key
        ' press is swallowed, including uppercase 'S'.
        Select Case Asc(e.KeyChar)
            Case 48 To 57 'Ziffer
            Case 59, 115 ';
            Case Keys.Back 'Backspace
            Case Else
                e.Handled = True
        End Select
    End Sub
    Private Sub TBzeichen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBzeichen.TextChanged
        RB2.Checked = True
    End Sub
    Private Sub TBzeichenfolge_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBzeichenfolge.DoubleClick
        ' Double-click fills in a sample string, and TextChanged then selects RB9.
        TBzeichenfolge.Text = ".German"
    End Sub
    Private Sub TBzeichenfolge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBzeichenfolge.TextChanged
        RB9.Checked = True
    End Sub

    Private Sub TBfilenameTXT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBfilenameTXT.TextChanged
        RB11.Checked = True
    End Sub
    Private Sub TSSLdir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSLdir.Click
        Try
            ' Opens the source folder in the shell. Failures are ignored.
            System.Diagnostics.Process.Start(QuellOrdner)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click

        ' The path is captured first because the Collapse below fires AfterCollapse, and that
        ' reassigns QuellOrdner to the parent folder.
        Dim QuellDir As String = QuellOrdner
        If MsgBox("Soll das Verzeichnis " & QuellDir & " gelöscht werden?", _
        MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, _
        "Verzeichnis löschen") = MsgBoxResult.Yes Then

            ' When a node collapses, a selected descendant hands the selection to the collapsed
            ' node. Expand below then reloads the parent's children through BeforeExpand. A drive
            ' node has no parent.
            If TVOrdner.SelectedNode.Parent IsNot Nothing Then TVOrdner.SelectedNode.Parent.Collapse()

            Try
                Directory.Delete(QuellDir, True)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "FehlerNr.1038")
            End Try

            ' A short wait gives the recursive delete time to finish before the folder's existence
            ' is checked.
            Threading.Thread.Sleep(800)
            If Directory.Exists(QuellDir) = True Then
                MsgBox("Quellordner:" & QuellDir & " konnte nicht gelöscht werden!", MsgBoxStyle.Critical, "FehlerNr.1037: Quellordner löschen")
            End If
            ' After the collapse, the selected node is the parent, so this reloads the parent's
            ' contents.
            TVOrdner.SelectedNode.Expand()
        End If

    End Sub
    ''' <summary>
    ''' Ready drives show their volume label with image 1, and drives that are not ready use image
    ''' 0. The Tag holds the drive root, such as "C:\", which TVOrdner_Ordner_auswerten reads as the
    ''' folder path.
    ''' </summary>
    Sub TreeView() ' Laufwerke in der TreeView abbilden
        Try
            Dim neuerKnoten As TreeNode
            Dim verzeichnis As DirectoryInfo
            Dim LWnamen As DriveInfo() = DriveInfo.GetDrives
            For i = 0 To LWnamen.Length - 1
                If LWnamen(i).IsReady = True Then
                    neuerKnoten = TVOrdner.Nodes.Add("", LWnamen(i).Name & " [" & LWnamen(i).VolumeLabel & "]", 1)
                Else
                    neuerKnoten = TVOrdner.Nodes.Add("", LWnamen(i).Name, 0)
                End If
                neuerKnoten.Tag = LWnamen(i).Name
                Try
                    ' Only the first subfolder is added, as a placeholder so the node gets an
                    ' expand sign. Drives that throw while being listed get no child.
                    For Each verzeichnis In New DirectoryInfo(LWnamen(i).Name).GetDirectories()
                        neuerKnoten.Nodes.Add(verzeichnis.Name)
                        Exit For
                    Next
                Catch

                End Try
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "FehlerNr.1032: TreeView LW")
        End Try

    End Sub
    ''' <summary>
    ''' Collapsing also makes the collapsed node the source folder, and LBFiles_DoubleClick relies
    ''' on this for "[..]".
    ''' </summary>
    Private Sub TVOrdner_AfterCollapse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TVOrdner.AfterCollapse
        TVOrdner_Ordner_auswerten(e.Node)
    End Sub
    Private Sub TVOrdner_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TVOrdner.AfterSelect
        TVOrdner_Ordner_auswerten(e.Node)
    End Sub
    Private Sub TVOrdner_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TVOrdner.BeforeExpand
        ' Children are (re)loaded on every expand through Read_Directory.
        Read_Directory(e.Node)
    End Sub
    Private Sub TVOrdner_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TVOrdner.DoubleClick
        ReadFiles(QuellOrdner)
    End Sub
    Private Sub TVOrdner_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TVOrdner.NodeMouseClick
        ' A right click selects the node first, so the Delete handler, which works on
        ' SelectedNode, acts on the clicked node.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TVOrdner.SelectedNode = e.Node
        End If
    End Sub
    Sub TVOrdner_Ordner_auswerten(ByVal tn As TreeNode)
        ' The node's Tag is taken as the folder path. An open preview is closed because the file
        ' list has changed.
        QuellOrdner = tn.Tag
        TSSLdir.Text = QuellOrdner
        ReadFiles(QuellOrdner)
        ' "D:\Filme\Neu" or "/filme/neu" gives the last folder name. A drive root such as "C:\"
        ' gives an empty name.
        Dim tempname As String() = QuellOrdner.Split("\"c, "/"c)
        OrdnerName = tempname(tempname.Length - 1)
        If CBvorschau.Checked = True Then CBvorschau.Checked = False
    End Sub
    Sub KnotenExpand()
        'Verzeichnisnamen Splitten
        Dim PfadTeile As String() = StartUpPath.Split("\")
        SplittPath = 0
        Try
            ' An empty first part, from an empty path or one starting with "\", has no drive to
            ' match, so the walk stops.
            If PfadTeile(0).Length < 1 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            For Each LWKnoten As Object In TVOrdner.Nodes
                ' DoEvents keeps the form responsive while each expand loads child nodes.
                Application.DoEvents()
                ' PfadTeile(0) is the drive part, such as "C:", matched against node text like "C:\
                ' [label]".
                If LWKnoten.text.ToString.Contains(PfadTeile(0) & "\") Then
                    SplittPath += 1
                    LWKnoten.expand()
                    ' A path with only two parts, such as "C:\" giving "C:" and "", stops at the
                    ' expanded drive. An empty second part selects the drive node; otherwise the
                    ' walk descends into its children.
                    If PfadTeile.Length > 2 Then
                        If PfadTeile(1) = Nothing Then
                            TVOrdner.SelectedNode = TVOrdner.Nodes.Item(LWKnoten.index)
                        Else
                            SKnoten(TVOrdner.Nodes.Item(LWKnoten.index).nodes)
                        End If
                    End If
                End If
            Next
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Recursively matches node text against Path(SplittPath), expanding each match and advancing
    ''' the shared index. The node selected is the one matching Path(Path.Length - 2). For example,
    ''' {"C:", "Filme", "Neu", ""} selects "Neu", because SplittPath reaches 3 right after that
    ''' match.
    ''' </summary>
    Sub SKnoten(knoten As Object)
        Try
            For Each KK In knoten
                ' Once every part is consumed, no further node can match, which ends the
                ' recursion.
                If SplittPath < Path.Length Then

                    If KK.text.ToString = Path(SplittPath) Then
                        SplittPath += 1
                        KK.expand()

                        If SplittPath = Path.Length - 1 Then
                            TVOrdner.Select()
                            TVOrdner.HideSelection = True
                            TVOrdner.SelectedNode = knoten(KK.index)
                        End If
                        SKnoten(knoten(KK.index).nodes)
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & StartUpPath, MsgBoxStyle.Information, "FehlerNr.1033")
        End Try
    End Sub
    Sub AppStart() ' StartUp
        ' The tree is built before KnotenExpand, which walks TVOrdner.Nodes.
        LBL_Daten_laden.Text = LBL_Daten_laden.Text & "."
        Threading.Thread.Sleep(500)
        LBL_Daten_laden.Visible = False
        TreeView()
        KnotenExpand()
    End Sub
    Sub Auto_Step()
        ' Needs the caller to have filled VorschauArrVor. Without a sequence, one EditFileName
        ' call runs with the current option.
        If VorschauArrVor.Count < 1 Then MsgBox("Bitte Datei(en) auswählen", MsgBoxStyle.Information, "FehlerNr.1000") : Exit Sub
        If CB_Auto_Step.Checked = True And TB_Auto_Step.Text <> Nothing Then
            Dim ges As String = Nothing
            ArrStepNr = TB_Auto_Step.Text.Split(";")

            ' Normalises the sequence. Empty parts and values above 12 are dropped, and a digit
            ' followed by 's' is split. For example, "3s;;5;20" becomes "3;s;5".
            For Each ns As String In ArrStepNr

                If ns = "" Then
                ElseIf ns.ToLower = "s" Then
                    ges = ges & ns & ";"
                ElseIf Val(ns) >= 0 And Val(ns) <= 12 Then
                    If ns.ToLower.Contains("s") Then ns = ns.Replace("s", ";s")
                    ges = ges & ns & ";"
                End If

            Next

            'letztes ";" löschen
            If ges IsNot Nothing Then ges = ges.Remove(ges.Length - 1, 1)

            ' Setting the text fires TB_Auto_Step_TextChanged, which checks CB_Auto_Step and
            ' CBsetall again. Empty text unchecks CB_Auto_Step instead.
            TB_Auto_Step.Text = ges
            ArrStepNr = TB_Auto_Step.Text.Split(";")

            ' Each part selects its radio button, or calls Shift() for "s". EditFileName then runs
            ' for each part, including "s".
            For Each nss As String In ArrStepNr

                If nss.ToLower = "s" Then
                    Shift()
                ElseIf nss = "0" Then
                    RB0.Checked = True
                ElseIf nss = "1" Then
                    RB1.Checked = True
                ElseIf nss = "2" Then
                    RB2.Checked = True
                ElseIf nss = "3" Then
                    RB3.Checked = True
                ElseIf nss = "4" Then
                    RB4.Checked = True
                ElseIf nss = "5" Then
                    RB5.Checked = True
                ElseIf nss = "6" Then
                    RB6.Checked = True
                ElseIf nss = "7" Then
                    RB7.Checked = True
                ElseIf nss = "8" Then
                    RB8.Checked = True
                ElseIf nss = "9" Then
                    RB9.Checked = True
                ElseIf nss = "10" Then
                    RB10.Checked = True
                ElseIf nss = "11" Then
                    RB11.Checked = True
                ElseIf nss = "12" Then
                    RB12.Checked = True
                End If

                ' The previous step's output becomes the next step's input, so steps chain. Before
                ' the first step, Nach is empty, so Temp still holds the selected names.
                If VorschauArrNach.Count > 0 Then
                    VorschauArrTemp.Clear()

                    For a As Integer = 0 To VorschauArrNach.Count - 1
                        VorschauArrTemp.Add(VorschauArrNach.Item(a))
                    Next

                    VorschauArrNach.Clear()
                End If
                EditFileName()
            Next
        Else
            EditFileName()
        End If
        ' Outside a preview, the sequence is switched off after it has run once.
        If CBvorschau.Checked = False Then CB_Auto_Step.Checked = False
    End Sub
    ''' <summary>
    ''' Refuses to delete a source folder that equals the move target, and unchecks the option
    ''' instead. The recursive delete is tried twice; only the second failure is reported.
    ''' </summary>
    Sub Del_Quellordner(ByVal QuellDir)
        If QuellDir <> TBmoveToDir.Text Then
            Try
                Directory.Delete(QuellDir, True)
            Catch
                Try
                    Directory.Delete(QuellDir, True)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "FehlerNr.1034")
                    If TVOrdner.SelectedNode.Parent IsNot Nothing Then TVOrdner.SelectedNode.Parent.Collapse()
                    TVOrdner.SelectedNode.Expand()
                End Try
            End Try
            ' The wait lets the delete settle before the existence check. On success, the parent
            ' is collapsed, which selects it, and then re-expanded so the tree no longer shows the
            ' deleted folder.
            Threading.Thread.Sleep(500)

            If Not Directory.Exists(QuellDir) Then
                TVOrdner.SelectedNode.Parent.Collapse()
                TVOrdner.SelectedNode.Expand()
            Else
                MsgBox("Quellordner:" & QuellDir & " konnte nicht gelöscht werden!", MsgBoxStyle.Critical, "FehlerNr.1035: Quellordner löschen")
            End If
        Else
            CB_del_inpFolder.Checked = False
        End If
    End Sub
End Class
