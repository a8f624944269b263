Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtB_Feltcode = New System.Windows.Forms.TextBox
        Me.Label_Fcode = New System.Windows.Forms.Label
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportGpxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextTabImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextTabExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsciiReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KmlGlobalMapperToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MeasuresAsTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MeasuresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FossilsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SamplesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UploadPointsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadPointsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HungarianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GeonucleusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TxtB_Leirok = New System.Windows.Forms.TextBox
        Me.Label_Personnel = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtB_Latitude = New System.Windows.Forms.TextBox
        Me.TxtB_Longitude = New System.Windows.Forms.TextBox
        Me.TxtB_Elevation = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Cmbox_Fjelleg = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtB_Helyzet = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtB_Lito = New System.Windows.Forms.TextBox
        Me.Label_Formations = New System.Windows.Forms.Label
        Me.TxtB_Kepzodm = New System.Windows.Forms.TextBox
        Me.Bttn_Hozzaad = New System.Windows.Forms.Button
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_Rtg = New System.Windows.Forms.TabPage
        Me.Bttn_ToRtgstring = New System.Windows.Forms.Button
        Me.Label_rtgstring = New System.Windows.Forms.Label
        Me.Cmbox_Rtgreftipus = New System.Windows.Forms.ComboBox
        Me.ListB_rtgref = New System.Windows.Forms.ListBox
        Me.Label_rtgselected = New System.Windows.Forms.Label
        Me.ListB_rtg = New System.Windows.Forms.ListBox
        Me.TabPage_Meresek = New System.Windows.Forms.TabPage
        Me.Bttn_ClearMsrlist = New System.Windows.Forms.Button
        Me.Bttn_Tomeasurelist = New System.Windows.Forms.Button
        Me.ListB_Measures = New System.Windows.Forms.ListBox
        Me.Label_merList = New System.Windows.Forms.Label
        Me.Label_merkepz = New System.Windows.Forms.Label
        Me.Cmbox_merkepz = New System.Windows.Forms.ComboBox
        Me.Label_mertobj = New System.Windows.Forms.Label
        Me.Cmbox_meres = New System.Windows.Forms.ComboBox
        Me.TxtB_Dip = New System.Windows.Forms.TextBox
        Me.Label_Dip = New System.Windows.Forms.Label
        Me.TxtB_Dipdir = New System.Windows.Forms.TextBox
        Me.Label_Dipdir = New System.Windows.Forms.Label
        Me.TabPage_Fossils = New System.Windows.Forms.TabPage
        Me.Label_FslSelct = New System.Windows.Forms.Label
        Me.Cmbox_Fslsamples = New System.Windows.Forms.ComboBox
        Me.Bttn_Tofossillist = New System.Windows.Forms.Button
        Me.Bttn_ClearFsllist = New System.Windows.Forms.Button
        Me.TxtB_FossilName = New System.Windows.Forms.TextBox
        Me.Label_FslName = New System.Windows.Forms.Label
        Me.Label_FslStr = New System.Windows.Forms.Label
        Me.Cmbox_foskepz = New System.Windows.Forms.ComboBox
        Me.Label_FslList = New System.Windows.Forms.Label
        Me.ListB_fossils = New System.Windows.Forms.ListBox
        Me.TabPage_Foto = New System.Windows.Forms.TabPage
        Me.Bttn_photoUrl_to_list = New System.Windows.Forms.Button
        Me.Bttn_ClearPhotoList = New System.Windows.Forms.Button
        Me.Bttn_PhotosTo_list = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label_PhotoList = New System.Windows.Forms.Label
        Me.ListB_photos = New System.Windows.Forms.ListBox
        Me.TabPage_Sample = New System.Windows.Forms.TabPage
        Me.Bttn_Tosamplelist = New System.Windows.Forms.Button
        Me.Bttn_ClearSmplist = New System.Windows.Forms.Button
        Me.Cmbox_Sampkepz = New System.Windows.Forms.ComboBox
        Me.Label_SampStr = New System.Windows.Forms.Label
        Me.Label_SampList = New System.Windows.Forms.Label
        Me.ListB_Samples = New System.Windows.Forms.ListBox
        Me.Cmbox_Sampcelja = New System.Windows.Forms.ComboBox
        Me.Label_SampPurpose = New System.Windows.Forms.Label
        Me.TxtB_SampleID = New System.Windows.Forms.TextBox
        Me.Label_SampID = New System.Windows.Forms.Label
        Me.TabPage_Comment = New System.Windows.Forms.TabPage
        Me.TxtB_Alias = New System.Windows.Forms.TextBox
        Me.Label_Alias = New System.Windows.Forms.Label
        Me.TxtB_Megj = New System.Windows.Forms.TextBox
        Me.ListB_photoUrl = New System.Windows.Forms.ListBox
        Me.GroupBox_Importance = New System.Windows.Forms.GroupBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label_Pszam = New System.Windows.Forms.Label
        Me.Cmbox_Fcode = New System.Windows.Forms.ComboBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.GroupBox_Planes = New System.Windows.Forms.GroupBox
        Me.Label_PlaneNotes = New System.Windows.Forms.Label
        Me.TextBox_planeNotes = New System.Windows.Forms.TextBox
        Me.ComboBox_PitchDip = New System.Windows.Forms.ComboBox
        Me.Label_PlaneGeom = New System.Windows.Forms.Label
        Me.ComboBox_PlaneGeom = New System.Windows.Forms.ComboBox
        Me.ComboBox_Slickenslide = New System.Windows.Forms.ComboBox
        Me.Button_PitchDelete = New System.Windows.Forms.Button
        Me.ListBox_Pitches = New System.Windows.Forms.ListBox
        Me.Button_PitchToList = New System.Windows.Forms.Button
        Me.Button_PlaneUpdate = New System.Windows.Forms.Button
        Me.ComboBox_PlaneObserv = New System.Windows.Forms.ComboBox
        Me.Label_PlaneObserv = New System.Windows.Forms.Label
        Me.ComboBox_PlaneSize = New System.Windows.Forms.ComboBox
        Me.Label_PlaneSize = New System.Windows.Forms.Label
        Me.TextBox_PitchDip = New System.Windows.Forms.TextBox
        Me.Label_Slickenslide = New System.Windows.Forms.Label
        Me.RadioButton_PlaneUnsure = New System.Windows.Forms.RadioButton
        Me.RadioButton_PlaneSure = New System.Windows.Forms.RadioButton
        Me.GroupBox_Fossils = New System.Windows.Forms.GroupBox
        Me.TextBox_fossilNotes = New System.Windows.Forms.TextBox
        Me.Label_fossilNotes = New System.Windows.Forms.Label
        Me.Button_FossilUpdate = New System.Windows.Forms.Button
        Me.ComboBox_FossilCondition = New System.Windows.Forms.ComboBox
        Me.Label_FossilCondi = New System.Windows.Forms.Label
        Me.Label_FossilSize = New System.Windows.Forms.Label
        Me.TextBox_FossilSize = New System.Windows.Forms.TextBox
        Me.RadioButton_FossilUnsure = New System.Windows.Forms.RadioButton
        Me.RadioButton_FossilSure = New System.Windows.Forms.RadioButton
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Rtg.SuspendLayout()
        Me.TabPage_Meresek.SuspendLayout()
        Me.TabPage_Fossils.SuspendLayout()
        Me.TabPage_Foto.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Sample.SuspendLayout()
        Me.TabPage_Comment.SuspendLayout()
        Me.GroupBox_Importance.SuspendLayout()
        Me.GroupBox_Planes.SuspendLayout()
        Me.GroupBox_Fossils.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtB_Feltcode
        '
        Me.TxtB_Feltcode.Location = New System.Drawing.Point(134, 27)
        Me.TxtB_Feltcode.Name = "TxtB_Feltcode"
        Me.TxtB_Feltcode.Size = New System.Drawing.Size(118, 20)
        Me.TxtB_Feltcode.TabIndex = 1
        '
        'Label_Fcode
        '
        Me.Label_Fcode.AutoSize = True
        Me.Label_Fcode.Location = New System.Drawing.Point(12, 30)
        Me.Label_Fcode.Name = "Label_Fcode"
        Me.Label_Fcode.Size = New System.Drawing.Size(68, 13)
        Me.Label_Fcode.TabIndex = 2
        Me.Label_Fcode.Text = "Feltárás kód:"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ImportToolStripMenuItem, Me.ExportToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OpenToolStripMenuItem.Text = "open kml"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveToolStripMenuItem.Text = "save kml"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportGpxToolStripMenuItem, Me.TextTabImportToolStripMenuItem})
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ImportToolStripMenuItem.Text = "import"
        '
        'ImportGpxToolStripMenuItem
        '
        Me.ImportGpxToolStripMenuItem.Name = "ImportGpxToolStripMenuItem"
        Me.ImportGpxToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.ImportGpxToolStripMenuItem.Text = "gpx file"
        '
        'TextTabImportToolStripMenuItem
        '
        Me.TextTabImportToolStripMenuItem.Name = "TextTabImportToolStripMenuItem"
        Me.TextTabImportToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.TextTabImportToolStripMenuItem.Text = "text tab"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TextTabExportToolStripMenuItem, Me.AsciiReportToolStripMenuItem, Me.KmlGlobalMapperToolStripMenuItem, Me.MeasuresAsTextToolStripMenuItem})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExportToolStripMenuItem.Text = "export"
        '
        'TextTabExportToolStripMenuItem
        '
        Me.TextTabExportToolStripMenuItem.Name = "TextTabExportToolStripMenuItem"
        Me.TextTabExportToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.TextTabExportToolStripMenuItem.Text = "text tab"
        '
        'AsciiReportToolStripMenuItem
        '
        Me.AsciiReportToolStripMenuItem.Name = "AsciiReportToolStripMenuItem"
        Me.AsciiReportToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.AsciiReportToolStripMenuItem.Text = "AscII report"
        '
        'KmlGlobalMapperToolStripMenuItem
        '
        Me.KmlGlobalMapperToolStripMenuItem.Name = "KmlGlobalMapperToolStripMenuItem"
        Me.KmlGlobalMapperToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.KmlGlobalMapperToolStripMenuItem.Text = "kml (Global Mapper)"
        '
        'MeasuresAsTextToolStripMenuItem
        '
        Me.MeasuresAsTextToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeasuresToolStripMenuItem, Me.FossilsToolStripMenuItem, Me.SamplesToolStripMenuItem})
        Me.MeasuresAsTextToolStripMenuItem.Name = "MeasuresAsTextToolStripMenuItem"
        Me.MeasuresAsTextToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.MeasuresAsTextToolStripMenuItem.Text = "database tabs"
        '
        'MeasuresToolStripMenuItem
        '
        Me.MeasuresToolStripMenuItem.Name = "MeasuresToolStripMenuItem"
        Me.MeasuresToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.MeasuresToolStripMenuItem.Text = "Measures"
        '
        'FossilsToolStripMenuItem
        '
        Me.FossilsToolStripMenuItem.Name = "FossilsToolStripMenuItem"
        Me.FossilsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.FossilsToolStripMenuItem.Text = "Fossils"
        '
        'SamplesToolStripMenuItem
        '
        Me.SamplesToolStripMenuItem.Name = "SamplesToolStripMenuItem"
        Me.SamplesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SamplesToolStripMenuItem.Text = "Samples"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "exit"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(860, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearAllToolStripMenuItem, Me.DeleteAllToolStripMenuItem, Me.DeleteSelectedToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'ClearAllToolStripMenuItem
        '
        Me.ClearAllToolStripMenuItem.Name = "ClearAllToolStripMenuItem"
        Me.ClearAllToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClearAllToolStripMenuItem.Text = "clear"
        '
        'DeleteAllToolStripMenuItem
        '
        Me.DeleteAllToolStripMenuItem.Name = "DeleteAllToolStripMenuItem"
        Me.DeleteAllToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DeleteAllToolStripMenuItem.Text = "delete all"
        '
        'DeleteSelectedToolStripMenuItem
        '
        Me.DeleteSelectedToolStripMenuItem.Name = "DeleteSelectedToolStripMenuItem"
        Me.DeleteSelectedToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DeleteSelectedToolStripMenuItem.Text = "delete selected"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToolStripMenuItem, Me.UploadPointsToolStripMenuItem, Me.DownloadPointsToolStripMenuItem, Me.LanguageToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.Enabled = False
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ConnectToolStripMenuItem.Text = "connection"
        '
        'UploadPointsToolStripMenuItem
        '
        Me.UploadPointsToolStripMenuItem.Enabled = False
        Me.UploadPointsToolStripMenuItem.Name = "UploadPointsToolStripMenuItem"
        Me.UploadPointsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.UploadPointsToolStripMenuItem.Text = "upload points"
        '
        'DownloadPointsToolStripMenuItem
        '
        Me.DownloadPointsToolStripMenuItem.Enabled = False
        Me.DownloadPointsToolStripMenuItem.Name = "DownloadPointsToolStripMenuItem"
        Me.DownloadPointsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.DownloadPointsToolStripMenuItem.Text = "download points"
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.HungarianToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        Me.LanguageToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.LanguageToolStripMenuItem.Text = "language"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'HungarianToolStripMenuItem
        '
        Me.HungarianToolStripMenuItem.Name = "HungarianToolStripMenuItem"
        Me.HungarianToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.HungarianToolStripMenuItem.Text = "Hungarian"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeonucleusToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'GeonucleusToolStripMenuItem
        '
        Me.GeonucleusToolStripMenuItem.Name = "GeonucleusToolStripMenuItem"
        Me.GeonucleusToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.GeonucleusToolStripMenuItem.Text = "Geonucleus"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'TxtB_Leirok
        '
        Me.TxtB_Leirok.Location = New System.Drawing.Point(134, 52)
        Me.TxtB_Leirok.Multiline = True
        Me.TxtB_Leirok.Name = "TxtB_Leirok"
        Me.TxtB_Leirok.Size = New System.Drawing.Size(295, 40)
        Me.TxtB_Leirok.TabIndex = 3
        '
        'Label_Personnel
        '
        Me.Label_Personnel.AutoSize = True
        Me.Label_Personnel.Location = New System.Drawing.Point(12, 55)
        Me.Label_Personnel.Name = "Label_Personnel"
        Me.Label_Personnel.Size = New System.Drawing.Size(41, 13)
        Me.Label_Personnel.TabIndex = 4
        Me.Label_Personnel.Text = "Leírók:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Dátum [ÉÉÉÉ.HH.NN]"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Latitude (szélesség)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Longitude (hosszúság)"
        '
        'TxtB_Latitude
        '
        Me.TxtB_Latitude.AllowDrop = True
        Me.TxtB_Latitude.Location = New System.Drawing.Point(134, 124)
        Me.TxtB_Latitude.Name = "TxtB_Latitude"
        Me.TxtB_Latitude.Size = New System.Drawing.Size(118, 20)
        Me.TxtB_Latitude.TabIndex = 9
        '
        'TxtB_Longitude
        '
        Me.TxtB_Longitude.AllowDrop = True
        Me.TxtB_Longitude.Location = New System.Drawing.Point(134, 148)
        Me.TxtB_Longitude.Name = "TxtB_Longitude"
        Me.TxtB_Longitude.Size = New System.Drawing.Size(118, 20)
        Me.TxtB_Longitude.TabIndex = 10
        '
        'TxtB_Elevation
        '
        Me.TxtB_Elevation.BackColor = System.Drawing.SystemColors.Window
        Me.TxtB_Elevation.Location = New System.Drawing.Point(134, 174)
        Me.TxtB_Elevation.Name = "TxtB_Elevation"
        Me.TxtB_Elevation.Size = New System.Drawing.Size(118, 20)
        Me.TxtB_Elevation.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 177)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Magasság (tszf m)"
        '
        'Cmbox_Fjelleg
        '
        Me.Cmbox_Fjelleg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbox_Fjelleg.FormattingEnabled = True
        Me.Cmbox_Fjelleg.Items.AddRange(New Object() {"szál feltárás", "szál- és törmelékes feltárás", "szál- és talajjal fedett feltárás", "szál- törmelékes és talajjal fedett feltárás", "törmelékes feltárás", "törmelékes és talajjal fedett feltárás", "talajjal fedett feltárás", "időszakos feltárás"})
        Me.Cmbox_Fjelleg.Location = New System.Drawing.Point(134, 202)
        Me.Cmbox_Fjelleg.Name = "Cmbox_Fjelleg"
        Me.Cmbox_Fjelleg.Size = New System.Drawing.Size(296, 21)
        Me.Cmbox_Fjelleg.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 205)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Feltárás jellege:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 231)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Feltárás helyzete:"
        '
        'TxtB_Helyzet
        '
        Me.TxtB_Helyzet.Location = New System.Drawing.Point(15, 252)
        Me.TxtB_Helyzet.Multiline = True
        Me.TxtB_Helyzet.Name = "TxtB_Helyzet"
        Me.TxtB_Helyzet.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtB_Helyzet.Size = New System.Drawing.Size(415, 43)
        Me.TxtB_Helyzet.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 298)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(121, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Litológiai megfigyelések:"
        '
        'TxtB_Lito
        '
        Me.TxtB_Lito.Location = New System.Drawing.Point(15, 315)
        Me.TxtB_Lito.Multiline = True
        Me.TxtB_Lito.Name = "TxtB_Lito"
        Me.TxtB_Lito.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtB_Lito.Size = New System.Drawing.Size(415, 95)
        Me.TxtB_Lito.TabIndex = 18
        '
        'Label_Formations
        '
        Me.Label_Formations.AutoSize = True
        Me.Label_Formations.Location = New System.Drawing.Point(12, 417)
        Me.Label_Formations.Name = "Label_Formations"
        Me.Label_Formations.Size = New System.Drawing.Size(83, 13)
        Me.Label_Formations.TabIndex = 19
        Me.Label_Formations.Text = "Képződmények:"
        '
        'TxtB_Kepzodm
        '
        Me.TxtB_Kepzodm.Location = New System.Drawing.Point(134, 414)
        Me.TxtB_Kepzodm.Name = "TxtB_Kepzodm"
        Me.TxtB_Kepzodm.Size = New System.Drawing.Size(296, 20)
        Me.TxtB_Kepzodm.TabIndex = 20
        '
        'Bttn_Hozzaad
        '
        Me.Bttn_Hozzaad.BackColor = System.Drawing.Color.Gold
        Me.Bttn_Hozzaad.Location = New System.Drawing.Point(259, 142)
        Me.Bttn_Hozzaad.Name = "Bttn_Hozzaad"
        Me.Bttn_Hozzaad.Size = New System.Drawing.Size(171, 24)
        Me.Bttn_Hozzaad.TabIndex = 21
        Me.Bttn_Hozzaad.Text = "Hozzáad/Frissít"
        Me.Bttn_Hozzaad.UseVisualStyleBackColor = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(134, 98)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(118, 20)
        Me.DateTimePicker1.TabIndex = 22
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage_Rtg)
        Me.TabControl1.Controls.Add(Me.TabPage_Meresek)
        Me.TabControl1.Controls.Add(Me.TabPage_Fossils)
        Me.TabControl1.Controls.Add(Me.TabPage_Foto)
        Me.TabControl1.Controls.Add(Me.TabPage_Sample)
        Me.TabControl1.Controls.Add(Me.TabPage_Comment)
        Me.TabControl1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TabControl1.Location = New System.Drawing.Point(15, 440)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(415, 130)
        Me.TabControl1.TabIndex = 23
        '
        'TabPage_Rtg
        '
        Me.TabPage_Rtg.Controls.Add(Me.Bttn_ToRtgstring)
        Me.TabPage_Rtg.Controls.Add(Me.Label_rtgstring)
        Me.TabPage_Rtg.Controls.Add(Me.Cmbox_Rtgreftipus)
        Me.TabPage_Rtg.Controls.Add(Me.ListB_rtgref)
        Me.TabPage_Rtg.Controls.Add(Me.Label_rtgselected)
        Me.TabPage_Rtg.Controls.Add(Me.ListB_rtg)
        Me.TabPage_Rtg.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Rtg.Name = "TabPage_Rtg"
        Me.TabPage_Rtg.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Rtg.Size = New System.Drawing.Size(407, 104)
        Me.TabPage_Rtg.TabIndex = 0
        Me.TabPage_Rtg.Text = "Rétegsor"
        Me.TabPage_Rtg.UseVisualStyleBackColor = True
        '
        'Bttn_ToRtgstring
        '
        Me.Bttn_ToRtgstring.Location = New System.Drawing.Point(260, 49)
        Me.Bttn_ToRtgstring.Name = "Bttn_ToRtgstring"
        Me.Bttn_ToRtgstring.Size = New System.Drawing.Size(61, 29)
        Me.Bttn_ToRtgstring.TabIndex = 6
        Me.Bttn_ToRtgstring.Text = "Rögzít"
        Me.Bttn_ToRtgstring.UseVisualStyleBackColor = True
        '
        'Label_rtgstring
        '
        Me.Label_rtgstring.AutoEllipsis = True
        Me.Label_rtgstring.AutoSize = True
        Me.Label_rtgstring.Location = New System.Drawing.Point(3, 81)
        Me.Label_rtgstring.Name = "Label_rtgstring"
        Me.Label_rtgstring.Size = New System.Drawing.Size(56, 13)
        Me.Label_rtgstring.TabIndex = 5
        Me.Label_rtgstring.Text = "Rétegsor: "
        '
        'Cmbox_Rtgreftipus
        '
        Me.Cmbox_Rtgreftipus.FormattingEnabled = True
        Me.Cmbox_Rtgreftipus.Items.AddRange(New Object() {"fölött települ (/)", "alatt települ (\)", "mellett települ (~)", "közbetelepülve ({})", "tektonikus kontaktussal (|)", "kontaktusa ismeretlen (#)"})
        Me.Cmbox_Rtgreftipus.Location = New System.Drawing.Point(260, 22)
        Me.Cmbox_Rtgreftipus.Name = "Cmbox_Rtgreftipus"
        Me.Cmbox_Rtgreftipus.Size = New System.Drawing.Size(144, 21)
        Me.Cmbox_Rtgreftipus.TabIndex = 4
        '
        'ListB_rtgref
        '
        Me.ListB_rtgref.FormattingEnabled = True
        Me.ListB_rtgref.HorizontalScrollbar = True
        Me.ListB_rtgref.Location = New System.Drawing.Point(109, 22)
        Me.ListB_rtgref.Name = "ListB_rtgref"
        Me.ListB_rtgref.Size = New System.Drawing.Size(145, 56)
        Me.ListB_rtgref.TabIndex = 3
        '
        'Label_rtgselected
        '
        Me.Label_rtgselected.AutoSize = True
        Me.Label_rtgselected.Location = New System.Drawing.Point(109, 9)
        Me.Label_rtgselected.Name = "Label_rtgselected"
        Me.Label_rtgselected.Size = New System.Drawing.Size(145, 13)
        Me.Label_rtgselected.TabIndex = 2
        Me.Label_rtgselected.Text = "A kiválasztott képződmény ():"
        '
        'ListB_rtg
        '
        Me.ListB_rtg.FormattingEnabled = True
        Me.ListB_rtg.HorizontalScrollbar = True
        Me.ListB_rtg.Location = New System.Drawing.Point(0, 9)
        Me.ListB_rtg.Name = "ListB_rtg"
        Me.ListB_rtg.Size = New System.Drawing.Size(103, 69)
        Me.ListB_rtg.TabIndex = 0
        '
        'TabPage_Meresek
        '
        Me.TabPage_Meresek.Controls.Add(Me.Bttn_ClearMsrlist)
        Me.TabPage_Meresek.Controls.Add(Me.Bttn_Tomeasurelist)
        Me.TabPage_Meresek.Controls.Add(Me.ListB_Measures)
        Me.TabPage_Meresek.Controls.Add(Me.Label_merList)
        Me.TabPage_Meresek.Controls.Add(Me.Label_merkepz)
        Me.TabPage_Meresek.Controls.Add(Me.Cmbox_merkepz)
        Me.TabPage_Meresek.Controls.Add(Me.Label_mertobj)
        Me.TabPage_Meresek.Controls.Add(Me.Cmbox_meres)
        Me.TabPage_Meresek.Controls.Add(Me.TxtB_Dip)
        Me.TabPage_Meresek.Controls.Add(Me.Label_Dip)
        Me.TabPage_Meresek.Controls.Add(Me.TxtB_Dipdir)
        Me.TabPage_Meresek.Controls.Add(Me.Label_Dipdir)
        Me.TabPage_Meresek.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Meresek.Name = "TabPage_Meresek"
        Me.TabPage_Meresek.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Meresek.Size = New System.Drawing.Size(407, 104)
        Me.TabPage_Meresek.TabIndex = 1
        Me.TabPage_Meresek.Text = "Mérések"
        Me.TabPage_Meresek.UseVisualStyleBackColor = True
        '
        'Bttn_ClearMsrlist
        '
        Me.Bttn_ClearMsrlist.Location = New System.Drawing.Point(176, 56)
        Me.Bttn_ClearMsrlist.Name = "Bttn_ClearMsrlist"
        Me.Bttn_ClearMsrlist.Size = New System.Drawing.Size(71, 24)
        Me.Bttn_ClearMsrlist.TabIndex = 11
        Me.Bttn_ClearMsrlist.Text = "Töröl"
        Me.Bttn_ClearMsrlist.UseVisualStyleBackColor = True
        '
        'Bttn_Tomeasurelist
        '
        Me.Bttn_Tomeasurelist.Location = New System.Drawing.Point(176, 30)
        Me.Bttn_Tomeasurelist.Name = "Bttn_Tomeasurelist"
        Me.Bttn_Tomeasurelist.Size = New System.Drawing.Size(71, 25)
        Me.Bttn_Tomeasurelist.TabIndex = 10
        Me.Bttn_Tomeasurelist.Text = "Felvesz"
        Me.Bttn_Tomeasurelist.UseVisualStyleBackColor = True
        '
        'ListB_Measures
        '
        Me.ListB_Measures.FormattingEnabled = True
        Me.ListB_Measures.HorizontalScrollbar = True
        Me.ListB_Measures.Location = New System.Drawing.Point(251, 31)
        Me.ListB_Measures.Name = "ListB_Measures"
        Me.ListB_Measures.Size = New System.Drawing.Size(152, 69)
        Me.ListB_Measures.Sorted = True
        Me.ListB_Measures.TabIndex = 9
        '
        'Label_merList
        '
        Me.Label_merList.AutoSize = True
        Me.Label_merList.Location = New System.Drawing.Point(248, 16)
        Me.Label_merList.Name = "Label_merList"
        Me.Label_merList.Size = New System.Drawing.Size(51, 13)
        Me.Label_merList.TabIndex = 8
        Me.Label_merList.Text = "Mérések:"
        '
        'Label_merkepz
        '
        Me.Label_merkepz.AutoSize = True
        Me.Label_merkepz.Location = New System.Drawing.Point(6, 83)
        Me.Label_merkepz.Name = "Label_merkepz"
        Me.Label_merkepz.Size = New System.Drawing.Size(117, 13)
        Me.Label_merkepz.TabIndex = 7
        Me.Label_merkepz.Text = "Melyik képződményből:"
        '
        'Cmbox_merkepz
        '
        Me.Cmbox_merkepz.FormattingEnabled = True
        Me.Cmbox_merkepz.Location = New System.Drawing.Point(125, 80)
        Me.Cmbox_merkepz.Name = "Cmbox_merkepz"
        Me.Cmbox_merkepz.Size = New System.Drawing.Size(124, 21)
        Me.Cmbox_merkepz.TabIndex = 6
        '
        'Label_mertobj
        '
        Me.Label_mertobj.AutoSize = True
        Me.Label_mertobj.Location = New System.Drawing.Point(6, 11)
        Me.Label_mertobj.Name = "Label_mertobj"
        Me.Label_mertobj.Size = New System.Drawing.Size(77, 13)
        Me.Label_mertobj.TabIndex = 5
        Me.Label_mertobj.Text = "Mért objektum:"
        '
        'Cmbox_meres
        '
        Me.Cmbox_meres.FormattingEnabled = True
        Me.Cmbox_meres.Items.AddRange(New Object() {"rétegdőlés (BP)", "repedési sík (JP)", "vetősík (FP)", "redőtengely síkja (FDP)", "redőtengely iránya (FDA)", "keresztlemezek síkja (FSP)", "áramlási irány (DC)", "vetőkarc iránya (DS)", "imbrikáció síkja (IP)", "palásság síjka (SP)", "dájk síkja (DP)"})
        Me.Cmbox_meres.Location = New System.Drawing.Point(86, 8)
        Me.Cmbox_meres.Name = "Cmbox_meres"
        Me.Cmbox_meres.Size = New System.Drawing.Size(163, 21)
        Me.Cmbox_meres.TabIndex = 4
        '
        'TxtB_Dip
        '
        Me.TxtB_Dip.Location = New System.Drawing.Point(86, 56)
        Me.TxtB_Dip.Name = "TxtB_Dip"
        Me.TxtB_Dip.Size = New System.Drawing.Size(52, 20)
        Me.TxtB_Dip.TabIndex = 3
        '
        'Label_Dip
        '
        Me.Label_Dip.AutoSize = True
        Me.Label_Dip.Location = New System.Drawing.Point(6, 59)
        Me.Label_Dip.Name = "Label_Dip"
        Me.Label_Dip.Size = New System.Drawing.Size(59, 13)
        Me.Label_Dip.TabIndex = 2
        Me.Label_Dip.Text = "Dőlésszög:"
        '
        'TxtB_Dipdir
        '
        Me.TxtB_Dipdir.Location = New System.Drawing.Point(86, 33)
        Me.TxtB_Dipdir.Name = "TxtB_Dipdir"
        Me.TxtB_Dipdir.Size = New System.Drawing.Size(53, 20)
        Me.TxtB_Dipdir.TabIndex = 1
        '
        'Label_Dipdir
        '
        Me.Label_Dipdir.AutoSize = True
        Me.Label_Dipdir.Location = New System.Drawing.Point(6, 36)
        Me.Label_Dipdir.Name = "Label_Dipdir"
        Me.Label_Dipdir.Size = New System.Drawing.Size(59, 13)
        Me.Label_Dipdir.TabIndex = 0
        Me.Label_Dipdir.Text = "Dőlésirány:"
        '
        'TabPage_Fossils
        '
        Me.TabPage_Fossils.Controls.Add(Me.Label_FslSelct)
        Me.TabPage_Fossils.Controls.Add(Me.Cmbox_Fslsamples)
        Me.TabPage_Fossils.Controls.Add(Me.Bttn_Tofossillist)
        Me.TabPage_Fossils.Controls.Add(Me.Bttn_ClearFsllist)
        Me.TabPage_Fossils.Controls.Add(Me.TxtB_FossilName)
        Me.TabPage_Fossils.Controls.Add(Me.Label_FslName)
        Me.TabPage_Fossils.Controls.Add(Me.Label_FslStr)
        Me.TabPage_Fossils.Controls.Add(Me.Cmbox_foskepz)
        Me.TabPage_Fossils.Controls.Add(Me.Label_FslList)
        Me.TabPage_Fossils.Controls.Add(Me.ListB_fossils)
        Me.TabPage_Fossils.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Fossils.Name = "TabPage_Fossils"
        Me.TabPage_Fossils.Size = New System.Drawing.Size(407, 104)
        Me.TabPage_Fossils.TabIndex = 2
        Me.TabPage_Fossils.Text = "Fosszíliák"
        Me.TabPage_Fossils.UseVisualStyleBackColor = True
        '
        'Label_FslSelct
        '
        Me.Label_FslSelct.AutoSize = True
        Me.Label_FslSelct.Location = New System.Drawing.Point(6, 34)
        Me.Label_FslSelct.Name = "Label_FslSelct"
        Me.Label_FslSelct.Size = New System.Drawing.Size(86, 13)
        Me.Label_FslSelct.TabIndex = 15
        Me.Label_FslSelct.Text = "Választható lista:"
        '
        'Cmbox_Fslsamples
        '
        Me.Cmbox_Fslsamples.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbox_Fslsamples.FormattingEnabled = True
        Me.Cmbox_Fslsamples.Items.AddRange(New Object() {"alga bekérgezés", "algagumók", "ammonitesz", "aptichus", "aptichus (ammonitesz)", "Assilina", "belemnitesz", "belemnitesz rostrum", "Bositra", "Brachiodontes", "Brachiopoda", "Calpionella", "Cardium", "Chlamys", "Congeria", "Conus", "Corbus", "Cyclolites", "csiga kőbél", "csigahéjj", "csonttöredék", "Discocyclina", "Dreisena", "Echinoidea", "féregjárat", "fogtöredék", "Foraminifera", "fúrómoszat", "gastropoda", "Glycimeris", "gyökérlenyomat", "Helicopsis", "Helix", "kagyló", "kagylóhéjj", "kagylólenyomat", "korall", "korall (magányos)", "korall (telepes)", "kovás fatörzs", "krinoidea", "levél lenyomat", "Lithotamnium", "lösz csiga", "Macrta", "Megalodus", "Melanopsis", "Meretix", "Miliolina", "Natica", "növénylenyomat", "növénylenyomat (nád)", "növénymaradvány", "Nummulites millecaput", "Nummulites perforatus", "Nummulites striatus", "Nummulites subplanulatus", "nummulitesz", "Operculina", "Ostrea", "Ostrea héjj", "Pecten", "Pelecypoda", "Philloceras", "Posidonia", "Radiolária", "rák", "Rotularia", "süntüske", "szárazföldi emlős (fog)", "talpjegyek", "Tellina", "Turritella", "Viviparus"})
        Me.Cmbox_Fslsamples.Location = New System.Drawing.Point(97, 31)
        Me.Cmbox_Fslsamples.Name = "Cmbox_Fslsamples"
        Me.Cmbox_Fslsamples.Size = New System.Drawing.Size(149, 21)
        Me.Cmbox_Fslsamples.Sorted = True
        Me.Cmbox_Fslsamples.TabIndex = 14
        '
        'Bttn_Tofossillist
        '
        Me.Bttn_Tofossillist.Location = New System.Drawing.Point(98, 55)
        Me.Bttn_Tofossillist.Name = "Bttn_Tofossillist"
        Me.Bttn_Tofossillist.Size = New System.Drawing.Size(72, 22)
        Me.Bttn_Tofossillist.TabIndex = 13
        Me.Bttn_Tofossillist.Text = "Felvesz"
        Me.Bttn_Tofossillist.UseVisualStyleBackColor = True
        '
        'Bttn_ClearFsllist
        '
        Me.Bttn_ClearFsllist.Location = New System.Drawing.Point(174, 55)
        Me.Bttn_ClearFsllist.Name = "Bttn_ClearFsllist"
        Me.Bttn_ClearFsllist.Size = New System.Drawing.Size(72, 22)
        Me.Bttn_ClearFsllist.TabIndex = 12
        Me.Bttn_ClearFsllist.Text = "Töröl"
        Me.Bttn_ClearFsllist.UseVisualStyleBackColor = True
        '
        'TxtB_FossilName
        '
        Me.TxtB_FossilName.Location = New System.Drawing.Point(97, 8)
        Me.TxtB_FossilName.Name = "TxtB_FossilName"
        Me.TxtB_FossilName.Size = New System.Drawing.Size(148, 20)
        Me.TxtB_FossilName.TabIndex = 11
        '
        'Label_FslName
        '
        Me.Label_FslName.AutoSize = True
        Me.Label_FslName.Location = New System.Drawing.Point(6, 11)
        Me.Label_FslName.Name = "Label_FslName"
        Me.Label_FslName.Size = New System.Drawing.Size(78, 13)
        Me.Label_FslName.TabIndex = 10
        Me.Label_FslName.Text = "Fosszília neve:"
        '
        'Label_FslStr
        '
        Me.Label_FslStr.AutoSize = True
        Me.Label_FslStr.Location = New System.Drawing.Point(6, 83)
        Me.Label_FslStr.Name = "Label_FslStr"
        Me.Label_FslStr.Size = New System.Drawing.Size(117, 13)
        Me.Label_FslStr.TabIndex = 9
        Me.Label_FslStr.Text = "Melyik képződményből:"
        '
        'Cmbox_foskepz
        '
        Me.Cmbox_foskepz.FormattingEnabled = True
        Me.Cmbox_foskepz.Location = New System.Drawing.Point(129, 80)
        Me.Cmbox_foskepz.Name = "Cmbox_foskepz"
        Me.Cmbox_foskepz.Size = New System.Drawing.Size(117, 21)
        Me.Cmbox_foskepz.TabIndex = 8
        '
        'Label_FslList
        '
        Me.Label_FslList.AutoSize = True
        Me.Label_FslList.Location = New System.Drawing.Point(248, 15)
        Me.Label_FslList.Name = "Label_FslList"
        Me.Label_FslList.Size = New System.Drawing.Size(57, 13)
        Me.Label_FslList.TabIndex = 1
        Me.Label_FslList.Text = "Fosszíliák:"
        '
        'ListB_fossils
        '
        Me.ListB_fossils.FormattingEnabled = True
        Me.ListB_fossils.HorizontalScrollbar = True
        Me.ListB_fossils.Location = New System.Drawing.Point(251, 31)
        Me.ListB_fossils.Name = "ListB_fossils"
        Me.ListB_fossils.Size = New System.Drawing.Size(154, 69)
        Me.ListB_fossils.Sorted = True
        Me.ListB_fossils.TabIndex = 0
        '
        'TabPage_Foto
        '
        Me.TabPage_Foto.Controls.Add(Me.Bttn_photoUrl_to_list)
        Me.TabPage_Foto.Controls.Add(Me.Bttn_ClearPhotoList)
        Me.TabPage_Foto.Controls.Add(Me.Bttn_PhotosTo_list)
        Me.TabPage_Foto.Controls.Add(Me.PictureBox1)
        Me.TabPage_Foto.Controls.Add(Me.Label_PhotoList)
        Me.TabPage_Foto.Controls.Add(Me.ListB_photos)
        Me.TabPage_Foto.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Foto.Name = "TabPage_Foto"
        Me.TabPage_Foto.Size = New System.Drawing.Size(407, 104)
        Me.TabPage_Foto.TabIndex = 3
        Me.TabPage_Foto.Text = "Fotók"
        Me.TabPage_Foto.UseVisualStyleBackColor = True
        '
        'Bttn_photoUrl_to_list
        '
        Me.Bttn_photoUrl_to_list.Location = New System.Drawing.Point(176, 52)
        Me.Bttn_photoUrl_to_list.Name = "Bttn_photoUrl_to_list"
        Me.Bttn_photoUrl_to_list.Size = New System.Drawing.Size(70, 22)
        Me.Bttn_photoUrl_to_list.TabIndex = 14
        Me.Bttn_photoUrl_to_list.Text = "Url"
        Me.Bttn_photoUrl_to_list.UseVisualStyleBackColor = True
        '
        'Bttn_ClearPhotoList
        '
        Me.Bttn_ClearPhotoList.Location = New System.Drawing.Point(176, 78)
        Me.Bttn_ClearPhotoList.Name = "Bttn_ClearPhotoList"
        Me.Bttn_ClearPhotoList.Size = New System.Drawing.Size(71, 22)
        Me.Bttn_ClearPhotoList.TabIndex = 13
        Me.Bttn_ClearPhotoList.Text = "Töröl"
        Me.Bttn_ClearPhotoList.UseVisualStyleBackColor = True
        '
        'Bttn_PhotosTo_list
        '
        Me.Bttn_PhotosTo_list.Location = New System.Drawing.Point(176, 30)
        Me.Bttn_PhotosTo_list.Name = "Bttn_PhotosTo_list"
        Me.Bttn_PhotosTo_list.Size = New System.Drawing.Size(71, 22)
        Me.Bttn_PhotosTo_list.TabIndex = 12
        Me.Bttn_PhotosTo_list.Text = "Felvesz"
        Me.Bttn_PhotosTo_list.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(3, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(147, 99)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Label_PhotoList
        '
        Me.Label_PhotoList.AutoSize = True
        Me.Label_PhotoList.Location = New System.Drawing.Point(248, 15)
        Me.Label_PhotoList.Name = "Label_PhotoList"
        Me.Label_PhotoList.Size = New System.Drawing.Size(37, 13)
        Me.Label_PhotoList.TabIndex = 1
        Me.Label_PhotoList.Text = "Fotók:"
        '
        'ListB_photos
        '
        Me.ListB_photos.FormattingEnabled = True
        Me.ListB_photos.HorizontalScrollbar = True
        Me.ListB_photos.Location = New System.Drawing.Point(251, 31)
        Me.ListB_photos.Name = "ListB_photos"
        Me.ListB_photos.Size = New System.Drawing.Size(153, 69)
        Me.ListB_photos.TabIndex = 0
        '
        'TabPage_Sample
        '
        Me.TabPage_Sample.Controls.Add(Me.Bttn_Tosamplelist)
        Me.TabPage_Sample.Controls.Add(Me.Bttn_ClearSmplist)
        Me.TabPage_Sample.Controls.Add(Me.Cmbox_Sampkepz)
        Me.TabPage_Sample.Controls.Add(Me.Label_SampStr)
        Me.TabPage_Sample.Controls.Add(Me.Label_SampList)
        Me.TabPage_Sample.Controls.Add(Me.ListB_Samples)
        Me.TabPage_Sample.Controls.Add(Me.Cmbox_Sampcelja)
        Me.TabPage_Sample.Controls.Add(Me.Label_SampPurpose)
        Me.TabPage_Sample.Controls.Add(Me.TxtB_SampleID)
        Me.TabPage_Sample.Controls.Add(Me.Label_SampID)
        Me.TabPage_Sample.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Sample.Name = "TabPage_Sample"
        Me.TabPage_Sample.Size = New System.Drawing.Size(407, 104)
        Me.TabPage_Sample.TabIndex = 4
        Me.TabPage_Sample.Text = "Minták"
        Me.TabPage_Sample.UseVisualStyleBackColor = True
        '
        'Bttn_Tosamplelist
        '
        Me.Bttn_Tosamplelist.Location = New System.Drawing.Point(98, 55)
        Me.Bttn_Tosamplelist.Name = "Bttn_Tosamplelist"
        Me.Bttn_Tosamplelist.Size = New System.Drawing.Size(72, 22)
        Me.Bttn_Tosamplelist.TabIndex = 9
        Me.Bttn_Tosamplelist.Text = "Felvesz"
        Me.Bttn_Tosamplelist.UseVisualStyleBackColor = True
        '
        'Bttn_ClearSmplist
        '
        Me.Bttn_ClearSmplist.Location = New System.Drawing.Point(174, 55)
        Me.Bttn_ClearSmplist.Name = "Bttn_ClearSmplist"
        Me.Bttn_ClearSmplist.Size = New System.Drawing.Size(72, 22)
        Me.Bttn_ClearSmplist.TabIndex = 8
        Me.Bttn_ClearSmplist.Text = "Töröl"
        Me.Bttn_ClearSmplist.UseVisualStyleBackColor = True
        '
        'Cmbox_Sampkepz
        '
        Me.Cmbox_Sampkepz.FormattingEnabled = True
        Me.Cmbox_Sampkepz.Location = New System.Drawing.Point(129, 80)
        Me.Cmbox_Sampkepz.Name = "Cmbox_Sampkepz"
        Me.Cmbox_Sampkepz.Size = New System.Drawing.Size(117, 21)
        Me.Cmbox_Sampkepz.TabIndex = 7
        '
        'Label_SampStr
        '
        Me.Label_SampStr.AutoSize = True
        Me.Label_SampStr.Location = New System.Drawing.Point(6, 83)
        Me.Label_SampStr.Name = "Label_SampStr"
        Me.Label_SampStr.Size = New System.Drawing.Size(117, 13)
        Me.Label_SampStr.TabIndex = 6
        Me.Label_SampStr.Text = "Melyik képződményből:"
        '
        'Label_SampList
        '
        Me.Label_SampList.AutoSize = True
        Me.Label_SampList.Location = New System.Drawing.Point(248, 15)
        Me.Label_SampList.Name = "Label_SampList"
        Me.Label_SampList.Size = New System.Drawing.Size(42, 13)
        Me.Label_SampList.TabIndex = 5
        Me.Label_SampList.Text = "Minták:"
        '
        'ListB_Samples
        '
        Me.ListB_Samples.FormattingEnabled = True
        Me.ListB_Samples.HorizontalScrollbar = True
        Me.ListB_Samples.Location = New System.Drawing.Point(251, 31)
        Me.ListB_Samples.Name = "ListB_Samples"
        Me.ListB_Samples.Size = New System.Drawing.Size(153, 69)
        Me.ListB_Samples.TabIndex = 4
        '
        'Cmbox_Sampcelja
        '
        Me.Cmbox_Sampcelja.FormattingEnabled = True
        Me.Cmbox_Sampcelja.Items.AddRange(New Object() {"Vékonycsiszolat (TS)", "Felületi csiszolat (PS)", "Paleontológia (PAL)", "Röntgen (XRD)", "Kémiai elemzés (C)", "Kormeghatározás (AGE)", "Kézipéldány (H)", "egyéb (E)"})
        Me.Cmbox_Sampcelja.Location = New System.Drawing.Point(97, 31)
        Me.Cmbox_Sampcelja.Name = "Cmbox_Sampcelja"
        Me.Cmbox_Sampcelja.Size = New System.Drawing.Size(149, 21)
        Me.Cmbox_Sampcelja.TabIndex = 3
        '
        'Label_SampPurpose
        '
        Me.Label_SampPurpose.AutoSize = True
        Me.Label_SampPurpose.Location = New System.Drawing.Point(6, 34)
        Me.Label_SampPurpose.Name = "Label_SampPurpose"
        Me.Label_SampPurpose.Size = New System.Drawing.Size(84, 13)
        Me.Label_SampPurpose.TabIndex = 2
        Me.Label_SampPurpose.Text = "Mintavétel célja:"
        '
        'TxtB_SampleID
        '
        Me.TxtB_SampleID.Location = New System.Drawing.Point(97, 8)
        Me.TxtB_SampleID.Name = "TxtB_SampleID"
        Me.TxtB_SampleID.Size = New System.Drawing.Size(148, 20)
        Me.TxtB_SampleID.TabIndex = 1
        '
        'Label_SampID
        '
        Me.Label_SampID.AutoSize = True
        Me.Label_SampID.Location = New System.Drawing.Point(6, 11)
        Me.Label_SampID.Name = "Label_SampID"
        Me.Label_SampID.Size = New System.Drawing.Size(86, 13)
        Me.Label_SampID.TabIndex = 0
        Me.Label_SampID.Text = "Minta azonosító:"
        '
        'TabPage_Comment
        '
        Me.TabPage_Comment.Controls.Add(Me.TxtB_Alias)
        Me.TabPage_Comment.Controls.Add(Me.Label_Alias)
        Me.TabPage_Comment.Controls.Add(Me.TxtB_Megj)
        Me.TabPage_Comment.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Comment.Name = "TabPage_Comment"
        Me.TabPage_Comment.Size = New System.Drawing.Size(407, 104)
        Me.TabPage_Comment.TabIndex = 5
        Me.TabPage_Comment.Text = "Megjegyzés"
        Me.TabPage_Comment.UseVisualStyleBackColor = True
        '
        'TxtB_Alias
        '
        Me.TxtB_Alias.Location = New System.Drawing.Point(188, 78)
        Me.TxtB_Alias.Name = "TxtB_Alias"
        Me.TxtB_Alias.Size = New System.Drawing.Size(217, 20)
        Me.TxtB_Alias.TabIndex = 2
        '
        'Label_Alias
        '
        Me.Label_Alias.AutoSize = True
        Me.Label_Alias.Location = New System.Drawing.Point(3, 81)
        Me.Label_Alias.Name = "Label_Alias"
        Me.Label_Alias.Size = New System.Drawing.Size(170, 13)
        Me.Label_Alias.TabIndex = 1
        Me.Label_Alias.Text = "Alias (feltárás más néven ugyanitt):"
        '
        'TxtB_Megj
        '
        Me.TxtB_Megj.Location = New System.Drawing.Point(0, 0)
        Me.TxtB_Megj.Multiline = True
        Me.TxtB_Megj.Name = "TxtB_Megj"
        Me.TxtB_Megj.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtB_Megj.Size = New System.Drawing.Size(406, 70)
        Me.TxtB_Megj.TabIndex = 0
        '
        'ListB_photoUrl
        '
        Me.ListB_photoUrl.Enabled = False
        Me.ListB_photoUrl.FormattingEnabled = True
        Me.ListB_photoUrl.Location = New System.Drawing.Point(439, 514)
        Me.ListB_photoUrl.Name = "ListB_photoUrl"
        Me.ListB_photoUrl.Size = New System.Drawing.Size(414, 56)
        Me.ListB_photoUrl.TabIndex = 14
        Me.ListB_photoUrl.Visible = False
        '
        'GroupBox_Importance
        '
        Me.GroupBox_Importance.Controls.Add(Me.RadioButton3)
        Me.GroupBox_Importance.Controls.Add(Me.RadioButton2)
        Me.GroupBox_Importance.Controls.Add(Me.RadioButton1)
        Me.GroupBox_Importance.Location = New System.Drawing.Point(259, 95)
        Me.GroupBox_Importance.Name = "GroupBox_Importance"
        Me.GroupBox_Importance.Size = New System.Drawing.Size(171, 41)
        Me.GroupBox_Importance.TabIndex = 24
        Me.GroupBox_Importance.TabStop = False
        Me.GroupBox_Importance.Text = "Feltárás jelentőssége"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(120, 17)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(48, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "nagy"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(53, 17)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(65, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "közepes"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 17)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(46, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "kicsi"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label_Pszam
        '
        Me.Label_Pszam.AutoSize = True
        Me.Label_Pszam.Location = New System.Drawing.Point(256, 169)
        Me.Label_Pszam.Name = "Label_Pszam"
        Me.Label_Pszam.Size = New System.Drawing.Size(77, 13)
        Me.Label_Pszam.TabIndex = 25
        Me.Label_Pszam.Text = "Pontok száma:"
        '
        'Cmbox_Fcode
        '
        Me.Cmbox_Fcode.FormattingEnabled = True
        Me.Cmbox_Fcode.Location = New System.Drawing.Point(275, 26)
        Me.Cmbox_Fcode.Name = "Cmbox_Fcode"
        Me.Cmbox_Fcode.Size = New System.Drawing.Size(155, 21)
        Me.Cmbox_Fcode.TabIndex = 26
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(15, 71)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(110, 30)
        Me.ListBox1.TabIndex = 27
        Me.ListBox1.Visible = False
        '
        'GroupBox_Planes
        '
        Me.GroupBox_Planes.Controls.Add(Me.Label_PlaneNotes)
        Me.GroupBox_Planes.Controls.Add(Me.TextBox_planeNotes)
        Me.GroupBox_Planes.Controls.Add(Me.ComboBox_PitchDip)
        Me.GroupBox_Planes.Controls.Add(Me.Label_PlaneGeom)
        Me.GroupBox_Planes.Controls.Add(Me.ComboBox_PlaneGeom)
        Me.GroupBox_Planes.Controls.Add(Me.ComboBox_Slickenslide)
        Me.GroupBox_Planes.Controls.Add(Me.Button_PitchDelete)
        Me.GroupBox_Planes.Controls.Add(Me.ListBox_Pitches)
        Me.GroupBox_Planes.Controls.Add(Me.Button_PitchToList)
        Me.GroupBox_Planes.Controls.Add(Me.Button_PlaneUpdate)
        Me.GroupBox_Planes.Controls.Add(Me.ComboBox_PlaneObserv)
        Me.GroupBox_Planes.Controls.Add(Me.Label_PlaneObserv)
        Me.GroupBox_Planes.Controls.Add(Me.ComboBox_PlaneSize)
        Me.GroupBox_Planes.Controls.Add(Me.Label_PlaneSize)
        Me.GroupBox_Planes.Controls.Add(Me.TextBox_PitchDip)
        Me.GroupBox_Planes.Controls.Add(Me.Label_Slickenslide)
        Me.GroupBox_Planes.Controls.Add(Me.RadioButton_PlaneUnsure)
        Me.GroupBox_Planes.Controls.Add(Me.RadioButton_PlaneSure)
        Me.GroupBox_Planes.Enabled = False
        Me.GroupBox_Planes.Location = New System.Drawing.Point(15, 572)
        Me.GroupBox_Planes.Name = "GroupBox_Planes"
        Me.GroupBox_Planes.Size = New System.Drawing.Size(414, 143)
        Me.GroupBox_Planes.TabIndex = 28
        Me.GroupBox_Planes.TabStop = False
        Me.GroupBox_Planes.Text = "Mért sík jellemzői"
        Me.GroupBox_Planes.Visible = False
        '
        'Label_PlaneNotes
        '
        Me.Label_PlaneNotes.AutoSize = True
        Me.Label_PlaneNotes.Location = New System.Drawing.Point(3, 120)
        Me.Label_PlaneNotes.Name = "Label_PlaneNotes"
        Me.Label_PlaneNotes.Size = New System.Drawing.Size(66, 13)
        Me.Label_PlaneNotes.TabIndex = 19
        Me.Label_PlaneNotes.Text = "Megjegyzés:"
        '
        'TextBox_planeNotes
        '
        Me.TextBox_planeNotes.Location = New System.Drawing.Point(79, 117)
        Me.TextBox_planeNotes.Name = "TextBox_planeNotes"
        Me.TextBox_planeNotes.Size = New System.Drawing.Size(327, 20)
        Me.TextBox_planeNotes.TabIndex = 18
        '
        'ComboBox_PitchDip
        '
        Me.ComboBox_PitchDip.FormattingEnabled = True
        Me.ComboBox_PitchDip.Items.AddRange(New Object() {"É", "D", "K", "NY"})
        Me.ComboBox_PitchDip.Location = New System.Drawing.Point(356, 11)
        Me.ComboBox_PitchDip.Name = "ComboBox_PitchDip"
        Me.ComboBox_PitchDip.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox_PitchDip.TabIndex = 17
        '
        'Label_PlaneGeom
        '
        Me.Label_PlaneGeom.AutoSize = True
        Me.Label_PlaneGeom.Location = New System.Drawing.Point(3, 93)
        Me.Label_PlaneGeom.Name = "Label_PlaneGeom"
        Me.Label_PlaneGeom.Size = New System.Drawing.Size(58, 13)
        Me.Label_PlaneGeom.TabIndex = 16
        Me.Label_PlaneGeom.Text = "Geometria:"
        '
        'ComboBox_PlaneGeom
        '
        Me.ComboBox_PlaneGeom.FormattingEnabled = True
        Me.ComboBox_PlaneGeom.Items.AddRange(New Object() {"sima (pln)", "hajló (crv)", "hullámos (wvy)", "gumós (ndl)", "érdes (rgh)", "cikcakkos (knk)"})
        Me.ComboBox_PlaneGeom.Location = New System.Drawing.Point(79, 89)
        Me.ComboBox_PlaneGeom.Name = "ComboBox_PlaneGeom"
        Me.ComboBox_PlaneGeom.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox_PlaneGeom.TabIndex = 15
        '
        'ComboBox_Slickenslide
        '
        Me.ComboBox_Slickenslide.DropDownWidth = 130
        Me.ComboBox_Slickenslide.FormattingEnabled = True
        Me.ComboBox_Slickenslide.Items.AddRange(New Object() {"normál (NF)", "feltolódás (TF)", "jobbos (RL)", "balos (LL)", "jobbos normál (RLN)", "jobbos feltolódás (RLT)", "balos normál (LLN)", "balos feltolódás (LLT)", "nem tudni (U)"})
        Me.ComboBox_Slickenslide.Location = New System.Drawing.Point(189, 32)
        Me.ComboBox_Slickenslide.Name = "ComboBox_Slickenslide"
        Me.ComboBox_Slickenslide.Size = New System.Drawing.Size(115, 21)
        Me.ComboBox_Slickenslide.TabIndex = 14
        '
        'Button_PitchDelete
        '
        Me.Button_PitchDelete.Location = New System.Drawing.Point(251, 86)
        Me.Button_PitchDelete.Name = "Button_PitchDelete"
        Me.Button_PitchDelete.Size = New System.Drawing.Size(53, 24)
        Me.Button_PitchDelete.TabIndex = 13
        Me.Button_PitchDelete.Text = "Töröl"
        Me.Button_PitchDelete.UseVisualStyleBackColor = True
        '
        'ListBox_Pitches
        '
        Me.ListBox_Pitches.FormattingEnabled = True
        Me.ListBox_Pitches.Location = New System.Drawing.Point(307, 41)
        Me.ListBox_Pitches.Name = "ListBox_Pitches"
        Me.ListBox_Pitches.Size = New System.Drawing.Size(99, 69)
        Me.ListBox_Pitches.TabIndex = 12
        '
        'Button_PitchToList
        '
        Me.Button_PitchToList.Location = New System.Drawing.Point(251, 57)
        Me.Button_PitchToList.Name = "Button_PitchToList"
        Me.Button_PitchToList.Size = New System.Drawing.Size(53, 25)
        Me.Button_PitchToList.TabIndex = 11
        Me.Button_PitchToList.Text = "Felvesz"
        Me.Button_PitchToList.UseVisualStyleBackColor = True
        '
        'Button_PlaneUpdate
        '
        Me.Button_PlaneUpdate.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button_PlaneUpdate.Location = New System.Drawing.Point(169, 86)
        Me.Button_PlaneUpdate.Name = "Button_PlaneUpdate"
        Me.Button_PlaneUpdate.Size = New System.Drawing.Size(76, 24)
        Me.Button_PlaneUpdate.TabIndex = 10
        Me.Button_PlaneUpdate.Text = "OK"
        Me.Button_PlaneUpdate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_PlaneUpdate.UseVisualStyleBackColor = False
        '
        'ComboBox_PlaneObserv
        '
        Me.ComboBox_PlaneObserv.FormattingEnabled = True
        Me.ComboBox_PlaneObserv.Items.AddRange(New Object() {"agyagos kitöltés (cl)", "karbonátos felszín (ca)", "kvarc telér (qt)", "breccsás (br)"})
        Me.ComboBox_PlaneObserv.Location = New System.Drawing.Point(79, 61)
        Me.ComboBox_PlaneObserv.Name = "ComboBox_PlaneObserv"
        Me.ComboBox_PlaneObserv.Size = New System.Drawing.Size(130, 21)
        Me.ComboBox_PlaneObserv.TabIndex = 9
        '
        'Label_PlaneObserv
        '
        Me.Label_PlaneObserv.AutoSize = True
        Me.Label_PlaneObserv.Location = New System.Drawing.Point(3, 64)
        Me.Label_PlaneObserv.Name = "Label_PlaneObserv"
        Me.Label_PlaneObserv.Size = New System.Drawing.Size(78, 13)
        Me.Label_PlaneObserv.TabIndex = 8
        Me.Label_PlaneObserv.Text = "Megfigyelések:"
        '
        'ComboBox_PlaneSize
        '
        Me.ComboBox_PlaneSize.DropDownWidth = 100
        Me.ComboBox_PlaneSize.FormattingEnabled = True
        Me.ComboBox_PlaneSize.Items.AddRange(New Object() {"nagy >100 nm (1)", "közepes >10 nm (2)", "kicsi <10 nm (3)"})
        Me.ComboBox_PlaneSize.Location = New System.Drawing.Point(79, 35)
        Me.ComboBox_PlaneSize.Name = "ComboBox_PlaneSize"
        Me.ComboBox_PlaneSize.Size = New System.Drawing.Size(87, 21)
        Me.ComboBox_PlaneSize.TabIndex = 7
        '
        'Label_PlaneSize
        '
        Me.Label_PlaneSize.AutoSize = True
        Me.Label_PlaneSize.Location = New System.Drawing.Point(3, 38)
        Me.Label_PlaneSize.Name = "Label_PlaneSize"
        Me.Label_PlaneSize.Size = New System.Drawing.Size(43, 13)
        Me.Label_PlaneSize.TabIndex = 6
        Me.Label_PlaneSize.Text = "Mérete:"
        '
        'TextBox_PitchDip
        '
        Me.TextBox_PitchDip.Location = New System.Drawing.Point(307, 12)
        Me.TextBox_PitchDip.Name = "TextBox_PitchDip"
        Me.TextBox_PitchDip.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_PitchDip.TabIndex = 5
        '
        'Label_Slickenslide
        '
        Me.Label_Slickenslide.AutoSize = True
        Me.Label_Slickenslide.Location = New System.Drawing.Point(186, 16)
        Me.Label_Slickenslide.Name = "Label_Slickenslide"
        Me.Label_Slickenslide.Size = New System.Drawing.Size(118, 13)
        Me.Label_Slickenslide.TabIndex = 2
        Me.Label_Slickenslide.Text = "Vetőkarc szöge, iránya:"
        Me.Label_Slickenslide.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RadioButton_PlaneUnsure
        '
        Me.RadioButton_PlaneUnsure.AutoSize = True
        Me.RadioButton_PlaneUnsure.Location = New System.Drawing.Point(65, 14)
        Me.RadioButton_PlaneUnsure.Name = "RadioButton_PlaneUnsure"
        Me.RadioButton_PlaneUnsure.Size = New System.Drawing.Size(79, 17)
        Me.RadioButton_PlaneUnsure.TabIndex = 1
        Me.RadioButton_PlaneUnsure.Text = "Bizonytalan"
        Me.RadioButton_PlaneUnsure.UseVisualStyleBackColor = True
        '
        'RadioButton_PlaneSure
        '
        Me.RadioButton_PlaneSure.AutoSize = True
        Me.RadioButton_PlaneSure.Location = New System.Drawing.Point(6, 14)
        Me.RadioButton_PlaneSure.Name = "RadioButton_PlaneSure"
        Me.RadioButton_PlaneSure.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton_PlaneSure.TabIndex = 0
        Me.RadioButton_PlaneSure.Text = "Biztos"
        Me.RadioButton_PlaneSure.UseVisualStyleBackColor = True
        '
        'GroupBox_Fossils
        '
        Me.GroupBox_Fossils.Controls.Add(Me.TextBox_fossilNotes)
        Me.GroupBox_Fossils.Controls.Add(Me.Label_fossilNotes)
        Me.GroupBox_Fossils.Controls.Add(Me.Button_FossilUpdate)
        Me.GroupBox_Fossils.Controls.Add(Me.ComboBox_FossilCondition)
        Me.GroupBox_Fossils.Controls.Add(Me.Label_FossilCondi)
        Me.GroupBox_Fossils.Controls.Add(Me.Label_FossilSize)
        Me.GroupBox_Fossils.Controls.Add(Me.TextBox_FossilSize)
        Me.GroupBox_Fossils.Controls.Add(Me.RadioButton_FossilUnsure)
        Me.GroupBox_Fossils.Controls.Add(Me.RadioButton_FossilSure)
        Me.GroupBox_Fossils.Enabled = False
        Me.GroupBox_Fossils.Location = New System.Drawing.Point(439, 571)
        Me.GroupBox_Fossils.Name = "GroupBox_Fossils"
        Me.GroupBox_Fossils.Size = New System.Drawing.Size(414, 116)
        Me.GroupBox_Fossils.TabIndex = 29
        Me.GroupBox_Fossils.TabStop = False
        Me.GroupBox_Fossils.Text = "Fosszília jellemzői"
        Me.GroupBox_Fossils.Visible = False
        '
        'TextBox_fossilNotes
        '
        Me.TextBox_fossilNotes.Location = New System.Drawing.Point(79, 61)
        Me.TextBox_fossilNotes.Name = "TextBox_fossilNotes"
        Me.TextBox_fossilNotes.Size = New System.Drawing.Size(329, 20)
        Me.TextBox_fossilNotes.TabIndex = 12
        '
        'Label_fossilNotes
        '
        Me.Label_fossilNotes.AutoSize = True
        Me.Label_fossilNotes.Location = New System.Drawing.Point(3, 66)
        Me.Label_fossilNotes.Name = "Label_fossilNotes"
        Me.Label_fossilNotes.Size = New System.Drawing.Size(66, 13)
        Me.Label_fossilNotes.TabIndex = 11
        Me.Label_fossilNotes.Text = "Megjegyzés:"
        '
        'Button_FossilUpdate
        '
        Me.Button_FossilUpdate.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button_FossilUpdate.Location = New System.Drawing.Point(169, 86)
        Me.Button_FossilUpdate.Name = "Button_FossilUpdate"
        Me.Button_FossilUpdate.Size = New System.Drawing.Size(76, 24)
        Me.Button_FossilUpdate.TabIndex = 10
        Me.Button_FossilUpdate.Text = "OK"
        Me.Button_FossilUpdate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_FossilUpdate.UseVisualStyleBackColor = False
        '
        'ComboBox_FossilCondition
        '
        Me.ComboBox_FossilCondition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_FossilCondition.FormattingEnabled = True
        Me.ComboBox_FossilCondition.Items.AddRange(New Object() {"jó megtartású (good)", "koptatott (poor)", "rossz (bad)", "áthalmozott (redeposited)", "helyben maradt (in situ)", "töredék (fragment)", "töredezett (cracked)"})
        Me.ComboBox_FossilCondition.Location = New System.Drawing.Point(192, 35)
        Me.ComboBox_FossilCondition.Name = "ComboBox_FossilCondition"
        Me.ComboBox_FossilCondition.Size = New System.Drawing.Size(216, 21)
        Me.ComboBox_FossilCondition.TabIndex = 9
        '
        'Label_FossilCondi
        '
        Me.Label_FossilCondi.AutoSize = True
        Me.Label_FossilCondi.Location = New System.Drawing.Point(138, 39)
        Me.Label_FossilCondi.Name = "Label_FossilCondi"
        Me.Label_FossilCondi.Size = New System.Drawing.Size(48, 13)
        Me.Label_FossilCondi.TabIndex = 8
        Me.Label_FossilCondi.Text = "Állapota:"
        '
        'Label_FossilSize
        '
        Me.Label_FossilSize.AutoSize = True
        Me.Label_FossilSize.Location = New System.Drawing.Point(3, 38)
        Me.Label_FossilSize.Name = "Label_FossilSize"
        Me.Label_FossilSize.Size = New System.Drawing.Size(43, 13)
        Me.Label_FossilSize.TabIndex = 6
        Me.Label_FossilSize.Text = "Mérete:"
        '
        'TextBox_FossilSize
        '
        Me.TextBox_FossilSize.Location = New System.Drawing.Point(79, 35)
        Me.TextBox_FossilSize.Name = "TextBox_FossilSize"
        Me.TextBox_FossilSize.Size = New System.Drawing.Size(53, 20)
        Me.TextBox_FossilSize.TabIndex = 5
        '
        'RadioButton_FossilUnsure
        '
        Me.RadioButton_FossilUnsure.AutoSize = True
        Me.RadioButton_FossilUnsure.Location = New System.Drawing.Point(65, 14)
        Me.RadioButton_FossilUnsure.Name = "RadioButton_FossilUnsure"
        Me.RadioButton_FossilUnsure.Size = New System.Drawing.Size(79, 17)
        Me.RadioButton_FossilUnsure.TabIndex = 1
        Me.RadioButton_FossilUnsure.Text = "Bizonytalan"
        Me.RadioButton_FossilUnsure.UseVisualStyleBackColor = True
        '
        'RadioButton_FossilSure
        '
        Me.RadioButton_FossilSure.AutoSize = True
        Me.RadioButton_FossilSure.Location = New System.Drawing.Point(6, 14)
        Me.RadioButton_FossilSure.Name = "RadioButton_FossilSure"
        Me.RadioButton_FossilSure.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton_FossilSure.TabIndex = 0
        Me.RadioButton_FossilSure.Text = "Biztos"
        Me.RadioButton_FossilSure.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 728)
        Me.Controls.Add(Me.ListB_photoUrl)
        Me.Controls.Add(Me.GroupBox_Fossils)
        Me.Controls.Add(Me.GroupBox_Planes)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Cmbox_Fcode)
        Me.Controls.Add(Me.Bttn_Hozzaad)
        Me.Controls.Add(Me.Label_Pszam)
        Me.Controls.Add(Me.GroupBox_Importance)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.TxtB_Kepzodm)
        Me.Controls.Add(Me.Label_Formations)
        Me.Controls.Add(Me.TxtB_Lito)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtB_Helyzet)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Cmbox_Fjelleg)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtB_Elevation)
        Me.Controls.Add(Me.TxtB_Longitude)
        Me.Controls.Add(Me.TxtB_Latitude)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label_Personnel)
        Me.Controls.Add(Me.TxtB_Leirok)
        Me.Controls.Add(Me.Label_Fcode)
        Me.Controls.Add(Me.TxtB_Feltcode)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Geonucleus 1.0"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Rtg.ResumeLayout(False)
        Me.TabPage_Rtg.PerformLayout()
        Me.TabPage_Meresek.ResumeLayout(False)
        Me.TabPage_Meresek.PerformLayout()
        Me.TabPage_Fossils.ResumeLayout(False)
        Me.TabPage_Fossils.PerformLayout()
        Me.TabPage_Foto.ResumeLayout(False)
        Me.TabPage_Foto.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Sample.ResumeLayout(False)
        Me.TabPage_Sample.PerformLayout()
        Me.TabPage_Comment.ResumeLayout(False)
        Me.TabPage_Comment.PerformLayout()
        Me.GroupBox_Importance.ResumeLayout(False)
        Me.GroupBox_Importance.PerformLayout()
        Me.GroupBox_Planes.ResumeLayout(False)
        Me.GroupBox_Planes.PerformLayout()
        Me.GroupBox_Fossils.ResumeLayout(False)
        Me.GroupBox_Fossils.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
