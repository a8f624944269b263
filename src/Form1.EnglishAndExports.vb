' Relabels the whole form in English and exports the collected point data to a KML file or to
' tab-separated text files. All of it works on shared form state: language_ID, the row count
' sorok, and parallel arrays (pointname, northing, easting, elev, measure, fossil, sample and
' others) where index i in every array describes the same point. language_ID picks the file-dialog
' filter in the text exports. The KML export sets language_ID to 2 while it runs, so the varname_*
' arrays give its tag names, and restores the old value when it finishes. Rows whose pointname is
' empty are skipped by every export.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Text
Imports System.Xml

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the interface to English. It writes fixed English strings into control texts and
    ''' rebuilds every selectable list from scratch, so the same click can be repeated without
    ''' leaving anything half translated.
    ''' </summary>
    Private Sub EnglishToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        ' Other handlers read this value. The text exports use 1 to pick an English file filter,
        ' and the KML export saves this value and restores it afterwards.
        language_ID = 1
        'control buttons
        Bttn_ClearFsllist.Text = "Delete"
        Bttn_ClearMsrlist.Text = "Delete"
        Bttn_ClearPhotoList.Text = "Delete"
        Bttn_ClearSmplist.Text = "Delete"
        Bttn_Hozzaad.Text = "Add/Update point"
        Bttn_PhotosTo_list.Text = "Add"
        Bttn_Tofossillist.Text = "Add"
        Bttn_Tomeasurelist.Text = "Add"
        Bttn_ToRtgstring.Text = "Submit"
        Bttn_Tosamplelist.Text = "Add"
        Button_FossilUpdate.Text = "OK"
        Button_PitchDelete.Text = "Delete"
        Button_PitchToList.Text = "Add"
        Button_PlaneUpdate.Text = "OK"
        'toolstrip
        ClearAllToolStripMenuItem.Text = "clear"
        'fjelleg combobox
        Cmbox_Fjelleg.Items.Clear()
        Cmbox_Fjelleg.Items.Add("in situ")
        Cmbox_Fjelleg.Items.Add("in situ with debris")
        Cmbox_Fjelleg.Items.Add("in situ and covered")
        Cmbox_Fjelleg.Items.Add("in situ with debris or covered")
        Cmbox_Fjelleg.Items.Add("in debris")
        Cmbox_Fjelleg.Items.Add("in debris and covered")
        Cmbox_Fjelleg.Items.Add("covered")
        Cmbox_Fjelleg.Items.Add("temporary")
        'fossils combobox
        Cmbox_Fslsamples.Items.Clear()
        Cmbox_Fslsamples.Items.Add("algal crust")
        Cmbox_Fslsamples.Items.Add("algal ooids")
        Cmbox_Fslsamples.Items.Add("ammonite")
        Cmbox_Fslsamples.Items.Add("aptychus")
        Cmbox_Fslsamples.Items.Add("aptychus (ammonite)")
        Cmbox_Fslsamples.Items.Add("Assilina")
        Cmbox_Fslsamples.Items.Add("Belemnites")
        Cmbox_Fslsamples.Items.Add("Belemnites rostrum")
        Cmbox_Fslsamples.Items.Add("Bivalve")
        Cmbox_Fslsamples.Items.Add("Bivalve (cast)")
        Cmbox_Fslsamples.Items.Add("Bivalve shell")
        Cmbox_Fslsamples.Items.Add("bone fragment")
        Cmbox_Fslsamples.Items.Add("boring algae")
        Cmbox_Fslsamples.Items.Add("Bositra")
        Cmbox_Fslsamples.Items.Add("Brachiodontes")
        Cmbox_Fslsamples.Items.Add("Brachiopoda")
        Cmbox_Fslsamples.Items.Add("Calpionella")
        Cmbox_Fslsamples.Items.Add("Cardium")
        Cmbox_Fslsamples.Items.Add("Chlamys")
        Cmbox_Fslsamples.Items.Add("Congeria")
        Cmbox_Fslsamples.Items.Add("Conus")
        Cmbox_Fslsamples.Items.Add("Coral")
        Cmbox_Fslsamples.Items.Add("Coral (settlement)")
        Cmbox_Fslsamples.Items.Add("Coral (solitary)")
        Cmbox_Fslsamples.Items.Add("Corbus")
        Cmbox_Fslsamples.Items.Add("crab")
        Cmbox_Fslsamples.Items.Add("Crinoidea")
        Cmbox_Fslsamples.Items.Add("Cyclolites")
        Cmbox_Fslsamples.Items.Add("Discocyclina")
        Cmbox_Fslsamples.Items.Add("Dreisena")
        Cmbox_Fslsamples.Items.Add("Echinoid")
        Cmbox_Fslsamples.Items.Add("Echinoid spine")
        Cmbox_Fslsamples.Items.Add("Foraminifera")
        Cmbox_Fslsamples.Items.Add("Gastropod")
        Cmbox_Fslsamples.Items.Add("Gastropod (internal cast)")
        Cmbox_Fslsamples.Items.Add("Gastropod (shell)")
        Cmbox_Fslsamples.Items.Add("Glycimeris")
        Cmbox_Fslsamples.Items.Add("Helicopsis")
        Cmbox_Fslsamples.Items.Add("Helix")
        Cmbox_Fslsamples.Items.Add("ichnofossils")
        Cmbox_Fslsamples.Items.Add("leaf imprints")
        Cmbox_Fslsamples.Items.Add("Lithotamnium")
        Cmbox_Fslsamples.Items.Add("loess snail")
        Cmbox_Fslsamples.Items.Add("Macrta")
        Cmbox_Fslsamples.Items.Add("Megalodus")
        Cmbox_Fslsamples.Items.Add("Melanopsis")
        Cmbox_Fslsamples.Items.Add("Meretix")
        Cmbox_Fslsamples.Items.Add("Miliolina")
        Cmbox_Fslsamples.Items.Add("Natica")
        Cmbox_Fslsamples.Items.Add("Nummulites")
        Cmbox_Fslsamples.Items.Add("Nummulites millecaput")
        Cmbox_Fslsamples.Items.Add("Nummulites perforatus")
        Cmbox_Fslsamples.Items.Add("Nummulites striatus")
        Cmbox_Fslsamples.Items.Add("Nummulites subplanulatus")
        Cmbox_Fslsamples.Items.Add("Operculina")
        Cmbox_Fslsamples.Items.Add("Ostrea")
        Cmbox_Fslsamples.Items.Add("Ostrea shell")
        Cmbox_Fslsamples.Items.Add("Pecten")
        Cmbox_Fslsamples.Items.Add("Pelecypoda")
        Cmbox_Fslsamples.Items.Add("petrified tree trunk")
        Cmbox_Fslsamples.Items.Add("Philloceras")
        Cmbox_Fslsamples.Items.Add("plant imprint")
        Cmbox_Fslsamples.Items.Add("plant imprint (reed)")
        Cmbox_Fslsamples.Items.Add("plant remnant")
        Cmbox_Fslsamples.Items.Add("Posidonia")
        Cmbox_Fslsamples.Items.Add("Radiolaria")
        Cmbox_Fslsamples.Items.Add("root trace")
        Cmbox_Fslsamples.Items.Add("Rotularia")
        Cmbox_Fslsamples.Items.Add("Tellina")
        Cmbox_Fslsamples.Items.Add("terrestrial mammal (tooth)")
        Cmbox_Fslsamples.Items.Add("tooth fragment")
        Cmbox_Fslsamples.Items.Add("Turritella")
        Cmbox_Fslsamples.Items.Add("Viviparus")
        Cmbox_Fslsamples.Items.Add("worm trace")
        'measurement form object combobox
        Cmbox_meres.Items.Clear()
        Cmbox_meres.Items.Add("bedding (BP)")
        Cmbox_meres.Items.Add("joint (JP)")
        Cmbox_meres.Items.Add("fault (FP)")
        Cmbox_meres.Items.Add("fold axis plane (FDP)")
        Cmbox_meres.Items.Add("fold axis dir (FDA)")
        Cmbox_meres.Items.Add("foreset plane (FSP)")
        Cmbox_meres.Items.Add("current direction (DC)")
        Cmbox_meres.Items.Add("scarpe direction (DS)")
        Cmbox_meres.Items.Add("imbrication (IP)")
        Cmbox_meres.Items.Add("scistoisity (SP)")
        Cmbox_meres.Items.Add("dyke (DP)")
        'stratigraphy connector type combobox
        Cmbox_Rtgreftipus.Items.Clear()
        ' ChrW(47) and ChrW(92) produce "/" and "\", so these items read "above (/)" and "below
        ' (\)". The symbol in parentheses is part of the item text, like the symbols in the other
        ' connector items.
        Cmbox_Rtgreftipus.Items.Add("above (" + ChrW(47) + ")")
        Cmbox_Rtgreftipus.Items.Add("below (" + ChrW(92) + ")")
        Cmbox_Rtgreftipus.Items.Add("next to (~)")
        Cmbox_Rtgreftipus.Items.Add("in ({})")
        Cmbox_Rtgreftipus.Items.Add("tectonic contact (|)")
        Cmbox_Rtgreftipus.Items.Add("unknown contact (#)")
        'sample types combobox
        Cmbox_Sampcelja.Items.Clear()
        ' The sample purposes also carry their short codes in parentheses, for example "thin
        ' section (TS)".
        Cmbox_Sampcelja.Items.Add("thin section (TS)")
        Cmbox_Sampcelja.Items.Add("polished section (PS)")
        Cmbox_Sampcelja.Items.Add("paleontology (PAL)")
        Cmbox_Sampcelja.Items.Add("X-ray diffractometry (XRD)")
        Cmbox_Sampcelja.Items.Add("chemistry (C)")
        Cmbox_Sampcelja.Items.Add("age determination (AGE)")
        Cmbox_Sampcelja.Items.Add("hand sample (H)")
        Cmbox_Sampcelja.Items.Add("else (E)")
        'fossil condition in box
        ComboBox_FossilCondition.Items.Clear()
        ' Each condition is wrapped in parentheses as a whole, unlike the other lists, where only
        ' a code is in parentheses.
        ComboBox_FossilCondition.Items.Add("(good)")
        ComboBox_FossilCondition.Items.Add("(poor)")
        ComboBox_FossilCondition.Items.Add("(bad)")
        ComboBox_FossilCondition.Items.Add("(redeposited)")
        ComboBox_FossilCondition.Items.Add("(in situ)")
        ComboBox_FossilCondition.Items.Add("(fragment)")
        ComboBox_FossilCondition.Items.Add("(cracked)")
        'plane orientation combobox
        ComboBox_PitchDip.Items.Clear()
        ' The dip orientation items are single compass letters.
        ComboBox_PitchDip.Items.Add("N")
        ComboBox_PitchDip.Items.Add("S")
        ComboBox_PitchDip.Items.Add("E")
        ComboBox_PitchDip.Items.Add("W")
        'plane geometry combobox
        ComboBox_PlaneGeom.Items.Clear()
        ComboBox_PlaneGeom.Items.Add("plain (pln)")
        ComboBox_PlaneGeom.Items.Add("curving (crv)")
        ComboBox_PlaneGeom.Items.Add("wavy (wvy)")
        ComboBox_PlaneGeom.Items.Add("bulbous (ndl)")
        ComboBox_PlaneGeom.Items.Add("rough (rgh)")
        ComboBox_PlaneGeom.Items.Add("zigzagged (knk)")
        'plane observasion combobox
        ComboBox_PlaneObserv.Items.Clear()
        ComboBox_PlaneObserv.Items.Add("clay filling (cl)")
        ComboBox_PlaneObserv.Items.Add("carbonates (ca)")
        ComboBox_PlaneObserv.Items.Add("silica (qt)")
        ComboBox_PlaneObserv.Items.Add("breccia (br)")
        'plane size combobox
        ComboBox_PlaneSize.Items.Clear()
        ' The size classes name their area thresholds in square metres and end with a class number
        ' from 1 to 3.
        ComboBox_PlaneSize.Items.Add("big >100 sqm (1)")
        ComboBox_PlaneSize.Items.Add("medium >10 sqm (2)")
        ComboBox_PlaneSize.Items.Add("small <10 sqm (3)")
        'slickenslide combobox
        ComboBox_Slickenslide.Items.Clear()
        ' The slickenslide kinds end with their letter codes, from "NF" to "U".
        ComboBox_Slickenslide.Items.Add("normal (NF)")
        ComboBox_Slickenslide.Items.Add("thrust (TF)")
        ComboBox_Slickenslide.Items.Add("right lateral (RL)")
        ComboBox_Slickenslide.Items.Add("left lateral (LL)")
        ComboBox_Slickenslide.Items.Add("right lateral to normal (RLN)")
        ComboBox_Slickenslide.Items.Add("right lateral to thrust (RLT)")
        ComboBox_Slickenslide.Items.Add("left lateral to normal (LLN)")
        ComboBox_Slickenslide.Items.Add("left lateral to thrust (LLT)")
        ComboBox_Slickenslide.Items.Add("unknown (U)")
        'menupoints
        ConnectToolStripMenuItem.Text = "connection"
        DeleteAllToolStripMenuItem.Text = "delete all"
        DeleteSelectedToolStripMenuItem.Text = "delete selected"
        DownloadPointsToolStripMenuItem.Text = "download points"
        EditToolStripMenuItem.Text = "Edit"
        EnglishToolStripMenuItem.Text = "English"
        ExitToolStripMenuItem.Text = "exit"
        ExportToolStripMenuItem.Text = "export"
        FileToolStripMenuItem.Text = "File"
        GeonucleusToolStripMenuItem.Text = "Geonucleus"
        GroupBox_Fossils.Text = "Fossil details"
        GroupBox_Importance.Text = "Importance"
        GroupBox_Planes.Text = "Measurement details"
        HelpToolStripMenuItem.Text = "Help"
        HungarianToolStripMenuItem.Text = "Hungarian"
        ImportGpxToolStripMenuItem.Text = "gpx file"
        ImportToolStripMenuItem.Text = "import"
        Label_Alias.Text = "Alias (other outcrops nearby):"
        Label_Dip.Text = "Dip:"
        Label_Dipdir.Text = "Dip direction:"
        Label_Fcode.Text = "Outcrop ID:"
        Label_Formations.Text = "Formations"
        Label_FossilCondi.Text = "Condition:"
        Label_fossilNotes.Text = "Note:"
        Label_FossilSize.Text = "Size:"
        Label_FslList.Text = "Fossils:"
        Label_FslName.Text = "Name of fossil:"
        Label_FslSelct.Text = "Selectable list:"
        Label_FslStr.Text = "From formation:"
        Label_merkepz.Text = "From formation:"
        Label_merList.Text = "Measuremens:"
        Label_mertobj.Text = "Obj. of meas.:"
        Label_Personnel.Text = "Observers:"
        Label_PhotoList.Text = "Photos:"
        Label_PlaneGeom.Text = "Geometry:"
        Label_PlaneNotes.Text = "Note:"
        Label_PlaneObserv.Text = "Observations:"
        Label_PlaneSize.Text = "Size"
        Label_Pszam.Text = "Number of points:"
        Label_rtgselected.Text = "Selected formation is ():"
        Label_rtgstring.Text = "Stratigraphy:"
        Label_SampID.Text = "Sample ID:"
        Label_SampList.Text = "Samples:"
        Label_SampPurpose.Text = "Collected for:"
        Label_SampStr.Text = "From formation:"
        Label_Slickenslide.Text = "Pitch dip and orient:"
        Label3.Text = "Date [YYYY.MM.DD]"
        Label4.Text = "Latitude:"
        Label5.Text = "Longitude:"
        Label6.Text = "Elevation (asl m)"
        Label7.Text = "Type of outcrop:"
        Label8.Text = "Location:"
        Label9.Text = "Lithological description:"
        LanguageToolStripMenuItem.Text = "language"
        OpenToolStripMenuItem.Text = "open kml"

        RadioButton_FossilSure.Text = "Sure"
        RadioButton_FossilUnsure.Text = "Unsure"
        RadioButton_PlaneSure.Text = "Sure"
        RadioButton_PlaneUnsure.Text = "Unsure"
        RadioButton1.Text = "small"
        RadioButton2.Text = "medium"
        RadioButton3.Text = "high"


        SaveToolStripMenuItem.Text = "save kml"

        TabPage_Comment.Text = "Notes"
        TabPage_Fossils.Text = "Fossils"
        TabPage_Foto.Text = "Photos"
        TabPage_Meresek.Text = "Measurements"
        TabPage_Rtg.Text = "Stratigraphy"
        TabPage_Sample.Text = "Samples"

        TextTabImportToolStripMenuItem.Text = "text tab"
        TextTabExportToolStripMenuItem.Text = "text tab"
        ToolsToolStripMenuItem.Text = "Tools"
        UploadPointsToolStripMenuItem.Text = "upload points"


        ' Runs only after every list above has been refilled, so it works on the new English items
        ' and not on the cleared or old ones.
        aktiv_listaelemek()

    End Sub

    ''' <summary>
    ''' Opens the image-URL dialog with its default form instance and Show, which does not block.
    ''' This handler returns at once, while the dialog stays open.
    ''' </summary>
    Private Sub Bttn_photoUrl_to_list_Click(sender As System.Object, e As System.EventArgs) Handles Bttn_photoUrl_to_list.Click

        My.Forms.Dialog_imageUrl.Show()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        ' Shows the About box without blocking, through its default form instance.
        My.Forms.AboutBox1.Show()

    End Sub

    ''' <summary>
    ''' Writes every named point as a KML Placemark. Point fields become child elements whose tag
    ''' names come from the varname_* arrays at index 2. The dialog has no filter set, so any file
    ''' name and extension is accepted.
    ''' </summary>
    Private Sub KmlGlobalMapperToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KmlGlobalMapperToolStripMenuItem.Click

        Dim SaveFileDialog As New SaveFileDialog()
        Dim savelang As Int16

        ' The current language is saved first, so it can be restored when the export ends.
        savelang = language_ID
        ' Index 2 of the varname_* arrays supplies the tag names used in this file. Those names do
        ' not depend on the interface language the user picked.
        language_ID = 2

        Dim OutputFilename, tmp As String
        Dim sw4 As System.IO.StreamWriter
        Dim i As Integer

        ' If the dialog is cancelled, nothing is written, but execution still reaches the restore
        ' of language_ID below.
        If SaveFileDialog.ShowDialog() = DialogResult.OK Then

            ' StreamWriter(path) creates the file or overwrites an existing one. It writes UTF-8,
            ' which matches the encoding declared in the header line.
            sw4 = New StreamWriter(SaveFileDialog.FileName)
            ' Only the file name, without its folder, becomes the document name. It is escaped, so
            ' characters such as "&" in the name stay valid XML.
            OutputFilename = Path.GetFileName(SaveFileDialog.FileName)

            'create header of kml file
            sw4.WriteLine("<?xml version=" + ChrW(34) + "1.0" + ChrW(34) + " encoding=" + ChrW(34) + "utf-8" + ChrW(34) + "?>")
            sw4.WriteLine("<kml xmlns=" + ChrW(34) + "http://www.opengis.net/kml/2.2" + ChrW(34) + ">")
            sw4.WriteLine("<Document>")
            sw4.WriteLine("    <name>" + Security.SecurityElement.Escape(OutputFilename) + "</name>")

            'create mafi_10e_style style for represented points
            sw4.WriteLine("    <Style id=" + ChrW(34) + "mafi_10e_style" + ChrW(34) + ">")
            sw4.WriteLine("        <BalloonStyle>")
            ' The balloon text is wrapped in CDATA, so "$[description]" reaches the KML viewer
            ' as-is and is not read as XML markup.
            sw4.WriteLine("            <text><![CDATA[")
            sw4.WriteLine("              $[description]")
            sw4.WriteLine("            ]]></text>")
            sw4.WriteLine("        </BalloonStyle>")
            sw4.WriteLine("        <IconStyle>")
            sw4.WriteLine("            <color>ff0000ff</color>")
            sw4.WriteLine("            <scale>0.5</scale>")
            sw4.WriteLine("            <Icon>")
            sw4.WriteLine("                <href>http://maps.google.com/mapfiles/kml/shapes/placemark_square.png</href>")
            sw4.WriteLine("            </Icon>")
            sw4.WriteLine("            <hotSpot x=" + ChrW(34) + "0.5" + ChrW(34) + " y=" + ChrW(34) + "0.5" + ChrW(34) + " xunits=" + ChrW(34) + "fraction" + ChrW(34) + " yunits=" + ChrW(34) + "fraction" + ChrW(34) + "/>")
            sw4.WriteLine("        </IconStyle>")
            sw4.WriteLine("        <LineStyle>")
            sw4.WriteLine("            <color>ff0000ff</color>")
            sw4.WriteLine("            <width>1</width>")
            sw4.WriteLine("        </LineStyle>")
            sw4.WriteLine("        <PolyStyle>")
            sw4.WriteLine("            <color>ffff0000</color>")
            sw4.WriteLine("            <fill>0</fill>")
            sw4.WriteLine("        </PolyStyle>")
            sw4.WriteLine("    </Style>")

            ' Rows run from 0 to sorok - 1. If sorok is 0, the loop does nothing, and the file
            ' holds only the header, the style and the closing tags.
            For i = 0 To sorok - 1

                'styleURL in the kml
                tmp = "            <styleUrl>#mafi_10e_style</styleUrl>"

                'lets write the kml datas
                If Len(pointname(i)) <> 0 Then

                    sw4.WriteLine("    <Placemark>")
                    sw4.WriteLine("        <name>" + Security.SecurityElement.Escape(pointname(i)) + "</name>")
                    sw4.WriteLine("        <visibility>1</visibility>")
                    sw4.WriteLine(tmp)
                    sw4.WriteLine("            <Point>")
                    sw4.WriteLine("                <extrude>1</extrude>")
                    sw4.WriteLine("                <altitudeMode>relativeToGround</altitudeMode>")
                    ' KML expects longitude, latitude, altitude, so easting is written first and
                    ' northing second. The altitude is a fixed 50, which with relativeToGround and
                    ' extrude draws the point 50 m above the ground with a line down to it.
                    ' Example: easting "19.05" and northing "47.50" give "19.05,47.50,50".
                    sw4.WriteLine("                <coordinates>" + easting(i) + "," + northing(i) + ",50</coordinates>")
                    sw4.WriteLine("            </Point>")


                    ' Each tag name is read twice from the same array slot, so the opening and
                    ' closing tags always match. Values are escaped, so "&" and "<" stay text.
                    sw4.WriteLine("        <" + varname_pointID(language_ID) + ">" + Security.SecurityElement.Escape(pointname(i)) + "</" + varname_pointID(language_ID) + ">")
                    sw4.WriteLine("        <" + varname_formName(language_ID) + ">" + Security.SecurityElement.Escape(idx(i)) + "</" + varname_formName(language_ID) + ">")
                    sw4.WriteLine("        <" + varname_persList(language_ID) + ">" + Security.SecurityElement.Escape(personnel(i)) + "</" + varname_persList(language_ID) + ">")
                    ' dat_time(i) is joined with & and written as it stands, not passed through
                    ' Escape like the other values.
                    sw4.WriteLine("        <" + varname_dateName(language_ID) + ">" & dat_time(i) & "</" + varname_dateName(language_ID) + ">")
                    sw4.WriteLine("        <" + varname_elevName(language_ID) + ">" + Security.SecurityElement.Escape(elev(i)) + "</" + varname_elevName(language_ID) + ">")
                    sw4.WriteLine("        <" + varname_typeName(language_ID) + ">" + Security.SecurityElement.Escape(ocrtype(i)) + "</" + varname_typeName(language_ID) + ">")
                    sw4.WriteLine("        <" + varname_impName(language_ID) + ">" + Security.SecurityElement.Escape(importance(i)) + "</" + varname_impName(language_ID) + ">")
                    sw4.WriteLine("        <" + varname_locName(language_ID) + ">" + Security.SecurityElement.Escape(loc(i)) + "</" + varname_locName(language_ID) + ">")
                    sw4.WriteLine("        <" + varname_litoName(language_ID) + ">" + Security.SecurityElement.Escape(litho(i)) + "</" + varname_litoName(language_ID) + ">")
                    sw4.WriteLine("        <" + varname_stratName(language_ID) + ">" + Security.SecurityElement.Escape(strat(i)) + "</" + varname_stratName(language_ID) + ">")
                    ' These seven fields are optional. Each gets an element only when it is
                    ' non-empty, so a point without measurements, fossils, photos, samples, notes,
                    ' alias or URL has no empty tags.
                    If Len(measure(i)) <> 0 Then sw4.WriteLine("        <" + varname_measName(language_ID) + ">" + Security.SecurityElement.Escape(measure(i)) + "</" + varname_measName(language_ID) + ">")
                    If Len(fossil(i)) <> 0 Then sw4.WriteLine("        <" + varname_fossName(language_ID) + ">" + Security.SecurityElement.Escape(fossil(i)) + "</" + varname_fossName(language_ID) + ">")
                    If Len(photo(i)) <> 0 Then sw4.WriteLine("        <" + varname_photoName(language_ID) + ">" + Security.SecurityElement.Escape(photo(i)) + "</" + varname_photoName(language_ID) + ">")
                    If Len(sample(i)) <> 0 Then sw4.WriteLine("        <" + varname_sampName(language_ID) + ">" + Security.SecurityElement.Escape(sample(i)) + "</" + varname_sampName(language_ID) + ">")
                    If Len(comment(i)) <> 0 Then sw4.WriteLine("        <" + varname_noteName(language_ID) + ">" + Security.SecurityElement.Escape(comment(i)) + "</" + varname_noteName(language_ID) + ">")
                    If Len(aliasz(i)) <> 0 Then sw4.WriteLine("        <" + varname_aliasName(language_ID) + ">" + Security.SecurityElement.Escape(aliasz(i)) + "</" + varname_aliasName(language_ID) + ">")
                    If Len(photo1_url_original(i)) <> 0 Then sw4.WriteLine("        <" + varname_urlName(language_ID) + ">" + Security.SecurityElement.Escape(photo1_url_original(i)) + "</" + varname_urlName(language_ID) + ">")

                    sw4.WriteLine("    </Placemark>")

                End If
            Next

            ' The closing Document and kml tags are written after the loop, once for the whole
            ' file.
            sw4.WriteLine("</Document>")
            sw4.WriteLine("</kml>")
            sw4.WriteLine(" ")

            ' Closing the writer releases the file. Until then, other programs may not be able to
            ' open it.
            sw4.Flush()
            sw4.Close()

        End If

        ' Runs whether the dialog was confirmed or cancelled, so the interface language is back to
        ' the value it had before the export.
        language_ID = savelang

    End Sub


    ''' <summary>
    ''' Writes one tab-separated line per point that has both a name and measurement text.
    ''' </summary>
    Private Sub MeasuresToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MeasuresToolStripMenuItem.Click

        Dim SaveFileDialog As New SaveFileDialog()

        ' Only language_ID 0 and 1 set a filter. Any other value leaves the dialog with no filter,
        ' so every file type is offered.
        Select Case language_ID
            Case 0
                SaveFileDialog.Filter = "txt fájlok | *.txt"
            Case 1
                SaveFileDialog.Filter = "txt files | *.txt"
        End Select

        Dim OutputFilename As String
        Dim sw4 As System.IO.StreamWriter
        Dim i As Integer

        If SaveFileDialog.ShowDialog() = DialogResult.OK Then

            ' The chosen file is created or overwritten, with no check for an existing file.
            sw4 = New StreamWriter(SaveFileDialog.FileName)
            OutputFilename = Path.GetFileName(SaveFileDialog.FileName)

            'create header of text file
            sw4.WriteLine("ID" + vbTab + "Lat" + vbTab + "Lon" + vbTab + "elev" + vbTab + "measures")

            'lets write the datas
            For i = 0 To sorok - 1

                ' Both tests must pass: rows without a name are skipped, and so are named rows
                ' with empty measure text.
                If Len(pointname(i)) <> 0 Then

                    If Len(measure(i)) <> 0 Then

                        ' Fields are joined with tabs as they are. Example: pointname "P7",
                        ' northing "47.50", easting "19.05", elev "120" and measure "BP 120/30"
                        ' give the line "P7<TAB>47.50<TAB>19.05<TAB>120<TAB>BP 120/30".
                        sw4.WriteLine(pointname(i) + vbTab + northing(i) + vbTab + easting(i) + vbTab + elev(i) + vbTab + measure(i))
                    End If
                End If
            Next

            sw4.Flush()
            sw4.Close()

        End If

    End Sub

    ''' <summary>
    ''' Works like the measurement export, but the last column holds fossil(i). Only named points
    ''' with non-empty fossil text are written.
    ''' </summary>
    Private Sub FossilsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FossilsToolStripMenuItem.Click

        Dim SaveFileDialog As New SaveFileDialog()

        ' As in the other text exports, only language_ID 0 or 1 sets a txt filter.
        Select Case language_ID
            Case 0
                SaveFileDialog.Filter = "txt fájlok | *.txt"
            Case 1
                SaveFileDialog.Filter = "txt files | *.txt"
        End Select

        Dim OutputFilename As String
        Dim sw4 As System.IO.StreamWriter
        Dim i As Integer

        If SaveFileDialog.ShowDialog() = DialogResult.OK Then

            sw4 = New StreamWriter(SaveFileDialog.FileName)
            OutputFilename = Path.GetFileName(SaveFileDialog.FileName)

            'create header of text file
            sw4.WriteLine("ID" + vbTab + "Lat" + vbTab + "Lon" + vbTab + "elev" + vbTab + "fossils")

            'lets write the datas
            For i = 0 To sorok - 1

                ' Unnamed rows and rows with empty fossil text both produce no line.
                If Len(pointname(i)) <> 0 Then

                    If Len(fossil(i)) <> 0 Then

                        ' The fossil text goes into the last column without escaping, after the
                        ' name, northing, easting and elevation.
                        sw4.WriteLine(pointname(i) + vbTab + northing(i) + vbTab + easting(i) + vbTab + elev(i) + vbTab + fossil(i))
                    End If
                End If
            Next

            sw4.Flush()
            sw4.Close()

        End If

    End Sub

    ''' <summary>
    ''' Works like the measurement and fossil exports, but the last column holds sample(i). Only
    ''' named points with non-empty sample text are written.
    ''' </summary>
    Private Sub SamplesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SamplesToolStripMenuItem.Click

        Dim SaveFileDialog As New SaveFileDialog()

        ' Only language_ID 0 or 1 sets a txt filter. Other values leave the dialog without one.
        Select Case language_ID
            Case 0
                SaveFileDialog.Filter = "txt fájlok | *.txt"
            Case 1
                SaveFileDialog.Filter = "txt files | *.txt"
        End Select

        Dim OutputFilename As String
        Dim sw4 As System.IO.StreamWriter
        Dim i As Integer

        If SaveFileDialog.ShowDialog() = DialogResult.OK Then

            sw4 = New StreamWriter(SaveFileDialog.FileName)
            OutputFilename = Path.GetFileName(SaveFileDialog.FileName)

            'create header of text file
            sw4.WriteLine("ID" + vbTab + "Lat" + vbTab + "Lon" + vbTab + "elev" + vbTab + "samples")

            'lets write the datas
            For i = 0 To sorok - 1

                ' Both the point name and the sample text must be non-empty for a line to be
                ' written.
                If Len(pointname(i)) <> 0 Then

                    If Len(sample(i)) <> 0 Then

                        sw4.WriteLine(pointname(i) + vbTab + northing(i) + vbTab + easting(i) + vbTab + elev(i) + vbTab + sample(i))
                    End If
                End If
            Next

            ' The file is closed after the last row, so it holds only the header if no point has
            ' sample text.
            sw4.Flush()
            sw4.Close()

        End If

    End Sub
End Class
