' Loads and saves the rename form's inputs in an XML settings file, and builds new file names for
' four rename modes. XMLReader walks the attributes of the file at AppPath & SettingFileName and
' copies each known value into its control. XMLWriter writes the same controls back as attributes
' of one element. Both methods set HM_User_Settings. Func_RB01, Func_RB03, Func_RB04 and Func_RB05
' each take a file name and extension, read their options straight from the form's controls and
' return the new name; on some failures they set the ByRef HM_Error flag. Func_RB04 also advances
' a ByRef counter that the caller keeps across the files of one run.
Imports System.IO
Imports System.Xml
Imports System.Text


Partial Public Class RenameTool
    Inherits System.Windows.Forms.Form

#Region "XML"
    'Read XML
    Private Sub XMLReader()
        ' Fills the form from the settings file. Attributes are matched by name, so their order in
        ' the file only matters where one case reads a control that another case sets. Unknown
        ' names are ignored.
        Dim xmlReader As System.Xml.XmlTextReader = Nothing
        Try
            xmlReader = New System.Xml.XmlTextReader(AppPath & SettingFileName)
            ' With no resolver, the reader does not fetch external resources such as DTDs or
            ' entities named in the file.
            xmlReader.XmlResolver = Nothing
            While xmlReader.Read
                Select Case xmlReader.NodeType
                    Case Xml.XmlNodeType.Element
                        ' Only attributes are read, so element names are never checked. XMLWriter
                        ' puts every value on its single root element.
                        If xmlReader.AttributeCount > 0 Then
                            While xmlReader.MoveToNextAttribute
                                ' Each attribute has its own Try, so one bad value does not stop
                                ' the attributes after it from loading.
                                Try
                                    Select Case xmlReader.Name
                                        Case "CB_Alles_Auswählen"
                                            ' VB converts the text to Boolean, so "True" and
                                            ' "False" load. Any other text throws and is caught
                                            ' below.
                                            CBsetall.Checked = xmlReader.Value

                                        Case "CB_Auto_Step"
                                            CB_Auto_Step.Checked = xmlReader.Value

                                        Case "TB_Auto_Step"
                                            ' Comparing a String with Nothing using = treats
                                            ' Nothing as the empty string, so an empty attribute
                                            ' leaves the control's current text in place.
                                            If Not xmlReader.Value = Nothing Then
                                                HM_AutoStep_Vorgabe = xmlReader.Value
                                            End If
                                            ' This reads CB_Auto_Step, which is only loaded
                                            ' already if that attribute came earlier; XMLWriter
                                            ' writes CB_Auto_Step before TB_Auto_Step. The value
                                            ' is kept in HM_AutoStep_Vorgabe either way.
                                            If CB_Auto_Step.Checked = True Then
                                                TB_Auto_Step.Text = HM_AutoStep_Vorgabe
                                            End If

                                        Case "TB_Input"
                                            If Not xmlReader.Value = Nothing Then
                                                TBInput.Text = xmlReader.Value
                                            End If

                                        Case "TB_Output"
                                            If Not xmlReader.Value = Nothing Then
                                                TBoutput.Text = xmlReader.Value
                                            End If

                                        Case "TB_Zeichen"
                                            If Not xmlReader.Value = Nothing Then
                                                TBzeichen.Text = xmlReader.Value
                                            End If


                                        Case "NumUD_Pos"
                                            ' The text converts to Decimal. A value outside the
                                            ' control's Minimum and Maximum throws
                                            ' ArgumentOutOfRangeException, which lands in the
                                            ' Catch below.
                                            NumUDnrpos.Value = xmlReader.Value

                                        Case "Num_UD_Start"
                                            NumUDnrstart.Value = xmlReader.Value

                                        Case "Num_UD_Lang"
                                            NumUDlang.Value = xmlReader.Value


                                        Case "CB_DEL_All"
                                            CBdelall.Checked = xmlReader.Value


                                        Case "CB_File_Ext"
                                            CBfileExt.Checked = xmlReader.Value

                                        ' This sets the same control as Num_UD_Start, and
                                        ' Num_UD_Nr_Position sets the same control as NumUD_Pos,
                                        ' so the attribute read last wins. XMLWriter writes equal
                                        ' values to both names.
                                        Case "Num_UD_Nr_Start"
                                            NumUDnrstart.Value = xmlReader.Value

                                        Case "Num_UD_Nr_Position"
                                            NumUDnrpos.Value = xmlReader.Value

                                        Case "CB_F_Null"
                                            CBfNull.Checked = xmlReader.Value

                                        Case "TB_AutoFormatT1"
                                            If Not xmlReader.Value = Nothing Then
                                                TBautoformatT1.Text = xmlReader.Value
                                            End If

                                        Case "TB_AutoFormatT2"
                                            If Not xmlReader.Value = Nothing Then
                                                TBautoformatT2.Text = xmlReader.Value
                                            End If

                                        Case "TB_AutoFormatS"
                                            If Not xmlReader.Value = Nothing Then
                                                TBautoformatS.Text = xmlReader.Value
                                            End If

                                        Case "TB_AutoFormatE"
                                            If Not xmlReader.Value = Nothing Then
                                                TBautoformatE.Text = xmlReader.Value
                                            End If


                                        Case "TB_Zeichenfolge"
                                            If Not xmlReader.Value = Nothing Then
                                                TBzeichenfolge.Text = xmlReader.Value
                                            End If


                                        Case "TB_FilenameTXT"
                                            If Not xmlReader.Value = Nothing Then
                                                TBfilenameTXT.Text = xmlReader.Value
                                            End If

                                        Case "TB_MoveToDir"
                                            If Not xmlReader.Value = Nothing Then
                                                TBmoveToDir.Text = xmlReader.Value
                                            End If

                                        Case "StartOrdner"
                                            ' A folder that no longer exists is skipped, so
                                            ' StartUpPath keeps its previous value.
                                            If IO.Directory.Exists(xmlReader.Value) = True Then
                                                StartUpPath = xmlReader.Value
                                            End If

                                        Case "RB_Index"
                                            ' CInt throws on non-numeric text, which is caught
                                            ' below like any other bad value.
                                            SetRadioButton(CInt(xmlReader.Value))


                                        Case "CB_FileExt_UpLow"
                                            CB_FileExt_UpLow.Checked = xmlReader.Value

                                        Case "CB_ProperCase"
                                            CB_ProperCase.Checked = xmlReader.Value
                                        Case "CB_del_inpFolder"
                                            CB_del_inpFolder.Checked = xmlReader.Value
                                        Case "CB_MoveToDir"
                                            CBmoveTo.Checked = xmlReader.Value
                                        Case "TB_File_Ext"
                                            If Not xmlReader.Value = Nothing Then
                                                TBextension.Text = xmlReader.Value
                                            End If

                                    End Select

                                    ' This runs after every attribute, including unknown ones, so
                                    ' one later attribute that loads sets the flag back to True
                                    ' after an earlier failure.
                                    HM_User_Settings = True

                                Catch ex As Exception
                                    ' After the message and the reset, reading goes on with the
                                    ' next attribute, so later values still land on the reset
                                    ' controls.
                                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "FehlerNr.1013")
                                    ResetEingabe()
                                    HM_User_Settings = False

                                End Try
                            End While
                        End If

                End Select
            End While
            ' The reader is closed here on a normal end. The Catch below handles a missing file as
            ' well as one that fails to parse.
            xmlReader.Close()
            xmlReader = Nothing
        Catch
            ' A file that does not parse is closed too.
            If xmlReader IsNot Nothing Then xmlReader.Close()
            HM_User_Settings = False
            ResetEingabe()

        End Try
    End Sub
    ''' <summary>
    ''' Saves the current control values as attributes of one root element, in UTF-16 with
    ''' four-space indentation. It reports the outcome in a message box and sets HM_User_Settings
    ''' only when the file exists after writing.
    ''' </summary>
    Private Sub XMLWriter()
        Dim AuswahlRB As Integer
        Try
            ' The number written as RB_Index is whatever AuswahlRB holds after this call.
            ' XMLReader passes it to SetRadioButton.
            RadioButtonAuswerten(AuswahlRB)
            ' An XmlTextWriter opened on a path creates the file, replacing any existing settings
            ' file.
            Dim xmlWriter As XmlTextWriter = New XmlTextWriter(AppPath & SettingFileName, New UnicodeEncoding())
            xmlWriter.Formatting = Formatting.Indented
            xmlWriter.Indentation = 4
            xmlWriter.WriteStartDocument()
            xmlWriter.WriteStartElement(ApplicationName & "-Settings")
            ' ATTRIBUTS 

            xmlWriter.WriteAttributeString("CB_Alles_Auswählen", CBsetall.Checked)
            ' CB_Auto_Step must come before TB_Auto_Step, because XMLReader shows the step text
            ' only when the check box is already loaded.
            xmlWriter.WriteAttributeString("CB_Auto_Step", CB_Auto_Step.Checked)
            xmlWriter.WriteAttributeString("TB_Auto_Step", TB_Auto_Step.Text)

            xmlWriter.WriteAttributeString("TB_Input", TBInput.Text)
            xmlWriter.WriteAttributeString("TB_Output", TBoutput.Text)
            xmlWriter.WriteAttributeString("TB_Zeichen", TBzeichen.Text)
            ' Booleans and Decimals become text through VB conversion, and XMLReader converts them
            ' back the same way.
            xmlWriter.WriteAttributeString("NumUD_Pos", NumUDnrpos.Value)
            xmlWriter.WriteAttributeString("Num_UD_Start", NumUDnrstart.Value)
            xmlWriter.WriteAttributeString("Num_UD_Lang", NumUDlang.Value)
            xmlWriter.WriteAttributeString("CB_DEL_All", CBdelall.Checked)
            xmlWriter.WriteAttributeString("CB_File_Ext", CBfileExt.Checked)
            xmlWriter.WriteAttributeString("Num_UD_Nr_Start", NumUDnrstart.Value)
            xmlWriter.WriteAttributeString("Num_UD_Nr_Position", NumUDnrpos.Value)
            xmlWriter.WriteAttributeString("CB_F_Null", CBfNull.Checked)
            xmlWriter.WriteAttributeString("TB_AutoFormatT1", TBautoformatT1.Text)
            xmlWriter.WriteAttributeString("TB_AutoFormatT2", TBautoformatT2.Text)
            xmlWriter.WriteAttributeString("TB_AutoFormatS", TBautoformatS.Text)
            xmlWriter.WriteAttributeString("TB_AutoFormatE", TBautoformatE.Text)
            xmlWriter.WriteAttributeString("TB_Zeichenfolge", TBzeichenfolge.Text)
            xmlWriter.WriteAttributeString("TB_FilenameTXT", TBfilenameTXT.Text)
            xmlWriter.WriteAttributeString("TB_MoveToDir", TBmoveToDir.Text)
            ' The folder is saved with a trailing backslash. XMLReader accepts it only if
            ' Directory.Exists finds it.
            xmlWriter.WriteAttributeString("StartOrdner", QuellOrdner & "\")
            xmlWriter.WriteAttributeString("RB_Index", AuswahlRB)
            xmlWriter.WriteAttributeString("CB_del_inpFolder", CB_del_inpFolder.Checked)
            xmlWriter.WriteAttributeString("CB_FileExt_UpLow", CB_FileExt_UpLow.Checked)
            xmlWriter.WriteAttributeString("CB_ProperCase", CB_ProperCase.Checked)
            xmlWriter.WriteAttributeString("CB_MoveToDir", CBmoveTo.Checked)
            xmlWriter.WriteAttributeString("TB_File_Ext", TBextension.Text)
            xmlWriter.WriteEndElement()
            xmlWriter.Close()
            ' The file is checked only after Close, once it has been written out.
            If Not IO.File.Exists(AppPath & SettingFileName) Then
                MsgBox("Vorgaben nicht gespeichert", MsgBoxStyle.Critical, "FehlerNr.1014")
            Else
                MsgBox("Vorgaben gespeichert", MsgBoxStyle.Information, "OK")
                HM_User_Settings = True
            End If
        Catch
            ' Any exception from opening or writing ends up here. HM_User_Settings is then left as
            ' it was.
            MsgBox("Vorgaben nicht gespeichert", MsgBoxStyle.Critical, "FehlerNr.1025")
        End Try
    End Sub
#End Region

#Region "suchen und woraus machen RB01"
    ''' <summary>
    ''' Search and replace, all case-sensitive. A colon in the input box splits it into several
    ''' search texts. If the output box also has colons, its pieces are paired with them by
    ''' position; otherwise every search text is replaced by the whole output text.
    ''' </summary>
    Public Function Func_RB01(ByVal Filename As String, ByVal FileExtension As String, ByRef HM_Error As Boolean) As String
        Dim Func_RB01_result As String = Nothing

        If (TBInput.Text.Contains(":") = True) Then
            Dim InputArray As String()
            InputArray = TBInput.Text.Split(":"c)
            If TBoutput.Text.Contains(":") = True Then
                Dim OutPutArray As String()
                OutPutArray = TBoutput.Text.Split(":"c)
                ' When the piece counts differ, nothing is replaced, the result stays Nothing and
                ' HM_Error is not set.
                If InputArray.Length = OutPutArray.Length And OutPutArray.Length > 0 Then
                    For Count = 0 To OutPutArray.Length - 1
                        ' Replacements run in order on the already changed name, so a later pair
                        ' can match text an earlier one produced. For example, input "a:b" and
                        ' output "b:c" turn "ab" into "bb" and then "cc".
                        If InputArray(Count) <> "" Then Filename = Filename.Replace(InputArray(Count), OutPutArray(Count))
                    Next
                    Func_RB01_result = Filename
                End If
            Else
                ' An output without a colon replaces every input piece with the same text. Empty
                ' pieces, such as the one after a trailing colon, replace nothing.
                For Count = 0 To InputArray.Length - 1
                    If InputArray(Count) <> "" Then Filename = Filename.Replace(InputArray(Count), TBoutput.Text)
                Next
                Func_RB01_result = Filename
            End If
        Else
            ' String.Replace throws ArgumentException for an empty search text, so EditFileName stops
            ' at an empty input box before this.
            Func_RB01_result = Filename.Replace(TBInput.Text, TBoutput.Text)
        End If
        Func_RB01 = Func_RB01_result
    End Function
