''' <summary>
''' Saves points as KML and opens them again, checking that each field comes back, including values
''' that hold colons and names and paths that hold ampersands. SaveAndOpenTwoPoints does the whole
''' round trip and is run in both languages, so only the caption prefix differs between those two
''' tests. Other tests open a hand-written file with other label spellings, check the thumbnail
''' written for a photo, and open a file that has no placemarks.
''' </summary>
Public Class KmlTests
    Inherits FormTest

    ''' <summary>
    ''' Records P1 with a date, a location and a note that hold colons, a stratigraphic sequence,
    ''' a measurement and a fossil with details, and P2, saves them as KML and opens the file again.
    ''' </summary>
    Private Sub SaveAndOpenTwoPoints()
        TypePoint("P1", "47.5", "19.05")
        ' Colons in the values check that opening returns each value whole after its label.
        F.TxtB_Helyzet.Text = "quarry wall: 10:30"
        F.TxtB_Megj.Text = "a réteglapok mentén: vas-oxid"
        BuildSequence()
        AddMeasurementWithDetails()
        AddFossilWithDetails()
        F.Bttn_Hozzaad.PerformClick()
        ' The ampersand in the code and in the file name checks escaping; XDocument.Load below
        ' throws if the saved file is not well-formed XML.
        AddPoint("P&2", "46.9", "18.2")

        Dim kml = FilePath("field & lab.kml")
        Answering(Sub() F.SaveToolStripMenuItem.PerformClick(), kml)
        Xml.Linq.XDocument.Load(kml)
        Answering(Sub() F.OpenToolStripMenuItem.PerformClick(), kml)

        Assert.Equal(New Object() {"P1", "P&2"}, Items(F.Cmbox_Fcode.Items))
        Assert.Equal(2, F.sorok)
        Browse("P&2")
        Assert.Equal("46.9", F.TxtB_Latitude.Text)
        Browse("P1")
        Assert.Equal("47.5", F.TxtB_Latitude.Text)
        Assert.Equal("19.05", F.TxtB_Longitude.Text)
        Assert.Equal("350", F.TxtB_Elevation.Text)
        Assert.Equal("Kiss Anna", F.TxtB_Leirok.Text)
        ' Date and time of day both survive the round trip.
        Assert.Equal(New Date(2024, 5, 17, 10, 30, 0), F.DateTimePicker1.Value)
        Assert.Equal("quarry wall: 10:30", F.TxtB_Helyzet.Text)
        Assert.Equal("a réteglapok mentén: vas-oxid", F.TxtB_Megj.Text)
        Assert.Equal("Limestone;Marl;", F.TxtB_Kepzodm.Text)
        Assert.Equal("Limestone/Marl#", F.strat(0))
        AssertPlaneDetailsShown()
        AssertFossilDetailsShown()
    End Sub

    <Fact>
    Public Sub SavedPointsOpenAgainInHungarian()
        SaveAndOpenTwoPoints()
        Assert.Equal("Rétegsor: Limestone/Marl#", F.Label_rtgstring.Text)
    End Sub

    <Fact>
    Public Sub SavedPointsOpenAgainInEnglish()
        F.EnglishToolStripMenuItem.PerformClick()
        SaveAndOpenTwoPoints()
        Assert.Equal("Stratigraphy: Limestone/Marl#", F.Label_rtgstring.Text)
    End Sub

    <Fact>
    Public Sub OpeningReadsOtherLabelSpellings()
        Dim kml = FilePath("old.kml")
        ' This file uses other label spellings: an unaccented "Megjegyzes", English "Personnel",
        ' and "Index:" with its value inside the bold tag.
        File.WriteAllText(kml, String.Join(vbCrLf, "<kml>", "<Placemark>", "<name>OLD1</name>",
            "<description><![CDATA[<B>Azonosító</B> : <font color=""red"">OLD1</font><br>",
            "<tr><td><B>Index: A;B;</B><BR>", "<B>Personnel</B>: Nagy Béla<BR>", "<B>Jelentőség</B>: nagy<BR>",
            "<B>Megjegyzes</B>: régi<BR>", "]]></description>", "<Point>", "<coordinates>19.1,47.2,50</coordinates>",
            "</Point>", "<photo1_url_data>/nowhere/a.jpg</photo1_url_data>", "</Placemark>", "</kml>", ""))
        Answering(Sub() F.OpenToolStripMenuItem.PerformClick(), kml)
        ' The coordinates "19.1,47.2" are read as easting 19.1 and northing 47.2.
        Assert.Equal({"OLD1", "47.2", "19.1", "A;B;", "Nagy Béla", "nagy", "régi"},
                     {F.pointname(0), F.northing(0), F.easting(0), F.idx(0), F.personnel(0), F.importance(0), F.comment(0)})
        Browse("OLD1")
        ' The photo1_url_data element fills the photo path list even though no file exists there.
        Assert.Equal(New Object() {"/nowhere/a.jpg"}, Items(F.ListB_photoUrl.Items))
    End Sub

    <Fact>
    Public Sub SavingAPhotoWritesItsThumbnail()
        TypePoint("P1", "47.5", "19.05")
        AddPhoto("out&crop.jpg")
        F.Bttn_Hozzaad.PerformClick()

        Dim kml = FilePath("points.kml")
        Answering(Sub() F.SaveToolStripMenuItem.PerformClick(), kml)
        Xml.Linq.XDocument.Load(kml)
        ' The thumbnail goes in a "reduced" folder beside the KML, named with "_reduced", and is
        ' 256 pixels wide from a 640-pixel photo.
        Dim thumbnail = Path.Combine(Folder, "reduced", "out&crop_reduced.jpg")
        Using saved = Image.FromFile(thumbnail)
            Assert.Equal(256, saved.Width)
        End Using
        Assert.Contains("src=""file:///" & thumbnail & """", File.ReadAllText(kml))
    End Sub

    <Fact>
    Public Sub OpeningAFileWithoutPlacemarksLeavesNoPoint()
        AddPoint("P1")
        ' Cancelling the open dialog leaves no file marked as opened.
        Answering(Sub() F.OpenToolStripMenuItem.PerformClick(), "Cancel")
        Assert.False(F.openedfile)

        OpenEmptyKml()
        Assert.True(F.openedfile)
        Assert.Equal(0, F.Cmbox_Fcode.Items.Count)
        ' Opening a file without placemarks replaces the earlier P1 and leaves no points.
        Assert.Equal(0, F.sorok)
    End Sub
End Class
