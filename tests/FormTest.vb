Imports Geonucleus.My

''' <summary>
''' Each test gets the program's main window, its default instance as the start makes it, shown
''' and loaded, and a folder of its own for the files it reads and writes.
''' </summary>
<Collection("Form1")>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly F As Geonucleus.Form1
    Protected ReadOnly Folder As String
    Private ReadOnly modal As New ModalAnswers()

    Protected Sub New()
        F = MyProject.Forms.Form1
        F.Show()
        Application.DoEvents()
        Folder = Path.Combine(Path.GetTempPath(), "geonucleus-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        modal.Dispose()
        MyProject.Forms.Dialog_imageUrl = Nothing
        MyProject.Forms.Form2 = Nothing
        MyProject.Forms.Form3 = Nothing
        MyProject.Forms.AboutBox1 = Nothing
        MyProject.Forms.Form1 = Nothing
        Directory.Delete(Folder, True)
        Assert.Empty(modal.Unexpected)
    End Sub

    Protected Function FilePath(name As String) As String
        Return Path.Combine(Folder, name)
    End Function

    ''' <summary>
    ''' Runs a user's action, answering the modal dialogs it brings up in order, and returns the
    ''' texts of the message boxes among them. Every answer must have been used.
    ''' </summary>
    Protected Function Answering(action As Action, ParamArray answers As String()) As List(Of String)
        Dim seen = modal.Messages.Count
        modal.Expect(answers)
        action()
        Application.DoEvents()
        Assert.Equal(0, modal.Pending)
        Return modal.Messages.Skip(seen).ToList()
    End Function

    Protected Sub ShowTab(page As TabPage)
        F.TabControl1.SelectedTab = page
        Application.DoEvents()
    End Sub

    ''' <summary>The items of a list box or combo box, in order.</summary>
    Protected Shared Function Items(list As IEnumerable) As Object()
        Return list.Cast(Of Object)().ToArray()
    End Function

    ''' <summary>Types a point into the main fields; AddPoint then presses Add.</summary>
    Protected Sub TypePoint(code As String, latitude As String, longitude As String, Optional formations As String = "Limestone;Marl;")
        F.TxtB_Feltcode.Text = code
        F.TxtB_Leirok.Text = "Kiss Anna"
        F.TxtB_Latitude.Text = latitude
        F.TxtB_Longitude.Text = longitude
        F.TxtB_Elevation.Text = "350"
        F.Cmbox_Fjelleg.SelectedIndex = 0
        F.TxtB_Helyzet.Text = "quarry wall"
        F.TxtB_Lito.Text = "grey limestone"
        F.TxtB_Kepzodm.Text = formations
        F.DateTimePicker1.Value = New Date(2024, 5, 17, 10, 30, 0)
    End Sub

    Protected Sub AddPoint(code As String, Optional latitude As String = "47.5", Optional longitude As String = "19.05")
        TypePoint(code, latitude, longitude)
        F.Bttn_Hozzaad.PerformClick()
    End Sub

    ''' <summary>Builds the sequence "Limestone/Marl#" from the two formations TypePoint gives.</summary>
    Protected Sub BuildSequence()
        ShowTab(F.TabPage_Rtg)
        F.ListB_rtg.SelectedIndex = 0
        F.Bttn_ToRtgstring.PerformClick()
        F.ListB_rtg.SelectedIndex = 0
        F.Cmbox_Rtgreftipus.SelectedIndex = 5
        F.Bttn_ToRtgstring.PerformClick()
    End Sub

    ''' <summary>Opens a KML file without placemarks from the test's folder.</summary>
    Protected Sub OpenEmptyKml()
        Dim kml = FilePath("empty.kml")
        File.WriteAllText(kml, "<kml>" & vbLf & "<Document>" & vbLf & "<name>empty</name>" & vbLf & "</Document>" & vbLf & "</kml>" & vbLf)
        Answering(Sub() F.OpenToolStripMenuItem.PerformClick(), kml)
    End Sub

    ''' <summary>Adds the measurement 120/45 on the first formation and gives it plane details.</summary>
    Protected Sub AddMeasurementWithDetails()
        ShowTab(F.TabPage_Meresek)
        F.TxtB_Dipdir.Text = "120"
        F.TxtB_Dip.Text = "45"
        F.Cmbox_merkepz.SelectedIndex = 0
        F.Bttn_Tomeasurelist.PerformClick()
        F.ListB_Measures.SelectedIndex = 0
        F.ComboBox_PlaneSize.SelectedIndex = 0
        F.ComboBox_PlaneObserv.SelectedIndex = 1
        F.ComboBox_PlaneGeom.SelectedIndex = 2
        F.RadioButton_PlaneSure.Checked = True
        F.TextBox_PitchDip.Text = "30"
        F.ComboBox_PitchDip.SelectedIndex = 0
        F.ComboBox_Slickenslide.SelectedIndex = 0
        F.Button_PitchToList.PerformClick()
        F.TextBox_planeNotes.Text = "fresh surface"
        F.Button_PlaneUpdate.PerformClick()
    End Sub

    ''' <summary>Adds the third fossil of the pick list on the second formation, with details.</summary>
    Protected Sub AddFossilWithDetails()
        ShowTab(F.TabPage_Fossils)
        F.Cmbox_Fslsamples.SelectedIndex = 2
        F.Cmbox_foskepz.SelectedIndex = 1
        F.Bttn_Tofossillist.PerformClick()
        F.ListB_fossils.SelectedIndex = 0
        F.TextBox_FossilSize.Text = "4cm"
        F.ComboBox_FossilCondition.SelectedIndex = 0
        F.RadioButton_FossilSure.Checked = True
        F.TextBox_fossilNotes.Text = "whole shell"
        F.Button_FossilUpdate.PerformClick()
    End Sub

    ''' <summary>The first measurement's detail fields show what AddMeasurementWithDetails gave.</summary>
    Protected Sub AssertPlaneDetailsShown()
        ShowTab(F.TabPage_Meresek)
        F.ListB_Measures.SelectedIndex = 0
        Assert.Equal(0, F.ComboBox_PlaneSize.SelectedIndex)
        Assert.Equal(1, F.ComboBox_PlaneObserv.SelectedIndex)
        Assert.Equal(2, F.ComboBox_PlaneGeom.SelectedIndex)
        Assert.True(F.RadioButton_PlaneSure.Checked)
        Assert.Equal(New Object() {"30/N NF"}, Items(F.ListBox_Pitches.Items))
        Assert.Equal("fresh surface", F.TextBox_planeNotes.Text)
    End Sub

    ''' <summary>The first fossil's detail fields show what AddFossilWithDetails gave.</summary>
    Protected Sub AssertFossilDetailsShown()
        ShowTab(F.TabPage_Fossils)
        F.ListB_fossils.SelectedIndex = 0
        Assert.Equal("4cm", F.TextBox_FossilSize.Text)
        Assert.Equal(0, F.ComboBox_FossilCondition.SelectedIndex)
        Assert.Equal("whole shell", F.TextBox_fossilNotes.Text)
    End Sub

    ''' <summary>Adds the sample S1 for thin section from the first formation.</summary>
    Protected Sub AddSample()
        ShowTab(F.TabPage_Sample)
        F.TxtB_SampleID.Text = "S1"
        F.Cmbox_Sampcelja.SelectedIndex = 0
        F.Cmbox_Sampkepz.SelectedIndex = 0
        F.Bttn_Tosamplelist.PerformClick()
    End Sub

    ''' <summary>Makes a 640x480 JPEG photo in the test's folder and adds it from the Photos tab.</summary>
    Protected Function AddPhoto(name As String) As String
        Dim photo = FilePath(name)
        Using picture As New Bitmap(640, 480)
            picture.Save(photo, Imaging.ImageFormat.Jpeg)
        End Using
        ShowTab(F.TabPage_Foto)
        Answering(Sub() F.Bttn_PhotosTo_list.PerformClick(), photo)
        Return photo
    End Function

    Protected Sub Browse(code As String)
        F.Cmbox_Fcode.SelectedIndex = F.Cmbox_Fcode.FindStringExact(code)
    End Sub
End Class