#End Region

#Region "löschen bis Ende RB03"
    ''' <summary>
    ''' Deletes characters from the name. With CBdelall it cuts everything from position NumUDstart
    ''' to the end and can add the extension back. Otherwise it removes NumUDlang characters
    ''' starting at NumUDstart. A name that is too short gives a message, HM_Error = True and
    ''' Nothing.
    ''' </summary>
    Public Function Func_RB03(ByVal Filename As String, ByVal FileExtension As String, ByRef HM_Error As Boolean) As String
        If CBdelall.Checked = True Then
            ' At least one character must be cut. For example, "Holiday2020" with start 7 becomes
            ' Remove(7, 4), which is "Holiday".
            If Filename.Length <= NumUDstart.Value Then
                MsgBox("Dateiname ist zu kurz", MsgBoxStyle.Critical, "FehlerNr.1015")
                HM_Error = True
                Return Nothing
            End If
            If CBfileExt.Checked = True Then
                ' A dot and FileExtension are appended after the cut.
                Return Filename.Remove(Convert.ToInt32(NumUDstart.Value), Convert.ToInt32(Filename.Length - NumUDstart.Value)) & "." & FileExtension
            Else
                Return Filename.Remove(Convert.ToInt32(NumUDstart.Value), Convert.ToInt32(Filename.Length - NumUDstart.Value))
            End If
        Else
            ' At least one character must remain after the removed range. For example, "abcdef"
            ' with start 1 and length 2 passes (6 > 3) and becomes "adef".
            If Filename.Length <= NumUDstart.Value + NumUDlang.Value Then
                MsgBox("Dateiname ist zu kurz", MsgBoxStyle.Critical, "FehlerNr.1016")
                HM_Error = True
                Return Nothing
            End If
            Return Filename.Remove(Convert.ToInt32(NumUDstart.Value), Convert.ToInt32(NumUDlang.Value))
        End If
    End Function
