Imports System.IO

Partial Public Class RenameTool
    Inherits System.Windows.Forms.Form

#Region "Rename"

    ''' <summary>
    ''' Lower-cases the name without its extension and then puts the extension back. Replace removes
    ''' every case-sensitive occurrence of "." &amp; FileExtension, and Trim drops spaces at both
    ''' ends. With CB_FileExt_UpLow checked the extension keeps its case; otherwise it is
    ''' lower-cased too. Example: "My.Movie.AVI" with "AVI" becomes "my.movie.avi", or
    ''' "my.movie.AVI" when checked. HM_Error is never set here.
    ''' </summary>
    Public Function Func_RB06(Filename As String, FileExtension As String, ByRef HM_Error As Boolean) As String
        Dim strOut As String = Trim(Filename.Replace("." & FileExtension, ""))
        strOut = strOut.ToLower
        If CB_FileExt_UpLow.Checked Then
            strOut = strOut & "." & FileExtension
        Else
            strOut = strOut & "." & FileExtension.ToLower
        End If
        Return strOut
    End Function

    ''' <summary>
    ''' Same steps as Func_RB06 but upper-casing: "my.movie.avi" with "avi" becomes "MY.MOVIE.AVI",
    ''' or "MY.MOVIE.avi" while CB_FileExt_UpLow keeps the extension's case.
    ''' </summary>
    Public Function Func_RB07(Filename As String, FileExtension As String, ByRef HM_Error As Boolean) As String
        Dim strOut As String = Trim(Filename.Replace("." & FileExtension, ""))
        strOut = strOut.ToUpper
        If CB_FileExt_UpLow.Checked Then
            strOut = strOut & "." & FileExtension
        Else
            strOut = strOut & "." & FileExtension.ToUpper
        End If
        Return strOut
    End Function

    ''' <summary>
    ''' Converts spelled-out umlauts into umlauts, or back while CBinv is checked, for each pair
    ''' whose box is ticked. The replacements run over the whole name, extension included, and are
    ''' case-sensitive, so "Muell.avi" becomes "Müll.avi" while "MUELL" stays as it is. When no box
    ''' is ticked a message is shown, HM_Error is set and the name comes back unchanged.
    ''' </summary>
    Public Function Func_RB08(Filename As String, FileExtension As String, ByRef HM_Error As Boolean) As String
        If CBAe.Checked = False And CBOe.Checked = False And CBUe.Checked = False And
           CBkae.Checked = False And CBkoe.Checked = False And CBkue.Checked = False Then
            MsgBox("Kein Umlaut ausgewählt!", vbOKOnly Or MsgBoxStyle.Critical, "FehlerNr.1022")
            HM_Error = True
        End If
        ' The lower-case pairs run before the capital pairs. The two sets cannot overlap because
        ' their first letters differ in case.
        If CBinv.Checked = False Then
            If CBkae.Checked = True Then Filename = Filename.Replace("ae", "ä")
            If CBkoe.Checked = True Then Filename = Filename.Replace("oe", "ö")
            If CBkue.Checked = True Then Filename = Filename.Replace("ue", "ü")
            If CBAe.Checked = True Then Filename = Filename.Replace("Ae", "Ä")
            If CBOe.Checked = True Then Filename = Filename.Replace("Oe", "Ö")
            If CBUe.Checked = True Then Filename = Filename.Replace("Ue", "Ü")
        Else
            If CBkae.Checked = True Then Filename = Filename.Replace("ä", "ae")
            If CBkoe.Checked = True Then Filename = Filename.Replace("ö", "oe")
            If CBkue.Checked = True Then Filename = Filename.Replace("ü", "ue")
            If CBAe.Checked = True Then Filename = Filename.Replace("Ä", "Ae")
            If CBOe.Checked = True Then Filename = Filename.Replace("Ö", "Oe")
            If CBUe.Checked = True Then Filename = Filename.Replace("Ü", "Ue")
        End If
        Return Filename
    End Function

    ''' <summary>
    ''' Cuts the name at the first match of TBzeichenfolge and puts the extension back. Example with
    ''' ".German": "Film.German.720p.mkv" and "mkv" becomes "Film!.720p.mkv", splits into "Film" and
    ''' ".720p.mkv", and gives "Film.mkv". A name without the text is returned unchanged.
    ''' </summary>
    Public Function Func_RB09(Filename As String, FileExtension As String, ByRef HM_Error As Boolean) As String
        ' An empty search text is an error, so the caller gets Nothing with HM_Error set.
        If TBzeichenfolge.Text = Nothing Then
            MsgBox("Fehlende Eingabe!", vbOKOnly Or MsgBoxStyle.Critical, "FehlerNr.1023")
            HM_Error = True
            Return Nothing
        End If
        ' Every match is replaced by "!", which then serves as the split mark. Only the part
        ' before the first mark is kept.
        Dim strOut As String = Filename.Replace(TBzeichenfolge.Text, "!")
        Dim arr() As String = strOut.Split("!"c)
        If arr.Length > 1 Then
            strOut = arr(0) & "." & FileExtension
        Else
            strOut = Filename
        End If
        Return strOut
    End Function

    ''' <summary>
    ''' Turns the dots inside the base name into spaces and keeps the final extension. The last
    ''' FileExtension.Length + 1 characters are dropped, so the name must end with "." &amp;
    ''' FileExtension, and a shorter name makes Remove throw. Example: "The.Big.Film.mkv" with "mkv"
    ''' has length 16, so Remove(12, 4) leaves "The.Big.Film", giving "The Big Film.mkv".
    ''' </summary>
    Public Function Func_RB10(Filename As String, FileExtension As String, ByRef HM_Error As Boolean) As String
        Dim strOut As String = Filename.Remove(Filename.Length - (FileExtension.Length + 1), FileExtension.Length + 1)
        strOut = strOut.Replace(".", " ")
        strOut = strOut & "." & FileExtension

        Return strOut
    End Function

    ''' <summary>
    ''' Takes the new base name from a text file in RenameOrdner named after TBfilenameTXT. The
    ''' folder is joined without a separator, so it must end with one: "D:\Filme\" and "titel" read
    ''' "D:\Filme\titel.txt". The whole file content, line breaks included, becomes the base name in
    ''' front of the extension. A missing file shows a message and returns Nothing without setting
    ''' HM_Error.
    ''' </summary>
    Public Function Func_RB11(RenameOrdner As String, FileExtension As String, ByRef HM_Error As Boolean) As String
        Dim NewName As String = Nothing
        If File.Exists(RenameOrdner & TBfilenameTXT.Text & ".txt") Then
            NewName = My.Computer.FileSystem.ReadAllText(RenameOrdner & TBfilenameTXT.Text & ".txt")
            NewName = NewName & "." & FileExtension
        Else
            MsgBox("Datei: " & TBfilenameTXT.Text & ".txt nicht gefunden!", vbOKOnly Or MsgBoxStyle.Exclamation, "FehlerNr.1024")
        End If
        Return NewName
    End Function

    ''' <summary>
    ''' Names the file after the current folder (OrdnerName) with FileExtension and appends
    ''' SchleifenZaehler on a clash. Preview runs check and record names in ArrFilenameVorschau and
    ''' real runs use ArrFilename, so the two lists never mix. Each entry is compared, in list
    ''' order, against the name built so far. Example with folder "Urlaub", "jpg" and the counter at
    ''' 1: the first call gives "Urlaub.jpg". The second finds that entry and gives "Urlaub2.jpg".
    ''' The third matches "Urlaub.jpg", becomes "Urlaub3", and then no longer matches "Urlaub2.jpg".
    ''' </summary>
    Public Function Func_RB12(QuellDir As String, FileExtension As String, ByRef SchleifenZaehler As Integer, ByRef HM_Error As Boolean) As String
        Dim OrdnerNameTemp As String = OrdnerName
        If CBvorschau.Checked = True Then
            For VTMP = 0 To ArrFilenameVorschau.Count - 1
                If OrdnerNameTemp & "." & FileExtension = ArrFilenameVorschau(VTMP) Then
                    OrdnerNameTemp = OrdnerNameTemp & SchleifenZaehler
                End If
            Next
            ArrFilenameVorschau.Add(OrdnerNameTemp & "." & FileExtension)
        Else
            For VTMP = 0 To ArrFilename.Count - 1
                If OrdnerNameTemp & "." & FileExtension = ArrFilename(VTMP) Then
                    OrdnerNameTemp = OrdnerNameTemp & SchleifenZaehler
                End If
            Next
            ArrFilename.Add(OrdnerNameTemp & "." & FileExtension)
        End If
        Dim Filename As String = OrdnerNameTemp & "." & FileExtension
        ' The counter is ByRef and rises on every call, whether or not there was a clash, so the
        ' caller carries it from file to file.
        SchleifenZaehler = SchleifenZaehler + 1
        Return Filename
    End Function

    ''' <summary>
    ''' Downloads DownloadWebUrl &amp; WebDateiname to DownloadVerzeichnis &amp; LokalDateiname in
    ''' up to three passes and reports whether a file of at least Dateigröße bytes arrived. With no
    ''' As clause, the Boolean is returned as Object. After an exception the result is False, and
    ''' the user is told only when UpdateManual is set.
    ''' </summary>
    Public Function Func_DateiDownload(DownloadVerzeichnis As String, LokalDateiname As String, DownloadWebUrl As String, WebDateiname As String, UpdateManual As Boolean, Dateigröße As Integer)
        Dim Downloadsuccess As Boolean = False
        Try
            ' Setting Errorchecker to 2 after a good pass ends the loop, because Next then moves
            ' the counter past the upper bound.
            For Errorchecker = 0 To 2
                ' Any old copy is removed first, so the size check measures only the new download.
                ' If the old copy cannot be removed, that pass only shows a message.
                If File.Exists(DownloadVerzeichnis & LokalDateiname) Then File.Delete(DownloadVerzeichnis & LokalDateiname)
                If Not File.Exists(DownloadVerzeichnis & LokalDateiname) Then
                    My.Computer.Network.DownloadFile(DownloadWebUrl & WebDateiname, DownloadVerzeichnis & LokalDateiname)
                    Dim fdi As New System.IO.FileInfo(DownloadVerzeichnis & LokalDateiname)
                    If fdi.Exists Then
                        ' A file that is too short makes the program ask the user. Yes runs the
                        ' next pass. No opens the download page, and Exit Try leaves both the loop
                        ' and the Try block, returning False.
                        If fdi.Length < Dateigröße Then
                            If MsgBox("Achtung, die Datei: " & fdi.Name & " wurde nicht vollständig heruntergeladen!" & vbCrLf _
                                      & vbCrLf _
                                      & "Sollte das Problem auch weiterhin auftreten laden Sie das Update bitte manuell" & vbCrLf _
                                      & "Möchten Sie es noch einmal Versuchen? <Ja>" & vbCrLf _
                                      & "oder möchten Sie jetzt die Update Seite aufrufen" & vbCrLf _
                                      & "und das Update manuell downloaden? <Nein>", MsgBoxStyle.YesNo, "Fehler bei Update Download") = vbNo Then
                                Try
                                    Process.Start(DownloadWebUrl)
                                Catch
                                    'nix machen
                                End Try
                                Show()
                                Exit Try
                            End If
                        Else
                            Downloadsuccess = True
                            Errorchecker = 2
                        End If
                    End If

                Else
                    MsgBox("Achtung " & DownloadVerzeichnis & LokalDateiname & " konnte nicht gelöscht werden!", vbOKOnly Or MsgBoxStyle.Exclamation, "FehlerNr.1026")
                End If
            Next
        Catch ex As Exception

            ' Without UpdateManual the exception passes silently, and only the False result
            ' reports it.
            If UpdateManual = True Then
                If MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "Möchten Sie jetzt die Update Seite aufrufen", "FehlerNr.1027", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    Try
                        Process.Start(DownloadWebUrl)
                    Catch
                        'nix machen
                    End Try
                    Show()
                    Exit Try
                Else
                    Show()
                    Exit Try
                End If
            End If
        End Try
        Return Downloadsuccess
    End Function

    ''' <summary>
    ''' Either checks for, downloads and installs a program update, or, with UpdateDone, reports on
    ''' the update that the last run started. It returns True only when that report finds the update
    ''' completed, and like Func_DateiDownload it returns the Boolean as Object. Every path except
    ''' the two jumps to KeepUpdateFiles ends by deleting version.txt, the downloaded program and
    ''' Update.bat.
    ''' </summary>
    Public Function Func_PRGUpdate(UpdateWebURL As String, UpdateManual As Boolean, UpdateDone As Boolean, Filesize As Integer)
        ' Removing the AppPath prefix from the executable path leaves only the file name, so
        ' AppPath must be the program folder with its trailing separator.
        Dim PrgDateiname As String = Application.ExecutablePath.Remove(0, AppPath.Length)
        Dim NameMainApplication As String = My.Application.Info.AssemblyName

        Dim PrgNameTeile() As String = PrgDateiname.Split(".")
        Dim UpdateMessage As String = Nothing
        Dim HM_Update As Boolean
        Dim FileEXE As String = My.Application.Info.AssemblyName & ".exe"
        ' Index 0 is a filler, so indices 1 to 3 line up with the parts of the downloaded
        ' version.txt, whose first part is never compared.
        Dim HM_Version() As String = {"V", My.Application.Info.Version.Major.ToString, My.Application.Info.Version.Minor.ToString, My.Application.Info.Version.Build.ToString}
        ' For "Tool.EXE" the last dot part is "EXE". FileZ becomes "Tool-update.exe", the local
        ' name for the downloaded program, and FileH becomes "Tool.exe" with the extension
        ' lower-cased.
        Dim FileZ As String = PrgDateiname.Remove(PrgDateiname.Length - PrgNameTeile(PrgNameTeile.Length - 1).Length - 1, PrgNameTeile(PrgNameTeile.Length - 1).Length + 1) & "-update." & PrgNameTeile(PrgNameTeile.Length - 1).ToLower
        Dim FileH As String = PrgDateiname.Remove(PrgDateiname.Length - PrgNameTeile(PrgNameTeile.Length - 1).Length - 1, PrgNameTeile(PrgNameTeile.Length - 1).Length + 1) & "." & PrgNameTeile(PrgNameTeile.Length - 1).ToLower
        Dim Updatesuccess As Boolean = False

        Try
            If UpdateDone = True Then

                ' Update.done is the old program that the batch file renamed. Deleting it, with no
                ' FileZ left, counts as a finished update.
                If File.Exists(AppPath & "Update.done") Then
                    File.Delete(AppPath & "Update.done")
                    If File.Exists(AppPath & FileZ) = False And File.Exists(AppPath & "Update.done") = False Then
                        MsgBox("Update auf neue Version " & Version & " Build: " & HM_Version(3) & " erfolgreich beendet", vbOKOnly Or vbInformation, Title:=Nothing)
                        Updatesuccess = True
                    End If
                Else
                    ' Without Update.done, a leftover FileZ or Update.bat means the batch did not
                    ' finish, so the files are kept for a manual run.
                    If File.Exists(AppPath & FileZ) = True Or File.Exists(AppPath & "Update.bat") = True Then
                        MsgBox("Achtung! Das letzte Update wurde leider nicht erfolgreich abgeschlossen!" & vbCrLf _
                               & "Bitte beenden Sie das " & NameMainApplication & " und starten die Update.bat im Ordner:" & vbCrLf & AppPath, vbOKOnly Or MsgBoxStyle.Critical, "FehlerNr.1028")
                        ' The update files stay for the Update.bat that the message names.
                        GoTo KeepUpdateFiles
                    End If
                End If

            ElseIf UpdateWebURL <> Nothing And Filesize <> 0 Then

                ' version.txt must reach at least 5 bytes to count as downloaded.
                If Func_DateiDownload(AppPath, "version.txt", UpdateWebURL, "version.txt", UpdateManual, 5) Then

                    Dim HM_Online_Version() As String = My.Computer.FileSystem.ReadAllText(AppPath & "version.txt").Split(".")
                    ' The content is split on dots. Five or more parts also show part 4 as a note,
                    ' four parts compare major, minor and build, and fewer parts compare only
                    ' major and minor. Fewer than three parts throw on the index and end in the
                    ' Catch.
                    Select Case HM_Online_Version.Length
                        Case > 4
                            ' And binds tighter than Or, so this reads: newer major, or same major
                            ' and (newer minor, or same minor and newer build). Example: online
                            ' 2.5.121 against local 2.5.120 offers an update, while online 2.4.200
                            ' against local 2.5.120 does not.
                            If Val(HM_Online_Version(1)) > Val(HM_Version(1)) Or
                               Val(HM_Online_Version(1)) = Val(HM_Version(1)) And (Val(HM_Online_Version(2)) > Val(HM_Version(2)) Or
                               Val(HM_Online_Version(2)) = Val(HM_Version(2)) And Val(HM_Online_Version(3)) > Val(HM_Version(3))) Then
                                HM_Update = True
                                UpdateMessage = "Es steht eine neue Version zum Download bereit!" & vbCrLf &
                                                " " & vbCrLf & "Aktuelle Version: " & "V." & HM_Online_Version(1) & "." & HM_Online_Version(2) & " Build: " & HM_Online_Version(3) & vbCrLf &
                                                "Ihre Version: " & "V." & HM_Version(1) & "." & HM_Version(2) & " Build: " & HM_Version(3) & vbCrLf &
                                                " " & vbCrLf & HM_Online_Version(4) & vbCrLf &
                                                " " & vbCrLf & "Möchten Sie jetzt ein Update durchführen?"
                            End If
                        Case > 3
                            If Val(HM_Online_Version(1)) > Val(HM_Version(1)) Or
                               Val(HM_Online_Version(1)) = Val(HM_Version(1)) And (Val(HM_Online_Version(2)) > Val(HM_Version(2)) Or
                               Val(HM_Online_Version(2)) = Val(HM_Version(2)) And Val(HM_Online_Version(3)) > Val(HM_Version(3))) Then
                                HM_Update = True
                                UpdateMessage = "Es steht eine neue Version zum Download bereit!" & vbCrLf &
                                                " " & vbCrLf & "Aktuelle Version: " & "V." & HM_Online_Version(1) & "." & HM_Online_Version(2) & " Build: " & HM_Online_Version(3) & vbCrLf &
                                                "Ihre Version: " & "V." & HM_Version(1) & "." & HM_Version(2) & " Build: " & HM_Version(3) & vbCrLf &
                                                " " & vbCrLf & "Möchten Sie jetzt ein Update durchführen?"
                            End If
                        Case Else
                            If Val(HM_Online_Version(1)) > Val(HM_Version(1)) Or
                               Val(HM_Online_Version(1)) = Val(HM_Version(1)) And Val(HM_Online_Version(2)) > Val(HM_Version(2)) Then
                                HM_Update = True
                                UpdateMessage = "Es steht eine neue Version zum Download bereit!" & vbCrLf &
                                                " " & vbCrLf & "Aktuelle Version: " & "V." & HM_Online_Version(1) & "." & HM_Online_Version(2) & vbCrLf &
                                                "Ihre Version: " & "V." & HM_Version(1) & "." & HM_Version(2) & vbCrLf &
                                                " " & vbCrLf & "Möchten Sie jetzt ein Update durchführen?"
                            End If
                    End Select

                    If HM_Update = True Then
                        If MsgBox(UpdateMessage, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                            ' The program is fetched by its assembly name from the web folder but
                            ' stored locally as FileZ, and it must reach Filesize bytes.
                            If Func_DateiDownload(AppPath, FileZ, UpdateWebURL, FileEXE, UpdateManual, Filesize) Then
                                If File.Exists(AppPath & "Update.bat") Then File.Delete(AppPath & "Update.bat")

                                ' AppPath is split after its first three characters, such as
                                ' "C:\", so the batch can quote the folder part, as in
                                ' C:\"Apps\Tool\"Tool.exe.
                                Dim Laufwerk As String = AppPath.Remove(3, AppPath.Length - 3)
                                Dim OrdnerPfad As String = AppPath.Remove(0, 3)
                                Dim writer As New StreamWriter(Laufwerk & OrdnerPfad & "update.bat", False)
                                writer.WriteLine("@echo off")
                                writer.WriteLine("echo starte Update bitte warten...")
                                ' ping localhost -n 5 waits about four seconds, which gives this
                                ' program time to exit before its file is renamed.
                                writer.WriteLine("ping localhost -n 5 >nul")
                                ' The running program is renamed to Update.done, the download
                                ' takes its name and is started, and the batch then deletes
                                ' itself. The next start finds Update.done through the UpdateDone
                                ' branch.
                                writer.WriteLine("ren " & Laufwerk & ControlChars.Quote & OrdnerPfad & ControlChars.Quote & FileH & " Update.done")
                                writer.WriteLine("ren " & Laufwerk & ControlChars.Quote & OrdnerPfad & ControlChars.Quote & FileZ & " " & FileH)
                                writer.WriteLine("start " & Laufwerk & ControlChars.Quote & OrdnerPfad & ControlChars.Quote & FileH)
                                writer.WriteLine("del " & Laufwerk & ControlChars.Quote & OrdnerPfad & ControlChars.Quote & "update.bat")
                                writer.Close()
                                Shell(Laufwerk & OrdnerPfad & "update.bat", vbMinimizedFocus)
                                Application.Exit()
                                ' The jump skips the final cleanup, which would otherwise delete
                                ' FileZ before the batch can rename it.
                                GoTo KeepUpdateFiles
                            Else
                                If File.Exists(AppPath & FileZ) Then File.Delete(AppPath & FileZ)
                                If File.Exists(AppPath & "version.txt") Then File.Delete(AppPath & "version.txt")
                                MsgBox("Achtung Fehler bei Update!", vbOKOnly Or MsgBoxStyle.Critical, "FehlerNr.1029")
                            End If
                        End If
                    Else
                        ' An automatic check stays silent when no newer version exists. Only a
                        ' manual check reports it.
                        If UpdateManual = True Then
                            MsgBox("Sie besitzen die aktuelle Version: " & Version & " Build: " & HM_Version(3) & vbCrLf &
                                   "Es ist kein Update für das " & NameMainApplication & " verfügbar!",
                                        vbOKOnly Or vbInformation, "Kein Update verfügbar")
                        End If
                    End If
                Else
                    If UpdateManual = True Then
                        MsgBox("Laden der Update Informationen fehlgeschlagen", vbOKOnly Or vbExclamation, "Update Fehler")
                    End If
                End If
            End If

        Catch ex As Exception
            Updatesuccess = False
            If UpdateManual = True Then MsgBox(ex.Message, vbOKOnly Or MsgBoxStyle.Exclamation, "FehlerNr.1030")
        End Try

        ' This cleanup runs for every path that gets here, including a declined update and a
        ' failed check.
        If File.Exists(AppPath & "version.txt") Then File.Delete(AppPath & "version.txt")
        If File.Exists(AppPath & FileZ) Then File.Delete(AppPath & FileZ)
        If File.Exists(AppPath & "Update.bat") Then File.Delete(AppPath & "Update.bat")

KeepUpdateFiles:
        Return Updatesuccess
    End Function
#End Region

    'TIMER Start
    Private Sub Timer1_Elapsed(sender As Object, e As Timers.ElapsedEventArgs) Handles Timer1.Elapsed

        ' While StartTimerIndex is below 5, each tick raises it and appends the matching
        ' ArrLBL_Daten_laden entry to the loading label, so that list needs entries up to index 5.
        ' When the index reaches 3, the drive tree is built, the start path is expanded and
        ' renaming is enabled.
        If StartTimerIndex < 5 Then
            StartTimerIndex += 1
            If StartTimerIndex = 3 Then
                LBL_Daten_laden.Visible = False
                TreeView()
                KnotenExpand()
                BTNumbenennen.Enabled = True
            End If
            LBL_Daten_laden.Text = LBL_Daten_laden.Text & vbNewLine & vbNewLine & ArrLBL_Daten_laden(StartTimerIndex)
        End If

        ' Blinker flips on every tick. While the preview is on, the two buttons switch between
        ' orange and the default look on each tick.
        If Blinker = False Then
            Blinker = True
        Else
            Blinker = False
        End If

        If CBvorschau.Checked Then
            If Blinker = False Then
                CBvorschau.BackColor = Color.Orange
                BTNumbenennen.BackColor = Color.Orange
            Else
                CBvorschau.BackColor = Color.Empty
                CBvorschau.UseVisualStyleBackColor = True
                BTNumbenennen.BackColor = Color.Empty
                BTNumbenennen.UseVisualStyleBackColor = True
            End If
        Else
            ' Without a preview, both buttons are held at the default look.
            CBvorschau.BackColor = Color.Empty
            CBvorschau.UseVisualStyleBackColor = True
            BTNumbenennen.BackColor = Color.Empty
            BTNumbenennen.UseVisualStyleBackColor = True
        End If
    End Sub

    ''' <summary>
    ''' Attaches balloon tooltips to the status strip and several controls. They appear after 2
    ''' seconds, stay up to 30 seconds, and also show while the form is inactive. The Auto-Step
    ''' texts use HM_AutoStep_Vorgabe as it is when this runs, so a later change does not reach
    ''' them.
    ''' </summary>
    Private Sub ToolTip()
        Dim tip As System.Windows.Forms.ToolTip = New System.Windows.Forms.ToolTip() With {
            .UseFading = True,
            .IsBalloon = True,
            .InitialDelay = 2000,
            .ReshowDelay = 2000,
            .AutoPopDelay = 30000,
            .ShowAlways = True
        }
        tip.SetToolTip(StatusStrip1, "Zeichen: Anzahl der Zeichen in der ersten TextBox" & vbNewLine & "Verzeichnis: Das ausgewählte Verzeichnis per Klick im Explorer öffnen")
        tip.SetToolTip(BTNreset, "Alle Eingabefelder werden zurückgesetzt")
        tip.SetToolTip(CBsetall, "immer alle Dateien eines Ordners auswählen")
        tip.SetToolTip(CBall, "alle Dateien eines Ordners auswählen")
        tip.SetToolTip(TBextension, "Filter für Dateierweiterungen z.B. avi oder avi;mkv;mov")
        tip.SetToolTip(CB_Auto_Step, "Schrittfolge angeben Zahl=RadioButton, s=Shift z.B. 1;9;s;s;10;5" & vbNewLine & "Standard Vorgabe " & HM_AutoStep_Vorgabe & " über Doppelklick aufrufbar")
        tip.SetToolTip(TB_Auto_Step, "Schrittfolge angeben Zahl=RadioButton, s=Shift z.B. 1;9;s;s;10;5" & vbNewLine & "Standard Vorgabe " & HM_AutoStep_Vorgabe & " über Doppelklick aufrufbar")
        tip.SetToolTip(CB_del_inpFolder, "Nach dem Umbenennen der Dateien wird der Quellordner und alle" & vbNewLine & "evtl. noch vorhandene Dateien im Quellordner gelöscht!")
    End Sub

    ''' <summary>
    ''' Fills ArrFolderLast with the subfolder names of the parent of AktuellerOrdner, which are
    ''' that folder and its siblings. Example: "D:\Filme\Neu" splits into three parts, the first two
    ''' rebuild "D:\Filme\", and its subfolders are listed. A path of two parts or fewer, such as
    ''' "D:\Filme", leaves the list empty. Errors are swallowed, so after a failure the list holds
    ''' only the names read before it.
    ''' </summary>
    Public Sub Ordnerliste(ByVal AktuellerOrdner)
        Try
            ' The list is cleared first, so it never keeps names from an earlier folder.
            ArrFolderLast.Clear()
            Dim LastDir() As String = Split(AktuellerOrdner, "\")
            Dim strFolderLast As String = Nothing
            If LastDir.Length > 2 Then
                For VTMP = 0 To LastDir.Length - 2
                    strFolderLast = strFolderLast & LastDir(VTMP) & "\"
                Next

                Dim di As New IO.DirectoryInfo(strFolderLast)
                For Each Unterordner As IO.DirectoryInfo In di.GetDirectories()
                    ArrFolderLast.Add(Unterordner.Name)
                Next
            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Disposes the designer's components only when called through Dispose rather than from a
    ''' finalizer. The base class is disposed in Finally even if that step throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
