' Switches the form's visible text to Hungarian when the Hungarian entry of the language menu is
' clicked. A single handler records the choice in language_ID, overwrites the captions of buttons,
' group boxes, labels, radio buttons, tab pages and menu items, and refills the fixed pick lists
' of the combo boxes with Hungarian entries. Each list is emptied before it is refilled, so the
' handler can run any number of times without piling up duplicates. Only after all captions and
' lists are in place does it call aktiv_listaelemek, so that routine runs against the Hungarian
' lists already loaded.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "language_handling"

#Region "HUNGARIAN"

    ''' <summary>
    ''' Runs on the UI thread as the Click handler of the Hungarian menu item. It changes only
    ''' display text and list contents; it reads no input fields, so values already typed into text
    ''' boxes are left as they are.
    ''' </summary>
    Private Sub HungarianToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HungarianToolStripMenuItem.Click

        ' Setting language_ID to 0 first marks Hungarian as the active language before any caption
        ' changes, so anything that later reads language_ID during this click already sees the new
        ' value.
        language_ID = 0

        ' The four clear buttons share one caption, and so do the add buttons below, because each
        ' performs the same action on a different list.
        Bttn_ClearFsllist.Text = "Töröl"
        Bttn_ClearMsrlist.Text = "Töröl"
        Bttn_ClearPhotoList.Text = "Töröl"
        Bttn_ClearSmplist.Text = "Töröl"

        ' Only this button and the stratigraphy button get distinct captions; the other add
        ' buttons reuse the same word.
        Bttn_Hozzaad.Text = "Hozzáad/Frissít"
        Bttn_PhotosTo_list.Text = "Felvesz"
        Bttn_Tofossillist.Text = "Felvesz"
        Bttn_Tomeasurelist.Text = "Felvesz"
        Bttn_ToRtgstring.Text = "Rögzít"
        Bttn_Tosamplelist.Text = "Felvesz"

        ' The two update buttons stay "OK" in this language, so their text is set explicitly
        ' rather than left at whatever a previous language wrote.
        Button_FossilUpdate.Text = "OK"
        Button_PitchDelete.Text = "Töröl"
        Button_PitchToList.Text = "Felvesz"
        Button_PlaneUpdate.Text = "OK"

        ' Several menu item captions are assigned English strings in this handler, so after
        ' switching, the menus keep English wording while labels and tabs turn Hungarian.
        ClearAllToolStripMenuItem.Text = "clear"

        ' Items.Clear runs before every refill. Without it, a second click would append a second
        ' copy of every entry. Clearing a ComboBox's items also drops its current selection, so
        ' any choice made before switching language is gone afterwards.
        Cmbox_Fjelleg.Items.Clear()
        Cmbox_Fjelleg.Items.Add("szál feltárás")
        Cmbox_Fjelleg.Items.Add("szál- és törmelékes feltárás")
        Cmbox_Fjelleg.Items.Add("szál- és talajjal fedett feltárás")
        Cmbox_Fjelleg.Items.Add("szál- törmelékes és talajjal fedett feltárás")
        Cmbox_Fjelleg.Items.Add("törmelékes feltárás")
        Cmbox_Fjelleg.Items.Add("törmelékes és talajjal fedett feltárás")
        Cmbox_Fjelleg.Items.Add("talajjal fedett feltárás")
        Cmbox_Fjelleg.Items.Add("időszakos feltárás")

        ' The fossil list mixes Hungarian common names with Latin genus and species names, which
        ' are left untranslated. Entries appear in the order added here, so an entry's index
        ' depends on its position in this sequence.
        Cmbox_Fslsamples.Items.Clear()
        Cmbox_Fslsamples.Items.Add("alga bekérgezés")
        Cmbox_Fslsamples.Items.Add("algagumók")
        Cmbox_Fslsamples.Items.Add("ammonitesz")
        Cmbox_Fslsamples.Items.Add("aptichus")
        Cmbox_Fslsamples.Items.Add("aptichus (ammonitesz)")
        Cmbox_Fslsamples.Items.Add("Assilina")
        Cmbox_Fslsamples.Items.Add("belemnitesz")
        Cmbox_Fslsamples.Items.Add("belemnitesz rostrum")
        Cmbox_Fslsamples.Items.Add("kagyló")
        Cmbox_Fslsamples.Items.Add("kagylólenyomat")
        Cmbox_Fslsamples.Items.Add("kagylóhéjj")
        Cmbox_Fslsamples.Items.Add("csonttöredék")
        Cmbox_Fslsamples.Items.Add("fúrómoszat")
        Cmbox_Fslsamples.Items.Add("Bositra")
        Cmbox_Fslsamples.Items.Add("Brachiodontes")
        Cmbox_Fslsamples.Items.Add("Brachiopoda")
        Cmbox_Fslsamples.Items.Add("Calpionella")
        Cmbox_Fslsamples.Items.Add("Cardium")
        Cmbox_Fslsamples.Items.Add("Chlamys")
        Cmbox_Fslsamples.Items.Add("Congeria")
        Cmbox_Fslsamples.Items.Add("Conus")
        Cmbox_Fslsamples.Items.Add("korall")
        Cmbox_Fslsamples.Items.Add("korall (telepes)")
        Cmbox_Fslsamples.Items.Add("korall (magányos)")
        Cmbox_Fslsamples.Items.Add("Corbus")
        Cmbox_Fslsamples.Items.Add("rák")
        Cmbox_Fslsamples.Items.Add("krinoidea")
        Cmbox_Fslsamples.Items.Add("Cyclolites")
        Cmbox_Fslsamples.Items.Add("Discocyclina")
        Cmbox_Fslsamples.Items.Add("Dreisena")
        Cmbox_Fslsamples.Items.Add("Echinoidea")
        Cmbox_Fslsamples.Items.Add("süntüske")
        Cmbox_Fslsamples.Items.Add("Foraminifera")
        Cmbox_Fslsamples.Items.Add("gastropoda")
        Cmbox_Fslsamples.Items.Add("csiga kőbél")
        Cmbox_Fslsamples.Items.Add("csigahéjj")
        Cmbox_Fslsamples.Items.Add("Glycimeris")
        Cmbox_Fslsamples.Items.Add("Helicopsis")
        Cmbox_Fslsamples.Items.Add("Helix")
        Cmbox_Fslsamples.Items.Add("talpjegyek")
        Cmbox_Fslsamples.Items.Add("levél lenyomat")
        Cmbox_Fslsamples.Items.Add("Lithotamnium")
        Cmbox_Fslsamples.Items.Add("lösz csiga")
        Cmbox_Fslsamples.Items.Add("Macrta")
        Cmbox_Fslsamples.Items.Add("Megalodus")
        Cmbox_Fslsamples.Items.Add("Melanopsis")
        Cmbox_Fslsamples.Items.Add("Meretix")
        Cmbox_Fslsamples.Items.Add("Miliolina")
        Cmbox_Fslsamples.Items.Add("Natica")
        Cmbox_Fslsamples.Items.Add("nummulitesz")
        Cmbox_Fslsamples.Items.Add("Nummulites millecaput")
        Cmbox_Fslsamples.Items.Add("Nummulites perforatus")
        Cmbox_Fslsamples.Items.Add("Nummulites striatus")
        Cmbox_Fslsamples.Items.Add("Nummulites subplanulatus")
        Cmbox_Fslsamples.Items.Add("Operculina")
        Cmbox_Fslsamples.Items.Add("Ostrea")
        Cmbox_Fslsamples.Items.Add("Ostrea héjj")
        Cmbox_Fslsamples.Items.Add("Pecten")
        Cmbox_Fslsamples.Items.Add("Pelecypoda")
        Cmbox_Fslsamples.Items.Add("kovás fatörzs")
        Cmbox_Fslsamples.Items.Add("Philloceras")
        Cmbox_Fslsamples.Items.Add("növénylenyomat")
        Cmbox_Fslsamples.Items.Add("növénylenyomat (nád)")
        Cmbox_Fslsamples.Items.Add("növénymaradvány")
        Cmbox_Fslsamples.Items.Add("Posidonia")
        Cmbox_Fslsamples.Items.Add("Radiolária")
        Cmbox_Fslsamples.Items.Add("gyökérlenyomat")
        Cmbox_Fslsamples.Items.Add("Rotularia")
        Cmbox_Fslsamples.Items.Add("Tellina")
        Cmbox_Fslsamples.Items.Add("szárazföldi emlős (fog)")
        Cmbox_Fslsamples.Items.Add("fogtöredék")
        Cmbox_Fslsamples.Items.Add("Turritella")
        Cmbox_Fslsamples.Items.Add("Viviparus")
        Cmbox_Fslsamples.Items.Add("féregjárat")

        ' Each measured-object entry ends with a short code in parentheses, for example "(BP)" for
        ' bedding dip, so the code stays visible whatever the surrounding wording.
        Cmbox_meres.Items.Clear()
        Cmbox_meres.Items.Add("rétegdőlés (BP)")
        Cmbox_meres.Items.Add("repedési sík (JP)")
        Cmbox_meres.Items.Add("vetősík (FP)")
        Cmbox_meres.Items.Add("redőtengely síkja (FDP)")
        Cmbox_meres.Items.Add("redőtengely iránya (FDA)")
        Cmbox_meres.Items.Add("keresztlemezek síkja (FSP)")
        Cmbox_meres.Items.Add("áramlási irány (DC)")
        Cmbox_meres.Items.Add("vetőkarc iránya (DS)")
        Cmbox_meres.Items.Add("imbrikáció síkja (IP)")
        Cmbox_meres.Items.Add("palásság síjka (SP)")
        Cmbox_meres.Items.Add("dájk síkja (DP)")

        ' Contact types carry a one- or two-character symbol in parentheses, such as "/" for lying
        ' above and "#" for an unknown contact, next to the Hungarian description.
        Cmbox_Rtgreftipus.Items.Clear()
        Cmbox_Rtgreftipus.Items.Add("fölött települ (/)")
        Cmbox_Rtgreftipus.Items.Add("alatt települ (\)")
        Cmbox_Rtgreftipus.Items.Add("mellett települ (~)")
        Cmbox_Rtgreftipus.Items.Add("közbetelepülve ({})")
        Cmbox_Rtgreftipus.Items.Add("tektonikus kontaktussal (|)")
        Cmbox_Rtgreftipus.Items.Add("kontaktusa ismeretlen (#)")

        ' Sampling purposes follow the same pattern: Hungarian wording with a short code in
        ' parentheses, for example "(XRD)", and "(E)" for the catch-all last entry.
        Cmbox_Sampcelja.Items.Clear()
        Cmbox_Sampcelja.Items.Add("Vékonycsiszolat (TS)")
        Cmbox_Sampcelja.Items.Add("Felületi csiszolat (PS)")
        Cmbox_Sampcelja.Items.Add("Paleontológia (PAL)")
        Cmbox_Sampcelja.Items.Add("Röntgen (XRD)")
        Cmbox_Sampcelja.Items.Add("Kémiai elemzés (C)")
        Cmbox_Sampcelja.Items.Add("Kormeghatározás (AGE)")
        Cmbox_Sampcelja.Items.Add("Kézipéldány (H)")
        Cmbox_Sampcelja.Items.Add("egyéb (E)")

        ' Preservation states show the Hungarian term with an English equivalent in parentheses,
        ' so the English word is visible in either language.
        ComboBox_FossilCondition.Items.Clear()
        ComboBox_FossilCondition.Items.Add("jó megtartású (good)")
        ComboBox_FossilCondition.Items.Add("koptatott (poor)")
        ComboBox_FossilCondition.Items.Add("rossz (bad)")
        ComboBox_FossilCondition.Items.Add("áthalmozott (redeposited)")
        ComboBox_FossilCondition.Items.Add("helyben maradt (in situ)")
        ComboBox_FossilCondition.Items.Add("töredék (fragment)")
        ComboBox_FossilCondition.Items.Add("töredezett (cracked)")

        ' The four compass directions are written with Hungarian initials: É for north, D for
        ' south, K for east and NY for west.
        ComboBox_PitchDip.Items.Clear()
        ComboBox_PitchDip.Items.Add("É")
        ComboBox_PitchDip.Items.Add("D")
        ComboBox_PitchDip.Items.Add("K")
        ComboBox_PitchDip.Items.Add("NY")

        ' Plane geometry entries each carry a three-letter code in parentheses, from "(pln)" for
        ' smooth to "(knk)" for zigzag.
        ComboBox_PlaneGeom.Items.Clear()
        ComboBox_PlaneGeom.Items.Add("sima (pln)")
        ComboBox_PlaneGeom.Items.Add("hajló (crv)")
        ComboBox_PlaneGeom.Items.Add("hullámos (wvy)")
        ComboBox_PlaneGeom.Items.Add("gumós (ndl)")
        ComboBox_PlaneGeom.Items.Add("érdes (rgh)")
        ComboBox_PlaneGeom.Items.Add("cikcakkos (knk)")

        ComboBox_PlaneObserv.Items.Clear()
        ComboBox_PlaneObserv.Items.Add("agyagos kitöltés (cl)")
        ComboBox_PlaneObserv.Items.Add("karbonátos felszín (ca)")
        ComboBox_PlaneObserv.Items.Add("kvarc telér (qt)")
        ComboBox_PlaneObserv.Items.Add("breccsás (br)")

        ' The three size classes are numbered 1 to 3 from large to small, so a smaller number
        ' means a larger plane.
        ComboBox_PlaneSize.Items.Clear()
        ComboBox_PlaneSize.Items.Add("nagy >100 nm (1)")
        ComboBox_PlaneSize.Items.Add("közepes >10 nm (2)")
        ComboBox_PlaneSize.Items.Add("kicsi <10 nm (3)")

        ' Slickenside senses combine the basic normal, thrust, right-lateral and left-lateral
        ' cases into compound codes such as RLN, with "(U)" for an undetermined sense.
        ComboBox_Slickenslide.Items.Clear()
        ComboBox_Slickenslide.Items.Add("normál (NF)")
        ComboBox_Slickenslide.Items.Add("feltolódás (TF)")
        ComboBox_Slickenslide.Items.Add("jobbos (RL)")
        ComboBox_Slickenslide.Items.Add("balos (LL)")
        ComboBox_Slickenslide.Items.Add("jobbos normál (RLN)")
        ComboBox_Slickenslide.Items.Add("jobbos feltolódás (RLT)")
        ComboBox_Slickenslide.Items.Add("balos normál (LLN)")
        ComboBox_Slickenslide.Items.Add("balos feltolódás (LLT)")
        ComboBox_Slickenslide.Items.Add("nem tudni (U)")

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

        ' Group box titles name the panels for fossil details, outcrop importance and
        ' measured-plane details.
        GroupBox_Fossils.Text = "Fosszília jellemzői"
        GroupBox_Importance.Text = "Feltárás jelentőssége"
        GroupBox_Planes.Text = "Mért sík jellemzői"

        HelpToolStripMenuItem.Text = "Help"
        HungarianToolStripMenuItem.Text = "Hungarian"

        ImportGpxToolStripMenuItem.Text = "gpx file"
        ImportToolStripMenuItem.Text = "import"
        ' Label captions are plain text replacements. They do not depend on one another, so their
        ' order here has no effect.
        Label_Alias.Text = "Alias (feltárás más néven ugyanitt):"
        Label_Dip.Text = "Dőlésszög:"
        Label_Dipdir.Text = "Dőlésirány:"
        Label_Fcode.Text = "Feltárás kód"
        Label_Formations.Text = "Képződmények"
        Label_FossilCondi.Text = "Állapota:"
        Label_fossilNotes.Text = "Megjegyzés:"
        Label_FossilSize.Text = "Mérete:"
        Label_FslList.Text = "Fosszíliák:"
        Label_FslName.Text = "Fosszília neve:"
        Label_FslSelct.Text = "Választható lista:"

        Label_FslStr.Text = "Melyik képződményből:"
        Label_merkepz.Text = "Melyik képződményből:"
        Label_merList.Text = "Mérések:"
        Label_mertobj.Text = "Mért objektum:"

        Label_Personnel.Text = "Leírók:"
        Label_PhotoList.Text = "Fotók:"
        Label_PlaneGeom.Text = "Geometria:"
        Label_PlaneNotes.Text = "Megjegyzés:"

        Label_PlaneObserv.Text = "Megfigyelések:"
        Label_PlaneSize.Text = "Mérete"
        Label_Pszam.Text = "Pontok száma:"
        Label_rtgselected.Text = "A kiválasztott képződmény ():"
        Label_rtgstring.Text = "Rétegsor:"
        Label_SampID.Text = "Minta azonosító:"
        Label_SampList.Text = "Minták:"
        Label_SampPurpose.Text = "Mintavétel célja:"
        Label_SampStr.Text = "Melyik képződményből:"
        Label_Slickenslide.Text = "Vetőkarc szöge, iránya:"

        ' The date label shows the expected input pattern year.month.day with Hungarian
        ' placeholder letters.
        Label3.Text = "Dátum [ÉÉÉÉ.HH.NN]"
        Label4.Text = "Latitude (szélesség)"
        Label5.Text = "Longitude (hosszúság)"
        Label6.Text = "Magasság (tszf m)"
        Label7.Text = "Feltárás jellege"
        Label8.Text = "Feltárás helyzete:"
        Label9.Text = "Litológiai megfigyelések:"

        LanguageToolStripMenuItem.Text = "language"

        OpenToolStripMenuItem.Text = "open kml"

        ' The fossil and plane panels each have a sure/unsure radio pair, and both pairs get the
        ' same two words.
        RadioButton_FossilSure.Text = "Biztos"
        RadioButton_FossilUnsure.Text = "Bizonytalan"
        RadioButton_PlaneSure.Text = "Biztos"
        RadioButton_PlaneUnsure.Text = "Bizonytalan"

        ' These three radio buttons are captioned small, medium and large, in that order.
        RadioButton1.Text = "kicsi"
        RadioButton2.Text = "közepes"
        RadioButton3.Text = "nagy"

        ' The open and save menu items name KML as the file format in their captions.
        SaveToolStripMenuItem.Text = "save kml"
        TabPage_Comment.Text = "Megjegyzés"
        TabPage_Fossils.Text = "Fosszíliák"
        TabPage_Foto.Text = "Fotók"
        TabPage_Meresek.Text = "Mérések"
        TabPage_Rtg.Text = "Rétegsor"
        TabPage_Sample.Text = "Minták"
        TextTabImportToolStripMenuItem.Text = "text tab"
        TextTabExportToolStripMenuItem.Text = "text tab"
        ToolsToolStripMenuItem.Text = "Tools"
        UploadPointsToolStripMenuItem.Text = "upload points"


        ' aktiv_listaelemek is called last, after every list has been cleared and refilled.
        ' Calling it earlier would let it run against lists that are empty or still in the
        ' previous language.
        aktiv_listaelemek()


    End Sub

#End Region
#End Region


#Region "Class_Designer_code"

#End Region


End Class