#End Region

#Region "nummerieren RB04"
    ''' <summary>
    ''' Inserts a running number into the name at position NumUDnrpos. The number is NumUDnrstart
    ''' plus the caller's counter, which goes up by one after each call, so the first file gets the
    ''' start value.
    ''' </summary>
    Public Function Func_RB04(ByVal Filename As String, ByVal FileExtension As String, ByRef SchleifenZaehler As Integer, ByRef HM_Error As Boolean) As String
        Dim Func_RB04_result As String
        ' A position equal to the name's length is allowed and appends the number at the end.
        If NumUDnrpos.Value > Filename.Length Then
            MsgBox("Dateiname ist zu kurz", MsgBoxStyle.Critical, "FehlerNr.1017")
            HM_Error = True
            Return Nothing
        End If
        Dim Nummer As String = Nothing
        If CBfNull.Checked = True Then
            Dim foreNull As String = Nothing
            ' The padding width is the digit count of the selected item count minus one. With 12
            ' selected files, 11 has two digits, so the format is "00".
            Dim ListCount As String = LBFiles.SelectedItems.Count - 1
            ListCount = ListCount.Length
            If ListCount > 0 Then
                For FnullSchleife As Integer = 1 To CInt(ListCount)
                    foreNull &= "0"
                Next FnullSchleife
            End If
            ' Format pads but never cuts. With start 5 and 10 files the width is one digit, so the
            ' numbers run from "5" to "14".
            Nummer = Format(NumUDnrstart.Value + SchleifenZaehler, foreNull)

        Else
            Nummer = NumUDnrstart.Value + SchleifenZaehler
        End If
        Func_RB04_result = Filename.Insert(Convert.ToInt32(NumUDnrpos.Value), Nummer)
        ' The counter is ByRef, so the caller must pass the same variable for every file in a run.
        SchleifenZaehler += 1
        Func_RB04 = Func_RB04_result
    End Function
#End Region

#Region "autoformat RB05"

    ''' <summary>
    ''' Looks for a code of digit pairs in the name and rewrites it with the S and E texts. It then
    ''' places T1 before the code and T2 after it. Names with spaces or hyphens are handled word by
    ''' word. A name with neither is split at the first letter of the S text.
    ''' </summary>
    Public Function Func_RB05(ByVal Filename As String, ByVal FileExtension As String, ByRef HM_Error As Boolean) As String
        Dim Func_RB05_result As String = Nothing

        ' An empty box shows a message and sets HM_Error, but the method does not return, so a
        ' name is still built.
        If TBautoformatT1.Text = Nothing Then
            MsgBox("Fehlende Eingabe!", MsgBoxStyle.Critical, "FehlerNr.1018")
            HM_Error = True
        End If

        If TBautoformatT2.Text = Nothing Then
            MsgBox("Fehlende Eingabe!", MsgBoxStyle.Critical, "FehlerNr.1019")
            HM_Error = True
        End If

        If TBautoformatS.Text = Nothing Then
            MsgBox("Fehlende Eingabe!", MsgBoxStyle.Critical, "FehlerNr.1020")
            HM_Error = True
        End If

        If TBautoformatE.Text = Nothing Then
            MsgBox("Fehlende Eingabe!", MsgBoxStyle.Critical, "FehlerNr.1021")
            HM_Error = True
        End If
        ' Replace removes every ".ext" in the name, not only the one at the end.
        Dim Satz As String = Trim(Filename.Replace("." & FileExtension, ""))
        Dim SatzArray As String() = Satz.Split(" "c)
        ' 255 marks that no code piece has been found yet. Later steps compare CountNr against it.
        Dim CountNr As Integer = 255
        ' Hyphens act as word separators only when the name has no spaces.
        If SatzArray.Length <= 1 Then
            SatzArray = Satz.Split("-"c)
        End If
        If SatzArray.Length > 1 Then
            For Count = 0 To SatzArray.Length - 1
                If SatzArray(Count).Length = 6 Then
                    ' The word must be a non-digit, two digits, a non-digit and two digits. With S
                    ' "x" and E "y", "a12b34" becomes "x12y34". Only the first such word is used.
                    If Not IsNumeric(SatzArray(Count)(0)) And IsNumeric(SatzArray(Count)(1)) And IsNumeric(SatzArray(Count)(2)) And Not IsNumeric(SatzArray(Count)(3)) And IsNumeric(SatzArray(Count)(4)) And IsNumeric(SatzArray(Count)(5)) Then
                        SatzArray(Count) = TBautoformatS.Text & SatzArray(Count)(1) & SatzArray(Count)(2) & TBautoformatE.Text & SatzArray(Count)(4) & SatzArray(Count)(5)
                        CountNr = Count
                        Exit For
                    End If
                End If
            Next

            ' Proper case is applied to every word except the rewritten code.
            If CB_ProperCase.Checked = True Then
                For CountB = 0 To SatzArray.Length - 1
                    If Not CountB = CountNr Then
                        SatzArray(CountB) = StrConv(SatzArray(CountB), VbStrConv.ProperCase)
                    End If
                Next
            End If
            Func_RB05_result = Nothing
            If CountNr < 255 Then
                For CountB = 0 To SatzArray.Length - 1
                    ' A word right before or after the code that already equals T1 is dropped, so
                    ' that text is not doubled around the code.
                    If CountB = CountNr - 1 Then
                        If Not SatzArray(CountB) = Trim(TBautoformatT1.Text) Then
                            Func_RB05_result &= " " & SatzArray(CountB)
                        End If

                    ElseIf CountB = CountNr Then
                        ' When the code is the first word, the result is restarted here. With T2
                        ' "-", "a12b34 title" gives "x12y34 - Title.ext" when proper case is on.
                        If CountNr = 0 And SatzArray.Length > CountNr + 1 Then
                            Func_RB05_result = SatzArray(CountB) & " " & Trim(TBautoformatT2.Text)
                        ElseIf SatzArray.Length > CountNr + 1 Then
                            Func_RB05_result &= " " & Trim(TBautoformatT1.Text) & " " & SatzArray(CountB) & " " & Trim(TBautoformatT2.Text)
                        Else
                            Func_RB05_result &= " " & Trim(TBautoformatT1.Text) & " " & SatzArray(CountB)
                        End If
                    ElseIf CountB = CountNr + 1 Then
                        If Not SatzArray(CountB) = Trim(TBautoformatT1.Text) Then
                            Func_RB05_result &= " " & SatzArray(CountB)
                        End If
                    Else
                        Func_RB05_result &= " " & SatzArray(CountB)
                    End If
                Next
                Func_RB05_result &= "." & FileExtension
            Else
                Func_RB05_result = Filename
            End If


        ElseIf SatzArray.Length = 1 Then
            ' The whole name is lowercased and split at the first character of the S text. The
            ' letter itself disappears from the pieces.
            SatzArray = Satz.ToLower.Split(CType(TBautoformatS.Text.ToLower, Char))
            ' If that letter does not occur, nothing below runs and the method returns Nothing.
            If SatzArray.Length > 1 Then
                For Count = 0 To SatzArray.Length - 1
                    ' The letter was removed, so a code piece starts with the five characters
                    ' digit, digit, non-digit, digit, digit. More than four characters are needed
                    ' because text may follow the code.
                    If SatzArray(Count).Length > 4 Then

                        If IsNumeric(SatzArray(Count)(0)) And IsNumeric(SatzArray(Count)(1)) And Not IsNumeric(SatzArray(Count)(2)) And IsNumeric(SatzArray(Count)(3)) And IsNumeric(SatzArray(Count)(4)) Then
                            If Count = SatzArray.Length - 1 Then
                            Else
                                ' Text after the five code characters is moved to the front of the
                                ' next piece, ahead of the separator letter that Split removed
                                ' there, so the code piece holds exactly the code. In the last
                                ' piece the text stays behind the code.
                                SatzArray(Count + 1) = SatzArray(Count).Remove(0, 5) & TBautoformatS.Text.ToLower & SatzArray(Count + 1)
                            End If
                            ' With S "x" and E "y", "showx12y34title" splits into "show" and
                            ' "12y34title". The last piece becomes "x12y34title", and the original
                            ' S and E case is kept.
                            SatzArray(Count) = TBautoformatS.Text & SatzArray(Count)(0) & SatzArray(Count)(1) & TBautoformatE.Text & SatzArray(Count)(3) & SatzArray(Count)(4) & If(Count = SatzArray.Length - 1, SatzArray(Count).Remove(0, 5), "")
                            CountNr = Count
                            Exit For
                        End If
                    End If
                Next
                If SatzArray.Length > 2 Then
                    ' This puts back the separator letter that Split removed from every piece
                    ' except the first. The code piece already has TBautoformatS in front, and the
                    ' piece after it got its letter with the moved text.
                    For Count = 1 To SatzArray.Length - 1
                        If Not Count = CountNr And Not Count = CountNr + 1 Then
                            SatzArray(Count) = TBautoformatS.Text.ToLower & SatzArray(Count)
                        End If
                    Next
                End If
                If CB_ProperCase.Checked = True Then
                    For CountB = 0 To SatzArray.Length - 1
                        ' Only the first piece and the piece after the code get proper case. The
                        ' rest stay lowercased.
                        If CountB = 0 Or CountB = CountNr + 1 Then
                            SatzArray(CountB) = StrConv(SatzArray(CountB), VbStrConv.ProperCase)
                        End If
                    Next
                End If
                Func_RB05_result = Nothing
                If CountNr < 255 Then
                    For CountB = 0 To SatzArray.Length - 1
                        ' Pieces are joined without spaces, since they came from one word. The
                        ' result for "showx12y34title" with T1 "-" is "Show - x12y34title.ext".
                        If CountB < CountNr Then
                            Func_RB05_result &= SatzArray(CountB)

                        ElseIf CountB = CountNr Then

                            If CountNr = 0 And SatzArray.Length > CountNr + 1 Then
                                Func_RB05_result = SatzArray(CountB) & " " & Trim(TBautoformatT2.Text)
                            ElseIf SatzArray.Length > CountNr + 1 Then
                                Func_RB05_result &= " " & Trim(TBautoformatT1.Text) & " " & SatzArray(CountB) & " " & Trim(TBautoformatT2.Text)
                            Else
                                Func_RB05_result &= " " & Trim(TBautoformatT1.Text) & " " & SatzArray(CountB)
                            End If
                        ElseIf CountB > CountNr Then
                            Func_RB05_result &= SatzArray(CountB)
                        End If
                    Next
                    Func_RB05_result &= "." & FileExtension
                Else
                    ' No code piece was found, so the name is returned unchanged, extension
                    ' included.
                    Func_RB05_result = Filename
                End If
            End If
        Else
            Func_RB05_result = Filename
        End If
        Func_RB05 = Func_RB05_result
    End Function
#End Region


End Class
