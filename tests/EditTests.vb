Imports Geonucleus.My

''' <summary>
''' Each test starts from a freshly loaded main window, so every point, list and language setting
''' here is built up inside the test itself.
''' </summary>
Public Class EditTests
    Inherits FormTest

    <Fact>
    Public Sub FormationsFeedTheListsAndTheSequenceIsStored()
        ' The formation pick lists fill from the typed text "Limestone;Marl;" before Add is
        ' pressed, and the trailing semicolon gives no empty third item.
        TypePoint("P1", "47.5", "19.05")
        Dim formations = New Object() {"Limestone", "Marl"}
        Assert.Equal(formations, Items(F.ListB_rtg.Items))
        Assert.Equal(formations, Items(F.Cmbox_merkepz.Items))
        Assert.Equal(formations, Items(F.Cmbox_foskepz.Items))
        Assert.Equal(formations, Items(F.Cmbox_Sampkepz.Items))

        ' BuildSequence selects index 0 twice and sets reference type 5 on the second pick, which
        ' its summary gives as "Limestone/Marl#".
        BuildSequence()
        F.Bttn_Hozzaad.PerformClick()
        AddPoint("P2", "46.9", "18.2")

        ' Rows are indexed from 0 in adding order, so strat(1) is P2's slot; an empty value shows
        ' that the sequence built for P1 was not copied onto the next point.
        Assert.Equal("", F.strat(1))
        Browse("P1")
        ' Browsing back to P1 reloads its stored sequence into the label behind the Hungarian
        ' prefix.
        Assert.Equal("Rétegsor: Limestone/Marl#", F.Label_rtgstring.Text)
    End Sub

    <Fact>
    Public Sub MeasurementsTakeLettersRefuseBadDipsAndKeepDetails()
        TypePoint("P1", "47.5", "19.05")
        ' ShowTab also pumps pending messages, so handlers tied to the tab have run before the
        ' fields are filled.
        ShowTab(F.TabPage_Meresek)
        ' A compass letter is accepted as dip direction: "E" is stored as 90, and with no
        ' formation chosen the entry reads "90/45 (BP)".
        F.TxtB_Dipdir.Text = "E"
        F.TxtB_Dip.Text = "45"
        F.Bttn_Tomeasurelist.PerformClick()
        Assert.Equal(New Object() {"90/45 (BP)"}, Items(F.ListB_Measures.Items))
        F.TxtB_Dip.Text = "95"
        Dim messages = Answering(Sub() F.Bttn_Tomeasurelist.PerformClick(), "OK")
        Assert.Equal("Helytelen szám érték!" & vbCrLf & "Helyesen: -90<=x<=90", messages.Single())
        Assert.Equal(Color.Yellow, F.TxtB_Dip.BackColor)

        AddMeasurementWithDetails()
        ' Pressing Update a second time with the same details must not repeat them; the expected
        ' text below carries each detail only once.
        F.Button_PlaneUpdate.PerformClick()
        ' Entry text is dipdir/dip, then type and formation in brackets, " S" for the sure button,
        ' the pitch "p:30/N NF", then size, obs, geom and note.
        Assert.Equal(New Object() {"120/45 (BP Limestone) S p:30/N NF size:1 obs:ca geom:wvy note:fresh surface", "90/45 (BP)"}, Items(F.ListB_Measures.Items))
        AssertPlaneDetailsShown()
        ' Selecting the plain entry empties the detail fields, so the details of one entry never
        ' show on another.
        F.ListB_Measures.SelectedIndex = 1
        Assert.Equal("", F.TextBox_planeNotes.Text)
        Assert.False(F.RadioButton_PlaneSure.Checked)
        ' Clear removes only the selected entry, index 1, and leaves the detailed one in place.
        F.Bttn_ClearMsrlist.PerformClick()
        Assert.Equal(1, F.ListB_Measures.Items.Count)
    End Sub

    <Fact>
    Public Sub FossilsKeepFormationAndDetails()
        TypePoint("P1", "47.5", "19.05")
        ' The helper takes the third name of the fossil pick list, "ammonitesz", on the second
        ' formation, Marl.
        AddFossilWithDetails()
        F.Button_FossilUpdate.PerformClick()
        Assert.Equal(New Object() {"ammonitesz (Marl) S size:4cm cond:good note:whole shell"}, Items(F.ListB_fossils.Items))
        AssertFossilDetailsShown()
        ' With no formation chosen, a typed fossil name is listed without a bracketed formation.
        F.Cmbox_foskepz.SelectedItem = Nothing
        F.TxtB_FossilName.Text = "Ammonites Stephanoceras"
        F.Bttn_Tofossillist.PerformClick()
        ' The entry is found by its bare name because no details have been attached to it yet.
        F.ListB_fossils.SelectedIndex = F.ListB_fossils.FindStringExact("Ammonites Stephanoceras")
        F.RadioButton_FossilSure.Checked = True
        F.Button_FossilUpdate.PerformClick()
        Assert.Contains("Ammonites Stephanoceras S", Items(F.ListB_fossils.Items))
    End Sub

    <Fact>
    Public Sub SamplesNeedAnId()
        TypePoint("P1", "47.5", "19.05")
        AddSample()
        ' Sample entries read "id (purpose formation)"; purpose index 0 is shown as TS.
        Assert.Equal(New Object() {"S1 (TS Limestone)"}, Items(F.ListB_Samples.Items))
        F.TxtB_SampleID.Text = ""
        ' An empty ID brings up exactly one message box, colours the field yellow and adds
        ' nothing.
        Dim messages = Answering(Sub() F.Bttn_Tosamplelist.PerformClick(), "OK")
        Assert.Equal("A minta azonosító nincs megadva!", messages.Single())
        Assert.Equal(Color.Yellow, F.TxtB_SampleID.BackColor)
        Assert.Equal(1, F.ListB_Samples.Items.Count)
    End Sub

    <Fact>
    Public Sub PhotoListsStayParallel()
        Dim first = AddPhoto("a.jpg")
        Dim second = AddPhoto("b.jpg")
        ' The picture box shows the last added photo at its full 640-pixel width.
        Assert.Equal(640, F.PictureBox1.Image.Width)
        Assert.Equal(New Object() {"a.jpg", "b.jpg"}, Items(F.ListB_photos.Items))
        ' ListB_photoUrl holds the full paths, index for index, beside the file names in
        ' ListB_photos.
        Assert.Equal(New Object() {first, second}, Items(F.ListB_photoUrl.Items))
        File.Delete(second)
        F.ListB_photos.SelectedIndex = 1
        ' Selecting a photo whose file is gone leaves the picture box empty, and no dialog
        ' appears, because an unanswered modal would fail the test at Dispose.
        Assert.Null(F.PictureBox1.Image)
        F.ListB_photos.SelectedIndex = 0
        ' Clearing index 0 removes the entry from both lists, so they stay parallel.
        F.Bttn_ClearPhotoList.PerformClick()
        Assert.Equal(New Object() {"b.jpg"}, Items(F.ListB_photos.Items))
        Assert.Equal(New Object() {second}, Items(F.ListB_photoUrl.Items))
    End Sub

    <Fact>
    Public Sub PhotoFromUrlIsSavedBesideTheOpenedKml()
        ' A KML must be open first, because the downloaded picture is saved in a "download" folder
        ' beside that file.
        OpenEmptyKml()
        Directory.CreateDirectory(FilePath("web"))
        Dim source = Path.Combine(Folder, "web", "site.png")
        Using picture As New Bitmap(32, 24)
            picture.Save(source, Imaging.ImageFormat.Png)
        End Using

        ShowTab(F.TabPage_Foto)
        F.Bttn_photoUrl_to_list.PerformClick()
        Dim dialog = MyProject.Forms.Dialog_imageUrl
        ' OK with no address brings up one message box and adds nothing.
        Answering(Sub() dialog.OK_Button.PerformClick(), "OK")
        dialog.TextBox1.Text = New Uri(FilePath("empty.kml")).AbsoluteUri
        Answering(Sub() dialog.Button_testImage.PerformClick(), "OK")
        Answering(Sub() dialog.OK_Button.PerformClick(), "OK")
        Assert.Empty(F.ListB_photos.Items)
        ' The query string "?size=2" is dropped from the saved name, which stays "site.png".
        dialog.TextBox1.Text = New Uri(source).AbsoluteUri & "?size=2"
        dialog.Button_testImage.PerformClick()
        ' Testing the address loads the 32x24 picture into the dialog's own picture box.
        Assert.Equal(32, dialog.PictureBox1.Image.Width)
        dialog.OK_Button.PerformClick()

        Dim saved = Path.Combine(Folder, "download", "site.png")
        Assert.True(File.Exists(saved))
        Assert.Equal(New Object() {"site.png"}, Items(F.ListB_photos.Items))
        Assert.Equal(New Object() {saved}, Items(F.ListB_photoUrl.Items))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheFields()
        TypePoint("P1", "47.5", "19.05")
        F.ClearAllToolStripMenuItem.PerformClick()
        ' Clear empties all eight main text fields that TypePoint filled.
        Assert.Equal({"", "", "", "", "", "", "", ""}, {F.TxtB_Feltcode.Text, F.TxtB_Leirok.Text, F.TxtB_Latitude.Text, F.TxtB_Longitude.Text, F.TxtB_Elevation.Text, F.TxtB_Helyzet.Text, F.TxtB_Lito.Text, F.TxtB_Kepzodm.Text})
        Assert.Null(F.Cmbox_Fjelleg.SelectedItem)
    End Sub

    <Fact>
    Public Sub DeleteAllEmptiesTheListAndResetsTheTitle()
        OpenEmptyKml()
        ' While a file is open, the title shows its name after the program name.
        Assert.Equal("Geonucleus 1.0: empty.kml", F.Text)
        AddPoint("P1")
        AddPoint("P2")
        Browse("P2")
        ' Deleting everything asks for one confirmation, answered OK.
        Answering(Sub() F.DeleteAllToolStripMenuItem.PerformClick(), "OK")
        Assert.Equal(0, F.Cmbox_Fcode.Items.Count)
        ' The title drops the file name, so no file counts as open afterwards.
        Assert.Equal("Geonucleus 1.0", F.Text)
        AddPoint("P3")
        ' The counter starts again from 1, showing that the stored row count was reset along with
        ' the list.
        Assert.Equal("Pontok száma: 1", F.Label_Pszam.Text)
    End Sub

    <Fact>
    Public Sub DeleteSelectedKeepsTheOtherPoints()
        AddPoint("P1")
        AddPoint("P2", "46.9", "18.2")
        AddPoint("P3", "45.1", "17.3")
        Browse("P2")
        ' Deleting the selected point asks for no confirmation, since any modal that is not
        ' expected fails the test.
        F.DeleteSelectedToolStripMenuItem.PerformClick()
        Assert.Equal(New Object() {"P1", "P3"}, Items(F.Cmbox_Fcode.Items))
        ' sorok follows the number of stored rows.
        Assert.Equal(2, F.sorok)
        Assert.Equal("", F.TxtB_Feltcode.Text)
        Browse("P3")
        ' P3 moves into P2's place and keeps its own latitude, so the remaining rows shift without
        ' mixing data.
        Assert.Equal("45.1", F.TxtB_Latitude.Text)
    End Sub

    <Fact>
    Public Sub LanguageSwitchesCaptionsAndPickLists()
        F.EnglishToolStripMenuItem.PerformClick()
        Assert.Equal("Add/Update point", F.Bttn_Hozzaad.Text)
        Assert.Equal("Stratigraphy", F.TabPage_Rtg.Text)
        ' After the switch, each pick list still shows its first item, now in its English wording.
        Assert.Equal("in situ", F.Cmbox_Fjelleg.Text)
        Assert.Equal("bedding (BP)", F.Cmbox_meres.Text)
        ' The pitch directions N, S, E, W correspond in order to É, D, K, NY in Hungarian.
        Assert.Equal(New Object() {"N", "S", "E", "W"}, Items(F.ComboBox_PitchDip.Items))
        F.HungarianToolStripMenuItem.PerformClick()
        Assert.Equal("Hozzáad/Frissít", F.Bttn_Hozzaad.Text)
        Assert.Equal("Rétegsor", F.TabPage_Rtg.Text)
        Assert.Equal("szál feltárás", F.Cmbox_Fjelleg.Text)
        Assert.Equal(New Object() {"É", "D", "K", "NY"}, Items(F.ComboBox_PitchDip.Items))
    End Sub
End Class
