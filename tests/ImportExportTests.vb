''' <summary>
''' Checks the file formats a set of points passes through: a text-tab export read back by import, a
''' Windows text file, GPX waypoints, the ASCII report, Global Mapper KML and the per-list database
''' exports. AddFullAndPlainPoint records one point with every list filled and a second with the
''' main fields only, so each writer meets both filled and empty columns. Row joins the eighteen
''' stored arrays at one index with "|", so a whole record can be compared before and after a round
''' trip. Export answers the save dialog with a path in the test's folder and returns the written
''' lines.
''' </summary>
Public Class ImportExportTests
    Inherits FormTest

    ''' <summary>P1 with every list, a sequence, a note and an alias; P2 with the main fields only.</summary>
    Private Sub AddFullAndPlainPoint()
        TypePoint("P1", "47.5", "19.05")
        BuildSequence()
        AddMeasurementWithDetails()
        AddFossilWithDetails()
        AddSample()
        AddPhoto("outcrop.jpg")
        F.TxtB_Megj.Text = "weathered & loose"
        F.TxtB_Alias.Text = "Q7"
        ' All the lists built on the tabs are stored with P1 only when Add is pressed here.
        F.Bttn_Hozzaad.PerformClick()
        AddPoint("P2", "46.9", "18.2")
    End Sub

    Private Function Row(i As Integer) As String
        Return String.Join("|", New Object() {F.pointname(i), F.northing(i), F.easting(i), F.elev(i), F.idx(i), F.personnel(i), F.dat_time(i), F.ocrtype(i), F.importance(i), F.loc(i), F.litho(i), F.strat(i), F.measure(i), F.fossil(i), F.photo(i), F.sample(i), F.comment(i), F.aliasz(i)})
    End Function

    Private Function Export(item As ToolStripMenuItem, name As String) As String()
        Dim target = FilePath(name)
        Answering(Sub() item.PerformClick(), target)
        Return File.ReadAllLines(target)
    End Function

    <Fact>
    Public Sub TextTabExportImportsBackWithAllColumns()
        AddFullAndPlainPoint()
        Dim before = {Row(0), Row(1)}
        ' P1 fills all 18 columns, so the round trip below covers every column.
        Assert.Equal(18, before(0).Split("|"c).Count(Function(v) v <> ""))

        Dim lines = Export(F.TextTabExportToolStripMenuItem, "points.txt")
        ' Four lines are two header lines plus one line per point.
        Assert.Equal(4, lines.Length)
        Answering(Sub() F.TextTabImportToolStripMenuItem.PerformClick(), FilePath("points.txt"))

        Assert.Equal(New Object() {"P1", "P2"}, Items(F.Cmbox_Fcode.Items))
        Assert.Equal(2, F.sorok)
        ' Whole rows compare equal, so import restores every column unchanged, dates included.
        Assert.Equal(before, {Row(0), Row(1)})
    End Sub

    <Fact>
    Public Sub TextTabImportsAWindowsFile()
        Dim text = FilePath("windows.txt")
        File.WriteAllText(text, "Geonucleus 1.0 Ascii text file" & vbCrLf & "Name" & vbCrLf &
            String.Join(vbTab, "W1", "47.5", "19.05", "350", "A;", "Kiss Anna", "2024-05-17 10:30:00", "in situ", "nagy", "road cut", "sand", "A", "", "ammonitesz S cond:in", "", "", "", "") & vbCrLf)
        Answering(Sub() F.TextTabImportToolStripMenuItem.PerformClick(), text)
        Assert.Equal(New Object() {"W1"}, Items(F.Cmbox_Fcode.Items))
        Assert.Equal(1, F.sorok)
        Assert.Equal(New Date(2024, 5, 17, 10, 30, 0), F.dat_time(0))
        Assert.Equal("road cut", F.loc(0))
        Browse("W1")
        F.ListB_fossils.SelectedIndex = 0
        ' The fossil detail "cond:in" selects condition index 4.
        Assert.Equal(4, F.ComboBox_FossilCondition.SelectedIndex)
    End Sub

    <Fact>
    Public Sub GpxWaypointsBecomePoints()
        Dim gpx = FilePath("track.gpx")
        ' The second waypoint has no time, cmt or desc, so the import has to cope with missing
        ' elements.
        File.WriteAllText(gpx, "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbLf & "<gpx version=""1.1"">" & vbLf &
            "<wpt lat=""47.5"" lon=""19.05"">" & vbLf & "<ele>350</ele>" & vbLf & "<time>2024-05-17T10:30:00</time>" & vbLf &
            "<name>W1</name>" & vbLf & "<cmt>first</cmt>" & vbLf & "<desc>quarry</desc>" & vbLf & "</wpt>" & vbLf &
            "<wpt lat=""46.9"" lon=""18.2"">" & vbLf & "<ele>120.5</ele>" & vbLf & "<name>W2</name>" & vbLf & "</wpt>" & vbLf & "</gpx>" & vbLf)
        Answering(Sub() F.ImportGpxToolStripMenuItem.PerformClick(), gpx)

        Assert.Equal(New Object() {"W1", "W2"}, Items(F.Cmbox_Fcode.Items))
        Assert.Equal(2, F.sorok)
        Browse("W1")
        Assert.Equal("47.5", F.TxtB_Latitude.Text)
        Assert.Equal("19.05", F.TxtB_Longitude.Text)
        Assert.Equal("350", F.TxtB_Elevation.Text)
        Assert.Equal(New Date(2024, 5, 17, 10, 30, 0), F.DateTimePicker1.Value)
        ' The cmt element fills the note field and desc fills the location field.
        Assert.Equal("first", F.TxtB_Megj.Text)
        Assert.Equal("quarry", F.TxtB_Helyzet.Text)
        ' The elevation is stored as the text "120.5", unrounded.
        Assert.Equal({"W2", "46.9", "18.2", "120.5"}, {F.pointname(1), F.northing(1), F.easting(1), F.elev(1)})
    End Sub

    <Fact>
    Public Sub AsciiReportHasALabelledBlockPerPoint()
        AddPoint("P1")
        AddPoint("P2", "46.9", "18.2")
        Dim lines = Export(F.AsciiReportToolStripMenuItem, "report.txt")
        ' Each point gets one labelled block, and the report puts a tab after each label.
        Assert.Equal({"Azonosító: " & vbTab & "P1", "Azonosító: " & vbTab & "P2"}, lines.Where(Function(l) l.StartsWith("Azonosító:")))
        Assert.Contains("Latitude: " & vbTab & "46.9", lines)
        Assert.Contains("Képződmények: " & vbTab & "Limestone;Marl;", lines)
    End Sub

    <Fact>
    Public Sub GlobalMapperKmlHasUppercaseTagsAndOnlyFilledOptionalOnes()
        AddFullAndPlainPoint()
        Dim text = String.Join(vbLf, Export(F.KmlGlobalMapperToolStripMenuItem, "mapper.kml"))
        Assert.Equal("weathered & loose", Xml.Linq.XDocument.Parse(text).Descendants().First(Function(e) e.Name.LocalName = "NOTE").Value)
        Assert.Equal(2, text.Split({"<Placemark>"}, StringSplitOptions.None).Length - 1)
        Assert.Contains("<POINT_ID>P2</POINT_ID>", text)
        Assert.Contains("<FORMATIONS>Limestone;Marl;</FORMATIONS>", text)
        ' Coordinates are written longitude first, then latitude.
        Assert.Contains("<coordinates>18.2,46.9,50</coordinates>", text)
        ' Only P1 has measurements and an alias, so a single tag of each shows that empty optional
        ' tags are left out.
        Assert.Equal(1, text.Split({"<MEASURES>"}, StringSplitOptions.None).Length - 1)
        Assert.Equal(1, text.Split({"<ALIAS>Q7</ALIAS>"}, StringSplitOptions.None).Length - 1)
    End Sub

    <Fact>
    Public Sub DatabaseTabsWriteLatitudeThenLongitude()
        AddFullAndPlainPoint()
        For Each item In {F.MeasuresToolStripMenuItem, F.FossilsToolStripMenuItem, F.SamplesToolStripMenuItem}
            Dim lines = Export(item, item.Text & ".txt")
            ' Each export holds a header and P1 alone, because P2 has no measurements, fossils or
            ' samples.
            Assert.Equal(2, lines.Length)
            Assert.StartsWith("ID" & vbTab & "Lat" & vbTab & "Lon" & vbTab & "elev" & vbTab, lines(0))
            Assert.StartsWith("P1" & vbTab & "47.5" & vbTab & "19.05" & vbTab & "350" & vbTab, lines(1))
        Next
    End Sub
End Class
