''' <summary>
''' Checks the main window as it starts and as points are recorded in it: Hungarian captions on
''' load, adding points, the overwrite question for a repeated code, the latitude range check,
''' filling the fields back when browsing, and the save prompt when closing or exiting. Each test
''' answers every modal dialog it causes through Answering.
''' </summary>
Public Class MainWindowTests
    Inherits FormTest

    <Fact>
    Public Sub LoadsWithHungarianCaptionsAndFirstItems()
        ' With no file open, the title is the program name alone.
        Assert.Equal("Geonucleus 1.0", F.Text)
        Assert.Equal("Hozzáad/Frissít", F.Bttn_Hozzaad.Text)
        Assert.Equal("Rétegsor", F.TabPage_Rtg.Text)
        Assert.Equal("szál feltárás", F.Cmbox_Fjelleg.Text)
        Assert.Equal("rétegdőlés (BP)", F.Cmbox_meres.Text)
    End Sub

    <Fact>
    Public Sub RecordsPointsAndAsksBeforeOverwriting()
        AddPoint("P1")
        Assert.Equal(New Object() {"P1"}, Items(F.Cmbox_Fcode.Items))
        Assert.Equal("Pontok száma: 1", F.Label_Pszam.Text)
        AddPoint("P2", "46.9", "18.2")
        Assert.Equal(2, F.Cmbox_Fcode.Items.Count)
        Assert.Equal("Pontok száma: 2", F.Label_Pszam.Text)

        TypePoint("P1", "47.75", "19.1")
        ' Reusing the code P1 asks before overwriting; Yes replaces row 0 in place, so the count
        ' stays 2 and P2's row is unchanged.
        Dim messages = Answering(Sub() F.Bttn_Hozzaad.PerformClick(), "Yes")
        Assert.Equal("Már szerepel ez a kód! Felülírjuk?", messages.Single())
        Assert.Equal(2, F.sorok)
        Assert.Equal("47.75", F.northing(0))
        Assert.Equal("19.1", F.easting(0))
        Assert.Equal("46.9", F.northing(1))
    End Sub

    <Fact>
    Public Sub RefusesLatitudeOutOfRange()
        ' A latitude of 95 is outside -90..90, so the point is refused before anything is stored.
        TypePoint("P1", "95", "19.05")
        Dim messages = Answering(Sub() F.Bttn_Hozzaad.PerformClick(), "OK")
        Assert.Equal("Helytelen szám érték!" & vbNewLine & "Helyesen: -90<=x<=90", messages.Single())
        Assert.Equal(Color.Yellow, F.TxtB_Latitude.BackColor)
        ' northing(0) stays Nothing, so no part of the refused point was written.
        Assert.Null(F.northing(0))
        Assert.Empty(F.Cmbox_Fcode.Items)
        Assert.Equal(0, F.sorok)
    End Sub

    <Fact>
    Public Sub BrowsingFillsTheFieldsBack()
        AddPoint("P1")
        ' The radio button state is stored with the point, as browsing P2 later restores it.
        F.RadioButton3.Checked = True
        TypePoint("P2", "46.9", "18.2", "Dolomite;")
        ' Type index 4 is shown as "törmelékes feltárás".
        F.Cmbox_Fjelleg.SelectedIndex = 4
        F.TxtB_Elevation.Text = "120.5"
        F.Bttn_Hozzaad.PerformClick()

        Browse("P1")
        Assert.Equal("P1", F.TxtB_Feltcode.Text)
        Assert.Equal("47.5", F.TxtB_Latitude.Text)
        Assert.Equal("szál feltárás", F.Cmbox_Fjelleg.Text)
        Browse("P2")
        Assert.Equal("46.9", F.TxtB_Latitude.Text)
        Assert.Equal("18.2", F.TxtB_Longitude.Text)
        Assert.Equal("120.5", F.TxtB_Elevation.Text)
        Assert.Equal("Kiss Anna", F.TxtB_Leirok.Text)
        Assert.Equal("quarry wall", F.TxtB_Helyzet.Text)
        Assert.Equal("grey limestone", F.TxtB_Lito.Text)
        Assert.Equal("Dolomite;", F.TxtB_Kepzodm.Text)
        Assert.Equal("törmelékes feltárás", F.Cmbox_Fjelleg.Text)
        Assert.True(F.RadioButton3.Checked)
    End Sub

    <Fact>
    Public Sub ClosingWithPointsOffersToSave()
        AddPoint("P1")
        Dim kml = FilePath("closing.kml")
        ' Closing asks one question; Yes is followed by the save dialog's answer, the KML path.
        Dim messages = Answering(Sub() F.Close(), "Yes", kml)
        Assert.Equal("Elmentsük előbb a pontokat?", messages.Single())
        Assert.Contains("<name>P1</name>", File.ReadAllText(kml))
    End Sub

    <Fact>
    Public Sub ExitAnsweredCancelKeepsTheWindow()
        AddPoint("P1")
        ' Cancel at the save question keeps the window open and undisposed.
        Answering(Sub() F.ExitToolStripMenuItem.PerformClick(), "Cancel")
        Assert.True(F.Visible)
        Assert.False(F.IsDisposed)
    End Sub
End Class
