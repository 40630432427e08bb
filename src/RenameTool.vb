Option Strict Off
Imports System.IO                               ' Microsoft Namespace System.IO für die Klasse DirectoryInfo einbinden
Imports System.Xml                              ' Microsoft Namespace für XML-Datenverarbeitung einbinden
Imports System.Timers                           ' Microsoft Namespace für Timer


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RenameTool
    Inherits System.Windows.Forms.Form

    Dim QuellOrdner As String
    Dim OrdnerName As String
    Dim prevOrdnerName As String

    Dim ApplicationName As String = "Rename-Tool"
    ''' <summary>
    ''' The name starts with a backslash while AppPath already ends with one, so the joined path
    ''' holds two backslashes in a row. Reading, writing and deleting all build it the same way, so
    ''' they reach the same file.
    ''' </summary>
    Dim SettingFileName As String = "\RTSettings.xml"
    Dim StartTimerIndex As Integer = 0
    Dim Blinker As Boolean

    Dim HMCBall As Boolean                  ' Hilfsmerker des CheckBox All
    Dim HM_User_Settings As Boolean         ' Hilfsmerker für Einstellungen
    Dim HM_Ren_Error As Boolean = False
    Dim HM_No_File As Boolean = False       ' Hilfsmerk.: Keine Datei in Dir. vorhanden!
    Dim HM_AutoStep_Vorgabe As String       ' Hilfsmerker Vorgabe für Nummernkreis
    Dim HM_TBInput_Vorgabe As String        ' Hilfsmerker der Vorgabe TBInput
    Dim SchleifenZaehler As Integer = 0     ' Durchlaufzähler für Kodierungsstring

    Dim VorschauArrVor As New ArrayList     ' Vorschauarray neue Namen
    Dim VorschauArrTemp As New ArrayList    ' Temp-Array
    Dim VorschauArrNach As New ArrayList    ' Vorschauarray alte Namen
    Dim ArrFilename As New ArrayList        ' Temp-Array Dateinamen
    Dim ArrFilenameVorschau As New ArrayList ' Temp-Array Name aktuell
    Dim ArrFolderLast As New ArrayList      ' letztes Verzeichnis für den Start
    Dim ArrFileExtension() As String        ' F-Ext. in Array zwischenspeichern
    Dim ArrStepNr() As String               ' Nr. des ArrStepFilter - Intervalls, X-Nr.St=Startnummer/Y-Nr.St=autom. Schrtt
    Dim SettingVorgabe(,,) As Array         ' Array für Werte Settingvorgabe
    ''' <summary>
    ''' The declared bound 5 is the upper index, giving six entries.
    ''' </summary>
    Dim ArrLBL_Daten_laden(5) As String     ' Array für Vorgabewerte für Laden Daten
    Dim AppPath As String = My.Application.Info.DirectoryPath & "\"
    ''' <summary>
    ''' The start folder begins as the program folder, with the trailing backslash included.
    ''' </summary>
    Dim StartUpPath As String = AppPath     ' Merker Startverzeichnis
    Dim WebURL As String = If(Environment.GetEnvironmentVariable("RENAMETOOL_UPDATE_URL"), "https://update.renvenor.de/rename/")
    Dim UpdateFileSizeEXE As Integer = 231000

    ''' <summary>
    ''' Only Major and Minor go into Version; Build is shown separately. For example, version 1.2
    ''' build 34 gives "V.1.2" and " (Build: 34)".
    ''' </summary>
    Public Version As String = "V." & My.Application.Info.Version.Major.ToString & "." & _
                                  My.Application.Info.Version.Minor.ToString
    Public Build As String = " (Build: " & My.Application.Info.Version.Build.ToString & ")"
    Dim Path() As String
    Dim SplittPath As Integer

    Private components As System.ComponentModel.IContainer

    Friend WithEvents NumUDnrpos As System.Windows.Forms.NumericUpDown
    Friend WithEvents LBLposition2 As System.Windows.Forms.Label
    Friend WithEvents LBLnummer As System.Windows.Forms.Label
    Friend WithEvents NumUDnrstart As System.Windows.Forms.NumericUpDown
    Friend WithEvents CBdelall As System.Windows.Forms.CheckBox
    Friend WithEvents CBfileExt As System.Windows.Forms.CheckBox
    Friend WithEvents RB11 As System.Windows.Forms.RadioButton
    Friend WithEvents LBLfilenametxt As System.Windows.Forms.Label
    Friend WithEvents RB9 As System.Windows.Forms.RadioButton
    Friend WithEvents TBzeichenfolge As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RB12 As System.Windows.Forms.RadioButton
    Friend WithEvents LBLdirname As System.Windows.Forms.Label
    Friend WithEvents TBfilenameTXT As System.Windows.Forms.TextBox
    Friend WithEvents LBLfilenametxt2 As System.Windows.Forms.Label
    Friend WithEvents BTNupper As System.Windows.Forms.Button
    Friend WithEvents CBmoveTo As System.Windows.Forms.CheckBox
    Friend WithEvents BTNmoveToDir As System.Windows.Forms.Button
    Friend WithEvents TBmoveToDir As System.Windows.Forms.TextBox
    Friend WithEvents TSSLzeichen As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSLdateien As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TBautoformatE As System.Windows.Forms.TextBox
    Friend WithEvents TBautoformatS As System.Windows.Forms.TextBox
    Friend WithEvents TBautoformatT1 As System.Windows.Forms.TextBox
    Friend WithEvents LBLautoformat1 As System.Windows.Forms.Label
    Friend WithEvents RB5 As System.Windows.Forms.RadioButton
    Friend WithEvents TBautoformatT2 As System.Windows.Forms.TextBox
    Friend WithEvents LBLautoformat3 As System.Windows.Forms.Label
    Friend WithEvents LBLautoformat2 As System.Windows.Forms.Label
    Friend WithEvents LBLautoformat4 As System.Windows.Forms.Label
    Friend WithEvents CBfNull As System.Windows.Forms.CheckBox
    Friend WithEvents BTN_User_Settings As System.Windows.Forms.Button
    Friend WithEvents TB_Auto_Step As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuTV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CB_Auto_Step As System.Windows.Forms.CheckBox
    Friend WithEvents CB_del_inpFolder As System.Windows.Forms.CheckBox
    Friend WithEvents LBL_Daten_laden As System.Windows.Forms.Label
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CB_ProperCase As System.Windows.Forms.CheckBox
    Friend WithEvents CB_FileExt_UpLow As System.Windows.Forms.CheckBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub RenameTool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title is built from the name, the version and the build text, for example
        ' "Rename-Tool BETA V.1.2 (Build: 34)" followed by the fixed suffix.
        Me.Text = ApplicationName & " BETA " & Version & Build & " by Renvenor"
        Me.Cursor = Cursors.WaitCursor
        ' Renaming stays disabled from start until another part of the form enables it.
        BTNumbenennen.Enabled = False
        ResetEingabe()
        ' ResetEingabe runs first so every field has its default value. The saved user settings
        ' then overwrite those defaults, and only when the settings file exists.
        If File.Exists(AppPath & SettingFileName) Then XMLReader()      ' Userdaten laden
        ' AppPath always ends with a backslash, so the split yields an empty last element, for
        ' example "C:\Tools\" gives {"C:", "Tools", ""}.
        Path = StartUpPath.Split("\"c)
        ToolTip()
        ' The presence of a marker file next to the program triggers this call. It passes no URL
        ' and a size of 0, unlike the update button, which passes WebURL and UpdateFileSizeEXE.
        If File.Exists(AppPath & "Update.done") = True Then
            Func_PRGUpdate(Nothing, True, True, 0)
        End If
        LBvorschau.Hide()
        ' Laden der Labeltexte- Daten laden
        ArrLBL_Daten_laden(1) = "- Laufwerke werden gesucht"
        ArrLBL_Daten_laden(2) = "- Ordner werden geladen"
    End Sub

#Region "Aktionen"
    ' ========= Programm Beenden ============================================================
    Private Sub BTNexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNexit.Click
        ' Closing the form this way raises the usual closing events.
        Me.Close()
    End Sub

    ' ========= Infobox anzeigen  ===========================================================
    Private Sub BTNinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNinfo.Click
        AboutBox.Show() 'Infobox (AboutBox) anzeigen
    End Sub

    ' ========= Button für das Verschieben in einen anderen Ordner ==========================
    Private Sub BTNmoveToDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNmoveToDir.Click
        Dim FolderBrowser As New FolderBrowserDialog()
        FolderBrowser.Description = "Bitte geben Sie den Speicher-Ordner an"
        FolderBrowser.ShowNewFolderButton = True
        ' The dialog opens at the current source folder, if one has been chosen.
        FolderBrowser.SelectedPath = QuellOrdner
        If FolderBrowser.ShowDialog() = DialogResult.OK Then 'Anzeige des Dialogs und abfragen ob OK geklickt
            ' A separator is appended so the target text always ends with a backslash. A drive
            ' root such as "C:\" already ends with one and then gets two.
            TBmoveToDir.Text = FolderBrowser.SelectedPath & "\"
        End If
        ' Dispose runs after both OK and Cancel, because the dialog is released whatever the
        ' result.
        FolderBrowser.Dispose()
    End Sub

    ' ========= Umbenennung ausführen. =================================================
    ' ========= Zuerst nochmal Vorschau deaktivieren, dann ausführen ==
    Private Sub BTNumbenennen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNumbenennen.Click
        ' Setting Checked to False raises CBvorschau's CheckedChanged event at once, so its
        ' handler finishes before StartRename begins.
        If CBvorschau.Checked = True Then
            CBvorschau.Checked = False
        End If
        StartRename()
    End Sub

    ' ========= Reset Eingaben =========================================================
    Private Sub BTNreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNreset.Click
        ' Without saved settings there is nothing to choose between, so no question is asked.
        ' Answering Yes loads defaults first and then the saved settings over them; No keeps only
        ' the defaults.
        If HM_User_Settings = True Then
            Dim Frage As Integer = MsgBox("Auf Benutzer Vorgabe zurücksetzen? <JA>" & vbNewLine & _
                                          "Auf Standard Vorgabe zurücksetzen? <NEIN>", _
                                          MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Vorgabe wählen")
            If Frage = MsgBoxResult.Yes Then
                ResetEingabe()
                XMLReader()
            Else
                ResetEingabe()
            End If
        Else
            ResetEingabe()
        End If
    End Sub

    ' ========= Programm Updaten ========================================================
    Private Sub BTNupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNupdate.Click
        Func_PRGUpdate(WebURL, True, False, UpdateFileSizeEXE)
    End Sub

    ' ========= Hochzählung anwenden =====================================================
    Private Sub BTNupper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNupper.Click
        Shift()
    End Sub

    ' ========= Button User Settings (Einstellungen) =====================================
    Private Sub BTN_User_Settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_User_Settings.Click
        ' Yes saves, No removes the settings after a second confirmation, and Cancel changes
        ' nothing. When no settings exist yet, the current values are saved without asking.
        If HM_User_Settings = True Then
            Dim Frage As Integer = MsgBox("Soll die neue Vorgabe gespeichert werden? <JA>" & vbNewLine & "Soll die Vorgabe entfernt werden? <NEIN>",
                                          MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Vorgabe bearbeiten")
            If Frage = MsgBoxResult.Yes Then
                XMLWriter()
            ElseIf Frage = MsgBoxResult.No Then
                Dim Frage2 As Integer = MsgBox("Die Einstellungen werden gelöscht, sind Sie sicher?", _
                                               MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Vorgabe entfernen?")
                If Frage2 = MsgBoxResult.Yes Then
                    If File.Exists(AppPath & SettingFileName) Then File.Delete(AppPath & SettingFileName)   ' löschen der aktuellen Vorgabedatei
                    ' The file is checked again after deleting it. HM_User_Settings is cleared
                    ' only when the file is really gone, so a failed delete keeps the flag and the
                    ' reset question.
                    If File.Exists(AppPath & SettingFileName) Then
                        MsgBox("Settings konnten nicht entfernt werden!", _
                               MsgBoxStyle.Critical, "FehlerNr.1031")
                    Else
                        HM_User_Settings = False
                    End If
                End If
            End If
        Else
            XMLWriter()
        End If
    End Sub
#End Region

#Region "CheckBoxes"
    ' ========= Alle auswählen / Keinen auswählen ======================================
    Private Sub CBall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBall.CheckedChanged
        If CBall.Checked Then                   ' if Checked execute
            ' HMCBall is true only while the loop below selects the entries and is set back to
            ' False right after it.
            HMCBall = True                      ' Hilfsmerker des CheckBox All setzen
            For i = 0 To LBFiles.Items.Count - 1 ' Schleife von 0 bis Anzahl LBFiles Einträge
                LBFiles.SetSelected(i, True)       '  Liste LBFiles alle Einträge selecktieren
            Next                                   '  und den nächsten bis zur Anzahl der Einträge in der LBFiles
            ' The caption flips to the opposite action, so the checkbox always offers what the
            ' next click will do.
            CBall.Text = "&Keinen Auswählen"           '   Text im Button ändern zum Deselektieren
            CBall.TextAlign = ContentAlignment.MiddleRight
            HMCBall = False
        Else                                    ' sonst wenn unchecked 
            For i = 0 To LBFiles.Items.Count - 1 'Schleife von 0 bis Anzahl LBFiles Einträge
                LBFiles.SetSelected(i, False)      '  Liste LBFiles alle Einträge löschen
            Next                                   '  und den nächsten bis zur Anzahl der Einträge in der LBFiles
            ' Unchecking CBall also unchecks CBsetall, and checking CBsetall checks CBall. The two
            ' handlers do not call each other endlessly because each one only sets the other box
            ' when its value would change.
            If CBsetall.Checked Then            ' Wenn CB_setall angekreuzt
                CBsetall.Checked = False            ' dann soll diese enfernt werden
            End If
            CBall.Text = "     &Alle Auswählen"    ' Text im Button ändern zum Selektieren
            CBall.TextAlign = ContentAlignment.MiddleCenter
        End If
    End Sub

    ' ========= Automatisches Schritt einstellen - prüfen ob F-Lösch. = nein? wenn ja, dann =
    ' ========= ausschalten, da sonst evtl. Probleme wäre CB F-Löschen = deaktivieren ==
    Private Sub CB_Auto_Step_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Auto_Step.CheckedChanged
        ' Deleting the input folder is switched off when automatic steps are turned on. Only this
        ' direction is enforced here.
        If CB_Auto_Step.Checked = True And CB_del_inpFolder.Checked = True Then
            CB_del_inpFolder.Checked = False
        End If
    End Sub

    Private Sub CB_del_inpFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_del_inpFolder.CheckedChanged
    End Sub


    ' ========= CBfNull checked - automatisch Füllzeichen auf Zahlen stellen =============
    Private Sub CBfNull_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBfNull.CheckedChanged
        If CBfNull.Checked = True Then
            ' Unchecking CBfNull leaves RB4 selected; only checking changes the radio button.
            RB4.Checked = True
        End If
    End Sub

    ' ========= CBdelall checked ==========================================================
    ' ========= selektiert automatisch den Löschen-Radiobutton (RB3) und setzt die ========
    ' ========= Checkbox für die Dateiendung ============================================== 
    Private Sub CBdelall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBdelall.CheckedChanged
        ' Unchecking also unchecks and disables CBfileExt, so after this handler CBfileExt is
        ' enabled only while CBdelall is checked. RB3 stays selected after unchecking.
        If CBdelall.Checked = True Then                         ' Wenn CBdelall angeklickt
            RB3.Checked = True                                  '   Radiobutton 3 auswählen
            CBfileExt.Checked = True                            '   Keine Dateiendung generell
            CBfileExt.Enabled = True '   anwählen und freigeben
            NumUDlang.Enabled = False                           '   Feld für Länge wird gesperrt.
        Else                                                    ' Ansonsten wieder aktivieren
            CBfileExt.Checked = False
            CBfileExt.Enabled = False
            NumUDlang.Enabled = True
        End If
    End Sub

    ' ========= Wert für Kodierung invertieren ============================================
    Private Sub CBinv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBinv.CheckedChanged
        ' Both branches select RB8, so changing the direction always switches to the umlaut
        ' option. Here only the label texts show which way the conversion runs.
        If CBinv.Checked = True Then    ' Wenn invertiert true dann 
            RB8.Checked = True
            CBkae.Text = "ae <- ä"        ' ersetzt den Wert ä mit ae
            CBkoe.Text = "oe <- ö"        ' ersetzt den Wert ö mit oe
            CBkue.Text = "ue <- ü"        ' ersetzt den Wert ü mit ue
            CBAe.Text = "Ae <- Ä"        ' ersetzt den Wert Ä mit Ae
            CBOe.Text = "Oe <- Ö"        ' ersetzt den Wert Ö mit Oe
            CBUe.Text = "Ue <- Ü"        ' ersetzt den Wert Ü mit Ue
        Else                        ' wenn Checkbox unchecked ist
            RB8.Checked = True        ' Radiobutton 8 auswählen
            CBkae.Text = "ae -> ä"        ' ersetzt den Wert ae mit ä (Normal)
            CBkoe.Text = "oe -> ö"        ' ersetzt den Wert oe mit ö (Normal)
            CBkue.Text = "ue -> ü"        ' ersetzt den Wert ue mit ü (Normal)
            CBAe.Text = "Ae -> Ä"        ' ersetzt den Wert Ae mit Ä (Normal)
            CBOe.Text = "Oe -> Ö"        ' ersetzt den Wert Oe mit Ö (Normal)
            CBUe.Text = "Ue -> Ü"        ' ersetzt den Wert Ue mit Ü (Normal)
        End If
    End Sub
    ' ========= Checkbox für das Verschieben in einen anderen Ordner ======================
    Private Sub CBmoveTo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBmoveTo.CheckedChanged
        If CBmoveTo.Checked Then                                            ' Wenn dieses geprüft ist,
            CB_del_inpFolder.Visible = True                                 '   wird Feature sichtbar geschaltet,
        Else                                                                ' anderenfall
            ' The box is unchecked before it is hidden so that a hidden option never stays active
            ' for the move.
            CB_del_inpFolder.Checked = False                                '   Ordner löschung deaktivieren
            CB_del_inpFolder.Visible = False                                '   und das Feature unsichtbar machen.
        End If
    End Sub

    ' ========= Quellordner Vorschau alle Umbenennen auswählen =============================
    Private Sub CBsetall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBsetall.CheckedChanged
        ' A check for all files makes sense only with every entry selected, so CBall is forced on
        ' here.
        If CBsetall.Checked = True Then             ' wenn CBsetall gesetzt ist
            If CBall.Checked = False Then           ' und AllCB off ist
                CBall.Checked = True                ' soll es gesetzt werden
            End If
        End If
    End Sub
#End Region

End Class
