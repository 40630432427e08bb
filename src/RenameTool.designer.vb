Partial Class RenameTool
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RenameTool))
        Me.LBFiles = New System.Windows.Forms.ListBox()
        Me.TVOrdner = New System.Windows.Forms.TreeView()
        Me.ContextMenuTV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TvIML = New System.Windows.Forms.ImageList(Me.components)
        Me.TBInput = New System.Windows.Forms.TextBox()
        Me.TBoutput = New System.Windows.Forms.TextBox()
        Me.RB1 = New System.Windows.Forms.RadioButton()
        Me.RB2 = New System.Windows.Forms.RadioButton()
        Me.RB3 = New System.Windows.Forms.RadioButton()
        Me.RB7 = New System.Windows.Forms.RadioButton()
        Me.RB6 = New System.Windows.Forms.RadioButton()
        Me.LBLersetzen = New System.Windows.Forms.Label()
        Me.LBLmit = New System.Windows.Forms.Label()
        Me.BTNumbenennen = New System.Windows.Forms.Button()
        Me.CBall = New System.Windows.Forms.CheckBox()
        Me.LBLupper = New System.Windows.Forms.Label()
        Me.LBLlower = New System.Windows.Forms.Label()
        Me.NumUDstart = New System.Windows.Forms.NumericUpDown()
        Me.LBLposition = New System.Windows.Forms.Label()
        Me.LBLzeichen = New System.Windows.Forms.Label()
        Me.NumUDlang = New System.Windows.Forms.NumericUpDown()
        Me.TBDateiname = New System.Windows.Forms.TextBox()
        Me.RB8 = New System.Windows.Forms.RadioButton()
        Me.LBLpunktleer = New System.Windows.Forms.Label()
        Me.RB0 = New System.Windows.Forms.RadioButton()
        Me.BTNexit = New System.Windows.Forms.Button()
        Me.BTNinfo = New System.Windows.Forms.Button()
        Me.BTNreset = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSSLdir = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLzeichen = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLdateien = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBLeineDatei = New System.Windows.Forms.Label()
        Me.RB4 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBzeichen = New System.Windows.Forms.TextBox()
        Me.LBLanPos = New System.Windows.Forms.Label()
        Me.NumUDpos = New System.Windows.Forms.NumericUpDown()
        Me.LBLein = New System.Windows.Forms.Label()
        Me.CBvorschau = New System.Windows.Forms.CheckBox()
        Me.LBvorschau = New System.Windows.Forms.ListBox()
        Me.Timer1 = New System.Timers.Timer()
        Me.GBoption = New System.Windows.Forms.GroupBox()
        Me.CB_FileExt_UpLow = New System.Windows.Forms.CheckBox()
        Me.CB_ProperCase = New System.Windows.Forms.CheckBox()
        Me.CB_del_inpFolder = New System.Windows.Forms.CheckBox()
        Me.CBfNull = New System.Windows.Forms.CheckBox()
        Me.LBLautoformat4 = New System.Windows.Forms.Label()
        Me.TBautoformatT2 = New System.Windows.Forms.TextBox()
        Me.LBLautoformat3 = New System.Windows.Forms.Label()
        Me.LBLautoformat2 = New System.Windows.Forms.Label()
        Me.TBautoformatE = New System.Windows.Forms.TextBox()
        Me.TBautoformatS = New System.Windows.Forms.TextBox()
        Me.TBautoformatT1 = New System.Windows.Forms.TextBox()
        Me.LBLautoformat1 = New System.Windows.Forms.Label()
        Me.RB5 = New System.Windows.Forms.RadioButton()
        Me.BTNmoveToDir = New System.Windows.Forms.Button()
        Me.TBmoveToDir = New System.Windows.Forms.TextBox()
        Me.CBmoveTo = New System.Windows.Forms.CheckBox()
        Me.BTNupper = New System.Windows.Forms.Button()
        Me.TBfilenameTXT = New System.Windows.Forms.TextBox()
        Me.LBLfilenametxt2 = New System.Windows.Forms.Label()
        Me.RB12 = New System.Windows.Forms.RadioButton()
        Me.LBLdirname = New System.Windows.Forms.Label()
        Me.TBzeichenfolge = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RB9 = New System.Windows.Forms.RadioButton()
        Me.RB11 = New System.Windows.Forms.RadioButton()
        Me.LBLfilenametxt = New System.Windows.Forms.Label()
        Me.CBfileExt = New System.Windows.Forms.CheckBox()
        Me.CBdelall = New System.Windows.Forms.CheckBox()
        Me.NumUDnrstart = New System.Windows.Forms.NumericUpDown()
        Me.LBLeinfügen = New System.Windows.Forms.Label()
        Me.NumUDnrpos = New System.Windows.Forms.NumericUpDown()
        Me.LBLposition2 = New System.Windows.Forms.Label()
        Me.LBLnummer = New System.Windows.Forms.Label()
        Me.CBinv = New System.Windows.Forms.CheckBox()
        Me.CBkue = New System.Windows.Forms.CheckBox()
        Me.CBkoe = New System.Windows.Forms.CheckBox()
        Me.CBkae = New System.Windows.Forms.CheckBox()
        Me.CBUe = New System.Windows.Forms.CheckBox()
        Me.CBOe = New System.Windows.Forms.CheckBox()
        Me.CBAe = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RB10 = New System.Windows.Forms.RadioButton()
        Me.CBsetall = New System.Windows.Forms.CheckBox()
        Me.BTNupdate = New System.Windows.Forms.Button()
        Me.TBextension = New System.Windows.Forms.TextBox()
        Me.LBLfiler = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BTN_User_Settings = New System.Windows.Forms.Button()
        Me.TB_Auto_Step = New System.Windows.Forms.TextBox()
        Me.CB_Auto_Step = New System.Windows.Forms.CheckBox()
        Me.LBL_Daten_laden = New System.Windows.Forms.Label()
        Me.ContextMenuTV.SuspendLayout()
        CType(Me.NumUDstart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUDlang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.NumUDpos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoption.SuspendLayout()
        CType(Me.NumUDnrstart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUDnrpos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LBFiles
        '
        Me.LBFiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBFiles.FormattingEnabled = True
        Me.LBFiles.HorizontalScrollbar = True
        Me.LBFiles.ItemHeight = 16
        Me.LBFiles.Location = New System.Drawing.Point(452, 15)
        Me.LBFiles.Margin = New System.Windows.Forms.Padding(4)
        Me.LBFiles.Name = "LBFiles"
        Me.LBFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.LBFiles.Size = New System.Drawing.Size(625, 388)
        Me.LBFiles.Sorted = True
        Me.LBFiles.TabIndex = 2
        '
        'TVOrdner
        '
        Me.TVOrdner.ContextMenuStrip = Me.ContextMenuTV
        Me.TVOrdner.ImageIndex = 2
        Me.TVOrdner.ImageList = Me.TvIML
        Me.TVOrdner.Location = New System.Drawing.Point(15, 15)
        Me.TVOrdner.Margin = New System.Windows.Forms.Padding(4)
        Me.TVOrdner.Name = "TVOrdner"
        Me.TVOrdner.SelectedImageIndex = 4
        Me.TVOrdner.Size = New System.Drawing.Size(432, 388)
        Me.TVOrdner.StateImageList = Me.TvIML
        Me.TVOrdner.TabIndex = 3
        '
        'ContextMenuTV
        '
        Me.ContextMenuTV.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuTV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.ContextMenuTV.Name = "ContextMenuStrip1"
        Me.ContextMenuTV.Size = New System.Drawing.Size(129, 28)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(128, 24)
        Me.DeleteToolStripMenuItem.Text = "löschen"
        '
        'TvIML
        '
        Me.TvIML.ImageStream = CType(resources.GetObject("TvIML.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TvIML.TransparentColor = System.Drawing.Color.Transparent
        Me.TvIML.Images.SetKeyName(0, "Driveoff.bmp")
        Me.TvIML.Images.SetKeyName(1, "Drive.bmp")
        Me.TvIML.Images.SetKeyName(2, "ordner.bmp")
        Me.TvIML.Images.SetKeyName(3, "Ordner1.bmp")
        Me.TvIML.Images.SetKeyName(4, "Set.bmp")
        '
        'TBInput
        '
        Me.TBInput.Location = New System.Drawing.Point(57, 53)
        Me.TBInput.Margin = New System.Windows.Forms.Padding(4)
        Me.TBInput.Name = "TBInput"
        Me.TBInput.Size = New System.Drawing.Size(265, 22)
        Me.TBInput.TabIndex = 4
        '
        'TBoutput
        '
        Me.TBoutput.Location = New System.Drawing.Point(351, 53)
        Me.TBoutput.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoutput.Name = "TBoutput"
        Me.TBoutput.Size = New System.Drawing.Size(265, 22)
        Me.TBoutput.TabIndex = 5
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.Location = New System.Drawing.Point(8, 55)
        Me.RB1.Margin = New System.Windows.Forms.Padding(4)
        Me.RB1.Name = "RB1"
        Me.RB1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB1.Size = New System.Drawing.Size(45, 21)
        Me.RB1.TabIndex = 6
        Me.RB1.TabStop = True
        Me.RB1.Text = "01"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Location = New System.Drawing.Point(8, 86)
        Me.RB2.Margin = New System.Windows.Forms.Padding(4)
        Me.RB2.Name = "RB2"
        Me.RB2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB2.Size = New System.Drawing.Size(45, 21)
        Me.RB2.TabIndex = 7
        Me.RB2.TabStop = True
        Me.RB2.Text = "02"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'RB3
        '
        Me.RB3.AutoSize = True
        Me.RB3.Location = New System.Drawing.Point(8, 117)
        Me.RB3.Margin = New System.Windows.Forms.Padding(4)
        Me.RB3.Name = "RB3"
        Me.RB3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB3.Size = New System.Drawing.Size(45, 21)
        Me.RB3.TabIndex = 8
        Me.RB3.TabStop = True
        Me.RB3.Text = "03"
        Me.RB3.UseVisualStyleBackColor = True
        '
        'RB7
        '
        Me.RB7.AutoSize = True
        Me.RB7.Location = New System.Drawing.Point(241, 209)
        Me.RB7.Margin = New System.Windows.Forms.Padding(4)
        Me.RB7.Name = "RB7"
        Me.RB7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB7.Size = New System.Drawing.Size(45, 21)
        Me.RB7.TabIndex = 9
        Me.RB7.TabStop = True
        Me.RB7.Tag = ""
        Me.RB7.Text = "07"
        Me.RB7.UseVisualStyleBackColor = True
        '
        'RB6
        '
        Me.RB6.AutoSize = True
        Me.RB6.Location = New System.Drawing.Point(8, 209)
        Me.RB6.Margin = New System.Windows.Forms.Padding(4)
        Me.RB6.Name = "RB6"
        Me.RB6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB6.Size = New System.Drawing.Size(45, 21)
        Me.RB6.TabIndex = 10
        Me.RB6.TabStop = True
        Me.RB6.Text = "06"
        Me.RB6.UseVisualStyleBackColor = True
        '
        'LBLersetzen
        '
        Me.LBLersetzen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLersetzen.AutoSize = True
        Me.LBLersetzen.Location = New System.Drawing.Point(617, 58)
        Me.LBLersetzen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLersetzen.Name = "LBLersetzen"
        Me.LBLersetzen.Size = New System.Drawing.Size(194, 17)
        Me.LBLersetzen.TabIndex = 11
        Me.LBLersetzen.Text = "ersetzen (: als Trennzeichen)"
        '
        'LBLmit
        '
        Me.LBLmit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLmit.AutoSize = True
        Me.LBLmit.Location = New System.Drawing.Point(324, 58)
        Me.LBLmit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLmit.Name = "LBLmit"
        Me.LBLmit.Size = New System.Drawing.Size(26, 17)
        Me.LBLmit.TabIndex = 12
        Me.LBLmit.Text = "mit"
        Me.LBLmit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BTNumbenennen
        '
        Me.BTNumbenennen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTNumbenennen.Location = New System.Drawing.Point(919, 523)
        Me.BTNumbenennen.Margin = New System.Windows.Forms.Padding(4)
        Me.BTNumbenennen.Name = "BTNumbenennen"
        Me.BTNumbenennen.Size = New System.Drawing.Size(160, 28)
        Me.BTNumbenennen.TabIndex = 16
        Me.BTNumbenennen.Text = "&Umbenennen"
        Me.BTNumbenennen.UseVisualStyleBackColor = True
        '
        'CBall
        '
        Me.CBall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBall.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBall.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CBall.Location = New System.Drawing.Point(919, 452)
        Me.CBall.Margin = New System.Windows.Forms.Padding(4)
        Me.CBall.Name = "CBall"
        Me.CBall.Size = New System.Drawing.Size(160, 28)
        Me.CBall.TabIndex = 18
        Me.CBall.Tag = ""
        Me.CBall.Text = "     &Alle Auswählen"
        Me.CBall.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CBall.UseVisualStyleBackColor = True
        '
        'LBLupper
        '
        Me.LBLupper.AutoSize = True
        Me.LBLupper.Location = New System.Drawing.Point(291, 212)
        Me.LBLupper.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLupper.Name = "LBLupper"
        Me.LBLupper.Size = New System.Drawing.Size(206, 17)
        Me.LBLupper.TabIndex = 19
        Me.LBLupper.Text = "in GROßBUCHSTABEN ändern"
        '
        'LBLlower
        '
        Me.LBLlower.AutoSize = True
        Me.LBLlower.Location = New System.Drawing.Point(57, 212)
        Me.LBLlower.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLlower.Name = "LBLlower"
        Me.LBLlower.Size = New System.Drawing.Size(175, 17)
        Me.LBLlower.TabIndex = 20
        Me.LBLlower.Text = "in kleinbuchstaben ändern"
        '
        'NumUDstart
        '
        Me.NumUDstart.Location = New System.Drawing.Point(155, 114)
        Me.NumUDstart.Margin = New System.Windows.Forms.Padding(4)
        Me.NumUDstart.Name = "NumUDstart"
        Me.NumUDstart.Size = New System.Drawing.Size(59, 22)
        Me.NumUDstart.TabIndex = 21
        '
        'LBLposition
        '
        Me.LBLposition.AutoSize = True
        Me.LBLposition.Location = New System.Drawing.Point(57, 119)
        Me.LBLposition.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLposition.Name = "LBLposition"
        Me.LBLposition.Size = New System.Drawing.Size(93, 17)
        Me.LBLposition.TabIndex = 22
        Me.LBLposition.Text = "nach Position"
        '
        'LBLzeichen
        '
        Me.LBLzeichen.AutoSize = True
        Me.LBLzeichen.Location = New System.Drawing.Point(283, 119)
        Me.LBLzeichen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLzeichen.Name = "LBLzeichen"
        Me.LBLzeichen.Size = New System.Drawing.Size(120, 17)
        Me.LBLzeichen.TabIndex = 23
        Me.LBLzeichen.Text = "Zeichen löschen /"
        '
        'NumUDlang
        '
        Me.NumUDlang.Location = New System.Drawing.Point(213, 114)
        Me.NumUDlang.Margin = New System.Windows.Forms.Padding(4)
        Me.NumUDlang.Name = "NumUDlang"
        Me.NumUDlang.Size = New System.Drawing.Size(69, 22)
        Me.NumUDlang.TabIndex = 25
        '
        'TBDateiname
        '
        Me.TBDateiname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBDateiname.Location = New System.Drawing.Point(273, 22)
        Me.TBDateiname.Margin = New System.Windows.Forms.Padding(4)
        Me.TBDateiname.Name = "TBDateiname"
        Me.TBDateiname.Size = New System.Drawing.Size(613, 22)
        Me.TBDateiname.TabIndex = 26
        '
        'RB8
        '
        Me.RB8.AutoSize = True
        Me.RB8.Location = New System.Drawing.Point(8, 240)
        Me.RB8.Margin = New System.Windows.Forms.Padding(4)
        Me.RB8.Name = "RB8"
        Me.RB8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB8.Size = New System.Drawing.Size(45, 21)
        Me.RB8.TabIndex = 28
        Me.RB8.TabStop = True
        Me.RB8.Text = "08"
        Me.RB8.UseVisualStyleBackColor = True
        '
        'LBLpunktleer
        '
        Me.LBLpunktleer.AutoSize = True
        Me.LBLpunktleer.Location = New System.Drawing.Point(57, 304)
        Me.LBLpunktleer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLpunktleer.Name = "LBLpunktleer"
        Me.LBLpunktleer.Size = New System.Drawing.Size(472, 17)
        Me.LBLpunktleer.TabIndex = 29
        Me.LBLpunktleer.Text = "ersetzt Punkte ""."" durch Leerzeichen "" "" (Dateierweiterung bleibt erhalten)"
        '
        'RB0
        '
        Me.RB0.AutoSize = True
        Me.RB0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RB0.Location = New System.Drawing.Point(8, 25)
        Me.RB0.Margin = New System.Windows.Forms.Padding(4)
        Me.RB0.Name = "RB0"
        Me.RB0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB0.Size = New System.Drawing.Size(45, 21)
        Me.RB0.TabIndex = 30
        Me.RB0.TabStop = True
        Me.RB0.Text = "00"
        Me.RB0.UseVisualStyleBackColor = True
        '
        'BTNexit
        '
        Me.BTNexit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTNexit.Location = New System.Drawing.Point(919, 773)
        Me.BTNexit.Margin = New System.Windows.Forms.Padding(4)
        Me.BTNexit.Name = "BTNexit"
        Me.BTNexit.Size = New System.Drawing.Size(160, 28)
        Me.BTNexit.TabIndex = 31
        Me.BTNexit.Text = "&Beenden"
        Me.BTNexit.UseVisualStyleBackColor = True
        '
        'BTNinfo
        '
        Me.BTNinfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTNinfo.Location = New System.Drawing.Point(919, 737)
        Me.BTNinfo.Margin = New System.Windows.Forms.Padding(4)
        Me.BTNinfo.Name = "BTNinfo"
        Me.BTNinfo.Size = New System.Drawing.Size(77, 28)
        Me.BTNinfo.TabIndex = 32
        Me.BTNinfo.Text = "&Info"
        Me.BTNinfo.UseVisualStyleBackColor = True
        '
        'BTNreset
        '
        Me.BTNreset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTNreset.Location = New System.Drawing.Point(919, 666)
        Me.BTNreset.Margin = New System.Windows.Forms.Padding(4)
        Me.BTNreset.Name = "BTNreset"
        Me.BTNreset.Size = New System.Drawing.Size(160, 28)
        Me.BTNreset.TabIndex = 33
        Me.BTNreset.Text = "&Felder zurücksetzen"
        Me.BTNreset.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSLdir, Me.TSSLzeichen, Me.TSSLdateien})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 816)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1095, 22)
        Me.StatusStrip1.TabIndex = 34
        Me.StatusStrip1.Text = "000"
        '
        'TSSLdir
        '
        Me.TSSLdir.AutoSize = False
        Me.TSSLdir.Name = "TSSLdir"
        Me.TSSLdir.Size = New System.Drawing.Size(570, 16)
        Me.TSSLdir.Text = "Verzeichnis"
        Me.TSSLdir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TSSLzeichen
        '
        Me.TSSLzeichen.AutoSize = False
        Me.TSSLzeichen.Name = "TSSLzeichen"
        Me.TSSLzeichen.Size = New System.Drawing.Size(70, 16)
        Me.TSSLzeichen.Text = "Zeichen:"
        Me.TSSLzeichen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TSSLdateien
        '
        Me.TSSLdateien.AutoSize = False
        Me.TSSLdateien.Name = "TSSLdateien"
        Me.TSSLdateien.Size = New System.Drawing.Size(75, 16)
        Me.TSSLdateien.Text = "Dateien: "
        Me.TSSLdateien.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLeineDatei
        '
        Me.LBLeineDatei.AutoSize = True
        Me.LBLeineDatei.Location = New System.Drawing.Point(57, 27)
        Me.LBLeineDatei.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLeineDatei.Name = "LBLeineDatei"
        Me.LBLeineDatei.Size = New System.Drawing.Size(217, 17)
        Me.LBLeineDatei.TabIndex = 35
        Me.LBLeineDatei.Text = "nur einen Dateinamen verändern"
        '
        'RB4
        '
        Me.RB4.AutoSize = True
        Me.RB4.Location = New System.Drawing.Point(8, 148)
        Me.RB4.Margin = New System.Windows.Forms.Padding(4)
        Me.RB4.Name = "RB4"
        Me.RB4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB4.Size = New System.Drawing.Size(45, 21)
        Me.RB4.TabIndex = 36
        Me.RB4.TabStop = True
        Me.RB4.Text = "04"
        Me.RB4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(57, 89)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 17)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "füge Zeichen"
        '
        'TBzeichen
        '
        Me.TBzeichen.Location = New System.Drawing.Point(155, 84)
        Me.TBzeichen.Margin = New System.Windows.Forms.Padding(4)
        Me.TBzeichen.Name = "TBzeichen"
        Me.TBzeichen.Size = New System.Drawing.Size(124, 22)
        Me.TBzeichen.TabIndex = 38
        '
        'LBLanPos
        '
        Me.LBLanPos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLanPos.AutoSize = True
        Me.LBLanPos.Location = New System.Drawing.Point(280, 89)
        Me.LBLanPos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLanPos.Name = "LBLanPos"
        Me.LBLanPos.Size = New System.Drawing.Size(93, 17)
        Me.LBLanPos.TabIndex = 39
        Me.LBLanPos.Text = "nach Position"
        '
        'NumUDpos
        '
        Me.NumUDpos.Location = New System.Drawing.Point(375, 84)
        Me.NumUDpos.Margin = New System.Windows.Forms.Padding(4)
        Me.NumUDpos.Name = "NumUDpos"
        Me.NumUDpos.Size = New System.Drawing.Size(69, 22)
        Me.NumUDpos.TabIndex = 40
        '
        'LBLein
        '
        Me.LBLein.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLein.AutoSize = True
        Me.LBLein.Location = New System.Drawing.Point(444, 89)
        Me.LBLein.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLein.Name = "LBLein"
        Me.LBLein.Size = New System.Drawing.Size(27, 17)
        Me.LBLein.TabIndex = 41
        Me.LBLein.Text = "ein"
        '
        'CBvorschau
        '
        Me.CBvorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBvorschau.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBvorschau.Location = New System.Drawing.Point(919, 487)
        Me.CBvorschau.Margin = New System.Windows.Forms.Padding(4)
        Me.CBvorschau.Name = "CBvorschau"
        Me.CBvorschau.Size = New System.Drawing.Size(160, 28)
        Me.CBvorschau.TabIndex = 44
        Me.CBvorschau.Text = "&Vorschau"
        Me.CBvorschau.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CBvorschau.UseVisualStyleBackColor = True
        '
        'LBvorschau
        '
        Me.LBvorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBvorschau.FormattingEnabled = True
        Me.LBvorschau.HorizontalScrollbar = True
        Me.LBvorschau.ItemHeight = 16
        Me.LBvorschau.Location = New System.Drawing.Point(452, 15)
        Me.LBvorschau.Margin = New System.Windows.Forms.Padding(4)
        Me.LBvorschau.Name = "LBvorschau"
        Me.LBvorschau.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.LBvorschau.Size = New System.Drawing.Size(625, 388)
        Me.LBvorschau.TabIndex = 45
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000.0R
        Me.Timer1.SynchronizingObject = Me
        '
        'GBoption
        '
        Me.GBoption.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoption.Controls.Add(Me.CB_FileExt_UpLow)
        Me.GBoption.Controls.Add(Me.CB_ProperCase)
        Me.GBoption.Controls.Add(Me.CB_del_inpFolder)
        Me.GBoption.Controls.Add(Me.CBfNull)
        Me.GBoption.Controls.Add(Me.LBLautoformat4)
        Me.GBoption.Controls.Add(Me.TBautoformatT2)
        Me.GBoption.Controls.Add(Me.LBLautoformat3)
        Me.GBoption.Controls.Add(Me.LBLautoformat2)
        Me.GBoption.Controls.Add(Me.TBautoformatE)
        Me.GBoption.Controls.Add(Me.TBautoformatS)
        Me.GBoption.Controls.Add(Me.TBautoformatT1)
        Me.GBoption.Controls.Add(Me.LBLautoformat1)
        Me.GBoption.Controls.Add(Me.RB5)
        Me.GBoption.Controls.Add(Me.BTNmoveToDir)
        Me.GBoption.Controls.Add(Me.TBmoveToDir)
        Me.GBoption.Controls.Add(Me.CBmoveTo)
        Me.GBoption.Controls.Add(Me.BTNupper)
        Me.GBoption.Controls.Add(Me.TBfilenameTXT)
        Me.GBoption.Controls.Add(Me.LBLfilenametxt2)
        Me.GBoption.Controls.Add(Me.RB12)
        Me.GBoption.Controls.Add(Me.LBLdirname)
        Me.GBoption.Controls.Add(Me.TBzeichenfolge)
        Me.GBoption.Controls.Add(Me.Label4)
        Me.GBoption.Controls.Add(Me.Label5)
        Me.GBoption.Controls.Add(Me.RB9)
        Me.GBoption.Controls.Add(Me.RB11)
        Me.GBoption.Controls.Add(Me.LBLfilenametxt)
        Me.GBoption.Controls.Add(Me.CBfileExt)
        Me.GBoption.Controls.Add(Me.CBdelall)
        Me.GBoption.Controls.Add(Me.NumUDnrstart)
        Me.GBoption.Controls.Add(Me.LBLeinfügen)
        Me.GBoption.Controls.Add(Me.NumUDnrpos)
        Me.GBoption.Controls.Add(Me.LBLposition2)
        Me.GBoption.Controls.Add(Me.LBLnummer)
        Me.GBoption.Controls.Add(Me.CBinv)
        Me.GBoption.Controls.Add(Me.CBkue)
        Me.GBoption.Controls.Add(Me.CBkoe)
        Me.GBoption.Controls.Add(Me.CBkae)
        Me.GBoption.Controls.Add(Me.CBUe)
        Me.GBoption.Controls.Add(Me.CBOe)
        Me.GBoption.Controls.Add(Me.CBAe)
        Me.GBoption.Controls.Add(Me.Label1)
        Me.GBoption.Controls.Add(Me.RB10)
        Me.GBoption.Controls.Add(Me.RB0)
        Me.GBoption.Controls.Add(Me.LBLupper)
        Me.GBoption.Controls.Add(Me.LBLein)
        Me.GBoption.Controls.Add(Me.LBLlower)
        Me.GBoption.Controls.Add(Me.NumUDpos)
        Me.GBoption.Controls.Add(Me.NumUDstart)
        Me.GBoption.Controls.Add(Me.LBLanPos)
        Me.GBoption.Controls.Add(Me.LBLposition)
        Me.GBoption.Controls.Add(Me.TBzeichen)
        Me.GBoption.Controls.Add(Me.LBLzeichen)
        Me.GBoption.Controls.Add(Me.RB4)
        Me.GBoption.Controls.Add(Me.NumUDlang)
        Me.GBoption.Controls.Add(Me.Label2)
        Me.GBoption.Controls.Add(Me.TBInput)
        Me.GBoption.Controls.Add(Me.LBLeineDatei)
        Me.GBoption.Controls.Add(Me.TBoutput)
        Me.GBoption.Controls.Add(Me.LBLersetzen)
        Me.GBoption.Controls.Add(Me.LBLmit)
        Me.GBoption.Controls.Add(Me.TBDateiname)
        Me.GBoption.Controls.Add(Me.RB8)
        Me.GBoption.Controls.Add(Me.LBLpunktleer)
        Me.GBoption.Controls.Add(Me.RB3)
        Me.GBoption.Controls.Add(Me.RB1)
        Me.GBoption.Controls.Add(Me.RB6)
        Me.GBoption.Controls.Add(Me.RB2)
        Me.GBoption.Controls.Add(Me.RB7)
        Me.GBoption.Location = New System.Drawing.Point(15, 411)
        Me.GBoption.Margin = New System.Windows.Forms.Padding(4)
        Me.GBoption.Name = "GBoption"
        Me.GBoption.Padding = New System.Windows.Forms.Padding(4)
        Me.GBoption.Size = New System.Drawing.Size(896, 390)
        Me.GBoption.TabIndex = 46
        Me.GBoption.TabStop = False
        Me.GBoption.Text = "Optionen"
        '
        'CB_FileExt_UpLow
        '
        Me.CB_FileExt_UpLow.AutoSize = True
        Me.CB_FileExt_UpLow.Location = New System.Drawing.Point(504, 210)
        Me.CB_FileExt_UpLow.Margin = New System.Windows.Forms.Padding(4)
        Me.CB_FileExt_UpLow.Name = "CB_FileExt_UpLow"
        Me.CB_FileExt_UpLow.Size = New System.Drawing.Size(240, 21)
        Me.CB_FileExt_UpLow.TabIndex = 90
        Me.CB_FileExt_UpLow.Text = "Dateierweiterung nicht verändern"
        Me.CB_FileExt_UpLow.UseVisualStyleBackColor = True
        '
        'CB_ProperCase
        '
        Me.CB_ProperCase.AutoSize = True
        Me.CB_ProperCase.Location = New System.Drawing.Point(641, 178)
        Me.CB_ProperCase.Margin = New System.Windows.Forms.Padding(4)
        Me.CB_ProperCase.Name = "CB_ProperCase"
        Me.CB_ProperCase.Size = New System.Drawing.Size(176, 21)
        Me.CB_ProperCase.TabIndex = 89
        Me.CB_ProperCase.Text = "Erster Buchstabe &Groß"
        Me.CB_ProperCase.UseVisualStyleBackColor = True
        '
        'CB_del_inpFolder
        '
        Me.CB_del_inpFolder.AutoSize = True
        Me.CB_del_inpFolder.Location = New System.Drawing.Point(477, 334)
        Me.CB_del_inpFolder.Margin = New System.Windows.Forms.Padding(4)
        Me.CB_del_inpFolder.Name = "CB_del_inpFolder"
        Me.CB_del_inpFolder.Size = New System.Drawing.Size(158, 21)
        Me.CB_del_inpFolder.TabIndex = 88
        Me.CB_del_inpFolder.Text = "Quellordner löschen"
        Me.CB_del_inpFolder.UseVisualStyleBackColor = True
        Me.CB_del_inpFolder.Visible = False
        '
        'CBfNull
        '
        Me.CBfNull.AutoSize = True
        Me.CBfNull.Location = New System.Drawing.Point(641, 148)
        Me.CBfNull.Margin = New System.Windows.Forms.Padding(4)
        Me.CBfNull.Name = "CBfNull"
        Me.CBfNull.Size = New System.Drawing.Size(109, 21)
        Me.CBfNull.TabIndex = 87
        Me.CBfNull.Text = "fü&hrende ""0"""
        Me.CBfNull.UseVisualStyleBackColor = True
        '
        'LBLautoformat4
        '
        Me.LBLautoformat4.AutoSize = True
        Me.LBLautoformat4.Location = New System.Drawing.Point(331, 181)
        Me.LBLautoformat4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLautoformat4.Name = "LBLautoformat4"
        Me.LBLautoformat4.Size = New System.Drawing.Size(309, 17)
        Me.LBLautoformat4.TabIndex = 86
        Me.LBLautoformat4.Text = "(Serie S01E01 Folge -> Serie - S01E01 - Folge)"
        '
        'TBautoformatT2
        '
        Me.TBautoformatT2.Location = New System.Drawing.Point(304, 176)
        Me.TBautoformatT2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBautoformatT2.Name = "TBautoformatT2"
        Me.TBautoformatT2.Size = New System.Drawing.Size(25, 22)
        Me.TBautoformatT2.TabIndex = 85
        Me.TBautoformatT2.Tag = ""
        Me.TBautoformatT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLautoformat3
        '
        Me.LBLautoformat3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLautoformat3.AutoSize = True
        Me.LBLautoformat3.Location = New System.Drawing.Point(279, 181)
        Me.LBLautoformat3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLautoformat3.Name = "LBLautoformat3"
        Me.LBLautoformat3.Size = New System.Drawing.Size(24, 17)
        Me.LBLautoformat3.TabIndex = 84
        Me.LBLautoformat3.Text = "01"
        Me.LBLautoformat3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLautoformat2
        '
        Me.LBLautoformat2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLautoformat2.AutoSize = True
        Me.LBLautoformat2.Location = New System.Drawing.Point(227, 181)
        Me.LBLautoformat2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLautoformat2.Name = "LBLautoformat2"
        Me.LBLautoformat2.Size = New System.Drawing.Size(24, 17)
        Me.LBLautoformat2.TabIndex = 83
        Me.LBLautoformat2.Text = "01"
        Me.LBLautoformat2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TBautoformatE
        '
        Me.TBautoformatE.Location = New System.Drawing.Point(252, 176)
        Me.TBautoformatE.Margin = New System.Windows.Forms.Padding(4)
        Me.TBautoformatE.Name = "TBautoformatE"
        Me.TBautoformatE.Size = New System.Drawing.Size(25, 22)
        Me.TBautoformatE.TabIndex = 82
        Me.TBautoformatE.Tag = ""
        Me.TBautoformatE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBautoformatS
        '
        Me.TBautoformatS.Location = New System.Drawing.Point(200, 176)
        Me.TBautoformatS.Margin = New System.Windows.Forms.Padding(4)
        Me.TBautoformatS.Name = "TBautoformatS"
        Me.TBautoformatS.Size = New System.Drawing.Size(25, 22)
        Me.TBautoformatS.TabIndex = 81
        Me.TBautoformatS.Tag = ""
        Me.TBautoformatS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBautoformatT1
        '
        Me.TBautoformatT1.Location = New System.Drawing.Point(173, 176)
        Me.TBautoformatT1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBautoformatT1.Name = "TBautoformatT1"
        Me.TBautoformatT1.Size = New System.Drawing.Size(25, 22)
        Me.TBautoformatT1.TabIndex = 78
        Me.TBautoformatT1.Tag = ""
        Me.TBautoformatT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLautoformat1
        '
        Me.LBLautoformat1.AutoSize = True
        Me.LBLautoformat1.Location = New System.Drawing.Point(57, 181)
        Me.LBLautoformat1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLautoformat1.Name = "LBLautoformat1"
        Me.LBLautoformat1.Size = New System.Drawing.Size(117, 17)
        Me.LBLautoformat1.TabIndex = 77
        Me.LBLautoformat1.Text = "Autoformatierung"
        '
        'RB5
        '
        Me.RB5.AutoSize = True
        Me.RB5.Location = New System.Drawing.Point(8, 178)
        Me.RB5.Margin = New System.Windows.Forms.Padding(4)
        Me.RB5.Name = "RB5"
        Me.RB5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB5.Size = New System.Drawing.Size(45, 21)
        Me.RB5.TabIndex = 76
        Me.RB5.TabStop = True
        Me.RB5.Text = "05"
        Me.RB5.UseVisualStyleBackColor = True
        '
        'BTNmoveToDir
        '
        Me.BTNmoveToDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTNmoveToDir.Location = New System.Drawing.Point(788, 356)
        Me.BTNmoveToDir.Margin = New System.Windows.Forms.Padding(4)
        Me.BTNmoveToDir.Name = "BTNmoveToDir"
        Me.BTNmoveToDir.Size = New System.Drawing.Size(100, 28)
        Me.BTNmoveToDir.TabIndex = 56
        Me.BTNmoveToDir.Text = "&suchen..."
        Me.BTNmoveToDir.UseVisualStyleBackColor = True
        '
        'TBmoveToDir
        '
        Me.TBmoveToDir.Location = New System.Drawing.Point(655, 362)
        Me.TBmoveToDir.Margin = New System.Windows.Forms.Padding(4)
        Me.TBmoveToDir.Name = "TBmoveToDir"
        Me.TBmoveToDir.Size = New System.Drawing.Size(124, 22)
        Me.TBmoveToDir.TabIndex = 75
        Me.TBmoveToDir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBmoveTo
        '
        Me.CBmoveTo.AutoSize = True
        Me.CBmoveTo.Location = New System.Drawing.Point(477, 364)
        Me.CBmoveTo.Margin = New System.Windows.Forms.Padding(4)
        Me.CBmoveTo.Name = "CBmoveTo"
        Me.CBmoveTo.Size = New System.Drawing.Size(175, 21)
        Me.CBmoveTo.TabIndex = 74
        Me.CBmoveTo.Text = "in Ordner verschieben:"
        Me.CBmoveTo.UseVisualStyleBackColor = True
        '
        'BTNupper
        '
        Me.BTNupper.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTNupper.Location = New System.Drawing.Point(788, 294)
        Me.BTNupper.Margin = New System.Windows.Forms.Padding(4)
        Me.BTNupper.Name = "BTNupper"
        Me.BTNupper.Size = New System.Drawing.Size(100, 28)
        Me.BTNupper.TabIndex = 56
        Me.BTNupper.Text = "S&hift"
        Me.BTNupper.UseVisualStyleBackColor = True
        '
        'TBfilenameTXT
        '
        Me.TBfilenameTXT.Location = New System.Drawing.Point(161, 331)
        Me.TBfilenameTXT.Margin = New System.Windows.Forms.Padding(4)
        Me.TBfilenameTXT.Name = "TBfilenameTXT"
        Me.TBfilenameTXT.Size = New System.Drawing.Size(124, 22)
        Me.TBfilenameTXT.TabIndex = 73
        '
        'LBLfilenametxt2
        '
        Me.LBLfilenametxt2.AutoSize = True
        Me.LBLfilenametxt2.Location = New System.Drawing.Point(287, 336)
        Me.LBLfilenametxt2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLfilenametxt2.Name = "LBLfilenametxt2"
        Me.LBLfilenametxt2.Size = New System.Drawing.Size(64, 17)
        Me.LBLfilenametxt2.TabIndex = 72
        Me.LBLfilenametxt2.Text = ".txt lesen"
        '
        'RB12
        '
        Me.RB12.AutoSize = True
        Me.RB12.Location = New System.Drawing.Point(8, 363)
        Me.RB12.Margin = New System.Windows.Forms.Padding(4)
        Me.RB12.Name = "RB12"
        Me.RB12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB12.Size = New System.Drawing.Size(45, 21)
        Me.RB12.TabIndex = 71
        Me.RB12.TabStop = True
        Me.RB12.Text = "12"
        Me.RB12.UseVisualStyleBackColor = True
        '
        'LBLdirname
        '
        Me.LBLdirname.AutoSize = True
        Me.LBLdirname.Location = New System.Drawing.Point(57, 366)
        Me.LBLdirname.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLdirname.Name = "LBLdirname"
        Me.LBLdirname.Size = New System.Drawing.Size(271, 17)
        Me.LBLdirname.TabIndex = 70
        Me.LBLdirname.Text = "Ordnernamen als Dateinamen verwenden"
        '
        'TBzeichenfolge
        '
        Me.TBzeichenfolge.Location = New System.Drawing.Point(179, 268)
        Me.TBzeichenfolge.Margin = New System.Windows.Forms.Padding(4)
        Me.TBzeichenfolge.Name = "TBzeichenfolge"
        Me.TBzeichenfolge.Size = New System.Drawing.Size(124, 22)
        Me.TBzeichenfolge.TabIndex = 69
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(304, 273)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(305, 17)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "alles löschen (Dateierweiterung bleibt erhalten)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(57, 273)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 17)
        Me.Label5.TabIndex = 68
        Me.Label5.Text = "inkl. Zeichenfolge"
        '
        'RB9
        '
        Me.RB9.AutoSize = True
        Me.RB9.Location = New System.Drawing.Point(8, 271)
        Me.RB9.Margin = New System.Windows.Forms.Padding(4)
        Me.RB9.Name = "RB9"
        Me.RB9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB9.Size = New System.Drawing.Size(45, 21)
        Me.RB9.TabIndex = 66
        Me.RB9.TabStop = True
        Me.RB9.Text = "09"
        Me.RB9.UseVisualStyleBackColor = True
        '
        'RB11
        '
        Me.RB11.AutoSize = True
        Me.RB11.Location = New System.Drawing.Point(8, 332)
        Me.RB11.Margin = New System.Windows.Forms.Padding(4)
        Me.RB11.Name = "RB11"
        Me.RB11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB11.Size = New System.Drawing.Size(45, 21)
        Me.RB11.TabIndex = 65
        Me.RB11.TabStop = True
        Me.RB11.Text = "11"
        Me.RB11.UseVisualStyleBackColor = True
        '
        'LBLfilenametxt
        '
        Me.LBLfilenametxt.AutoSize = True
        Me.LBLfilenametxt.Location = New System.Drawing.Point(57, 335)
        Me.LBLfilenametxt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLfilenametxt.Name = "LBLfilenametxt"
        Me.LBLfilenametxt.Size = New System.Drawing.Size(103, 17)
        Me.LBLfilenametxt.TabIndex = 64
        Me.LBLfilenametxt.Text = "Dateiname aus"
        '
        'CBfileExt
        '
        Me.CBfileExt.AutoSize = True
        Me.CBfileExt.Location = New System.Drawing.Point(573, 117)
        Me.CBfileExt.Margin = New System.Windows.Forms.Padding(4)
        Me.CBfileExt.Name = "CBfileExt"
        Me.CBfileExt.Size = New System.Drawing.Size(196, 21)
        Me.CBfileExt.TabIndex = 63
        Me.CBfileExt.Text = "Dateierweiterung behalten"
        Me.CBfileExt.UseVisualStyleBackColor = True
        '
        'CBdelall
        '
        Me.CBdelall.AutoSize = True
        Me.CBdelall.Location = New System.Drawing.Point(408, 117)
        Me.CBdelall.Margin = New System.Windows.Forms.Padding(4)
        Me.CBdelall.Name = "CBdelall"
        Me.CBdelall.Size = New System.Drawing.Size(160, 21)
        Me.CBdelall.TabIndex = 62
        Me.CBdelall.Text = "alle Zeichen löschen"
        Me.CBdelall.UseVisualStyleBackColor = True
        '
        'NumUDnrstart
        '
        Me.NumUDnrstart.Location = New System.Drawing.Point(344, 145)
        Me.NumUDnrstart.Margin = New System.Windows.Forms.Padding(4)
        Me.NumUDnrstart.Name = "NumUDnrstart"
        Me.NumUDnrstart.Size = New System.Drawing.Size(69, 22)
        Me.NumUDnrstart.TabIndex = 61
        '
        'LBLeinfügen
        '
        Me.LBLeinfügen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLeinfügen.AutoSize = True
        Me.LBLeinfügen.Location = New System.Drawing.Point(577, 150)
        Me.LBLeinfügen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLeinfügen.Name = "LBLeinfügen"
        Me.LBLeinfügen.Size = New System.Drawing.Size(63, 17)
        Me.LBLeinfügen.TabIndex = 60
        Me.LBLeinfügen.Text = "einfügen"
        '
        'NumUDnrpos
        '
        Me.NumUDnrpos.Location = New System.Drawing.Point(508, 145)
        Me.NumUDnrpos.Margin = New System.Windows.Forms.Padding(4)
        Me.NumUDnrpos.Name = "NumUDnrpos"
        Me.NumUDnrpos.Size = New System.Drawing.Size(69, 22)
        Me.NumUDnrpos.TabIndex = 59
        '
        'LBLposition2
        '
        Me.LBLposition2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLposition2.AutoSize = True
        Me.LBLposition2.Location = New System.Drawing.Point(413, 150)
        Me.LBLposition2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLposition2.Name = "LBLposition2"
        Me.LBLposition2.Size = New System.Drawing.Size(93, 17)
        Me.LBLposition2.TabIndex = 58
        Me.LBLposition2.Text = "nach Position"
        '
        'LBLnummer
        '
        Me.LBLnummer.AutoSize = True
        Me.LBLnummer.Location = New System.Drawing.Point(57, 150)
        Me.LBLnummer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLnummer.Name = "LBLnummer"
        Me.LBLnummer.Size = New System.Drawing.Size(292, 17)
        Me.LBLnummer.TabIndex = 56
        Me.LBLnummer.Text = "Fortlaufende Nummerierung mit Startnummer"
        '
        'CBinv
        '
        Me.CBinv.AutoSize = True
        Me.CBinv.Location = New System.Drawing.Point(661, 240)
        Me.CBinv.Margin = New System.Windows.Forms.Padding(4)
        Me.CBinv.Name = "CBinv"
        Me.CBinv.Size = New System.Drawing.Size(43, 21)
        Me.CBinv.TabIndex = 54
        Me.CBinv.Text = "<-"
        Me.CBinv.UseVisualStyleBackColor = True
        '
        'CBkue
        '
        Me.CBkue.AutoSize = True
        Me.CBkue.Location = New System.Drawing.Point(583, 240)
        Me.CBkue.Margin = New System.Windows.Forms.Padding(4)
        Me.CBkue.Name = "CBkue"
        Me.CBkue.Size = New System.Drawing.Size(75, 21)
        Me.CBkue.TabIndex = 53
        Me.CBkue.Text = "ue -> ü"
        Me.CBkue.UseVisualStyleBackColor = True
        '
        'CBkoe
        '
        Me.CBkoe.AutoSize = True
        Me.CBkoe.Location = New System.Drawing.Point(504, 240)
        Me.CBkoe.Margin = New System.Windows.Forms.Padding(4)
        Me.CBkoe.Name = "CBkoe"
        Me.CBkoe.Size = New System.Drawing.Size(75, 21)
        Me.CBkoe.TabIndex = 52
        Me.CBkoe.Text = "oe -> ö"
        Me.CBkoe.UseVisualStyleBackColor = True
        '
        'CBkae
        '
        Me.CBkae.AutoSize = True
        Me.CBkae.Location = New System.Drawing.Point(425, 240)
        Me.CBkae.Margin = New System.Windows.Forms.Padding(4)
        Me.CBkae.Name = "CBkae"
        Me.CBkae.Size = New System.Drawing.Size(75, 21)
        Me.CBkae.TabIndex = 51
        Me.CBkae.Text = "ae -> ä"
        Me.CBkae.UseVisualStyleBackColor = True
        '
        'CBUe
        '
        Me.CBUe.AutoSize = True
        Me.CBUe.Location = New System.Drawing.Point(341, 240)
        Me.CBUe.Margin = New System.Windows.Forms.Padding(4)
        Me.CBUe.Name = "CBUe"
        Me.CBUe.Size = New System.Drawing.Size(79, 21)
        Me.CBUe.TabIndex = 50
        Me.CBUe.Text = "Ue -> Ü"
        Me.CBUe.UseVisualStyleBackColor = True
        '
        'CBOe
        '
        Me.CBOe.AutoSize = True
        Me.CBOe.Location = New System.Drawing.Point(257, 240)
        Me.CBOe.Margin = New System.Windows.Forms.Padding(4)
        Me.CBOe.Name = "CBOe"
        Me.CBOe.Size = New System.Drawing.Size(81, 21)
        Me.CBOe.TabIndex = 49
        Me.CBOe.Text = "Oe -> Ö"
        Me.CBOe.UseVisualStyleBackColor = True
        '
        'CBAe
        '
        Me.CBAe.AutoSize = True
        Me.CBAe.Location = New System.Drawing.Point(176, 240)
        Me.CBAe.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAe.Name = "CBAe"
        Me.CBAe.Size = New System.Drawing.Size(77, 21)
        Me.CBAe.TabIndex = 48
        Me.CBAe.Text = "Ae -> Ä"
        Me.CBAe.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(57, 242)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 17)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Umlaute ersetzen"
        '
        'RB10
        '
        Me.RB10.AutoSize = True
        Me.RB10.Location = New System.Drawing.Point(8, 302)
        Me.RB10.Margin = New System.Windows.Forms.Padding(4)
        Me.RB10.Name = "RB10"
        Me.RB10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB10.Size = New System.Drawing.Size(45, 21)
        Me.RB10.TabIndex = 46
        Me.RB10.TabStop = True
        Me.RB10.Text = "10"
        Me.RB10.UseVisualStyleBackColor = True
        '
        'CBsetall
        '
        Me.CBsetall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBsetall.AutoSize = True
        Me.CBsetall.Location = New System.Drawing.Point(929, 458)
        Me.CBsetall.Margin = New System.Windows.Forms.Padding(4)
        Me.CBsetall.Name = "CBsetall"
        Me.CBsetall.Size = New System.Drawing.Size(18, 17)
        Me.CBsetall.TabIndex = 55
        Me.CBsetall.UseVisualStyleBackColor = True
        '
        'BTNupdate
        '
        Me.BTNupdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTNupdate.Location = New System.Drawing.Point(1001, 737)
        Me.BTNupdate.Margin = New System.Windows.Forms.Padding(4)
        Me.BTNupdate.Name = "BTNupdate"
        Me.BTNupdate.Size = New System.Drawing.Size(77, 28)
        Me.BTNupdate.TabIndex = 47
        Me.BTNupdate.Text = "U&pdate"
        Me.BTNupdate.UseVisualStyleBackColor = True
        '
        'TBextension
        '
        Me.TBextension.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBextension.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBextension.Location = New System.Drawing.Point(1013, 411)
        Me.TBextension.Margin = New System.Windows.Forms.Padding(4)
        Me.TBextension.Name = "TBextension"
        Me.TBextension.Size = New System.Drawing.Size(64, 32)
        Me.TBextension.TabIndex = 42
        Me.TBextension.Text = "*"
        '
        'LBLfiler
        '
        Me.LBLfiler.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLfiler.AutoSize = True
        Me.LBLfiler.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLfiler.Location = New System.Drawing.Point(984, 414)
        Me.LBLfiler.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLfiler.Name = "LBLfiler"
        Me.LBLfiler.Size = New System.Drawing.Size(27, 26)
        Me.LBLfiler.TabIndex = 48
        Me.LBLfiler.Text = "*."
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(920, 415)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 25)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Filter:"
        '
        'BTN_User_Settings
        '
        Me.BTN_User_Settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_User_Settings.Location = New System.Drawing.Point(919, 702)
        Me.BTN_User_Settings.Margin = New System.Windows.Forms.Padding(4)
        Me.BTN_User_Settings.Name = "BTN_User_Settings"
        Me.BTN_User_Settings.Size = New System.Drawing.Size(160, 28)
        Me.BTN_User_Settings.TabIndex = 90
        Me.BTN_User_Settings.Text = "Vor&gabe speichern"
        Me.BTN_User_Settings.UseVisualStyleBackColor = True
        '
        'TB_Auto_Step
        '
        Me.TB_Auto_Step.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_Auto_Step.Location = New System.Drawing.Point(919, 598)
        Me.TB_Auto_Step.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_Auto_Step.Name = "TB_Auto_Step"
        Me.TB_Auto_Step.Size = New System.Drawing.Size(159, 22)
        Me.TB_Auto_Step.TabIndex = 88
        '
        'CB_Auto_Step
        '
        Me.CB_Auto_Step.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_Auto_Step.AutoSize = True
        Me.CB_Auto_Step.Location = New System.Drawing.Point(924, 577)
        Me.CB_Auto_Step.Margin = New System.Windows.Forms.Padding(4)
        Me.CB_Auto_Step.Name = "CB_Auto_Step"
        Me.CB_Auto_Step.Size = New System.Drawing.Size(96, 21)
        Me.CB_Auto_Step.TabIndex = 90
        Me.CB_Auto_Step.Text = "Aut&o Step:"
        Me.CB_Auto_Step.UseVisualStyleBackColor = True
        '
        'LBL_Daten_laden
        '
        Me.LBL_Daten_laden.BackColor = System.Drawing.SystemColors.Window
        Me.LBL_Daten_laden.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Daten_laden.Location = New System.Drawing.Point(16, 137)
        Me.LBL_Daten_laden.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBL_Daten_laden.Name = "LBL_Daten_laden"
        Me.LBL_Daten_laden.Size = New System.Drawing.Size(430, 164)
        Me.LBL_Daten_laden.TabIndex = 91
        Me.LBL_Daten_laden.Text = "Daten werden geladen, bitte warten"
        Me.LBL_Daten_laden.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RenameTool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1095, 838)
        Me.Controls.Add(Me.LBL_Daten_laden)
        Me.Controls.Add(Me.CB_Auto_Step)
        Me.Controls.Add(Me.TB_Auto_Step)
        Me.Controls.Add(Me.BTN_User_Settings)
        Me.Controls.Add(Me.TBextension)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LBLfiler)
        Me.Controls.Add(Me.GBoption)
        Me.Controls.Add(Me.CBsetall)
        Me.Controls.Add(Me.BTNupdate)
        Me.Controls.Add(Me.CBvorschau)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.BTNreset)
        Me.Controls.Add(Me.BTNinfo)
        Me.Controls.Add(Me.BTNexit)
        Me.Controls.Add(Me.CBall)
        Me.Controls.Add(Me.BTNumbenennen)
        Me.Controls.Add(Me.TVOrdner)
        Me.Controls.Add(Me.LBFiles)
        Me.Controls.Add(Me.LBvorschau)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximumSize = New System.Drawing.Size(1194, 974)
        Me.MinimumSize = New System.Drawing.Size(1105, 869)
        Me.Name = "RenameTool"
        Me.Text = "Rename-Tool"
        Me.ContextMenuTV.ResumeLayout(False)
        CType(Me.NumUDstart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUDlang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.NumUDpos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoption.ResumeLayout(False)
        Me.GBoption.PerformLayout()
        CType(Me.NumUDnrstart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUDnrpos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
