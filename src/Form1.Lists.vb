Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Bttn_Tomeasurelist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bttn_Tomeasurelist.Click 'Place the measurement to the measure-list (ListB_Measures)
        ' dipdir is validated before dip, so a bad dipdir is reported on its own and dip stays
        ' unchecked until dipdir passes. With dipdir 120 and dip 45 the entry starts "120/45 (",
        ' followed by the measure-type code and the formation if one is selected.
        Dim dip As String = ""
        Dim dipdir As String = ""
        '... code to validate user input included for dip and dipdir
        '... how this works:
        '... user wrote in the input value. Program tries to convert it to number. If it's possible, the program validates it as number. If not, and input is not valid, if it's a letter, then try to recognize the letter (N letter means, va Nord, etc.).
        '... if dipdir is in the expected format like North, East, Nord, Noord, Est, etc.. (what is said above), program converts it to degree, number
        '... if input is number, and within the respective range (0-90 if the element is dip, and 0=360 if dipdir), program recognizes it as valid or.. as invalid: and waits for new input from user.
        If IsNumeric(TxtB_Dipdir.Text) Then 'Is dipdir input number?
            ' The Text is compared with numbers by implicit conversion. The range test runs on the
            ' unrounded value before CInt rounds it, so 359.6 passes and is stored as 360. CInt
            ' rounds a .5 to the even neighbour, so 12.5 becomes 12.
            If 0 <= TxtB_Dipdir.Text And TxtB_Dipdir.Text <= 360 Then 'Yes. Is dipdir input within range 0-360?
                dipdir = CInt(TxtB_Dipdir.Text) 'Yes ->this is the new value of the dipdir
                TxtB_Dipdir.BackColor = Color.White
            Else 'No.
                MsgBox(msgname_invalidNumval(language_ID) & vbCrLf & msgname_correct360(language_ID)) 'Display error message
                TxtB_Dipdir.BackColor = Color.Yellow
                Exit Sub 'Retry.
            End If
        Else 'No.
            ' Only these exact uppercase strings are accepted: the Hungarian and English initials
            ' of the four cardinal directions, mapped to 0, 90, 180 and 270. Lowercase input or
            ' codes such as NE go to the error branch.
            Select Case TxtB_Dipdir.Text
                Case "É"
                    dipdir = "0"
                Case "N"
                    dipdir = "0"
                Case "K"
                    dipdir = "90"
                Case "E"
                    dipdir = "90"
                Case "D"
                    dipdir = "180"
                Case "S"
                    dipdir = "180"
                Case "NY"
                    dipdir = "270"
                Case "W"
                    dipdir = "270"
                Case Else
                    MsgBox(msgname_invalidNumform(language_ID) & vbCrLf & msgname_correctDir(language_ID)) 'Display error message
                    TxtB_Dipdir.BackColor = Color.Yellow
                    Exit Sub 'Retry
            End Select
        End If
        ' Unlike dipdir, dip has no letter form, and its range includes negative values.
        If IsNumeric(TxtB_Dip.Text) Then 'Is dip input number?
            If -90 <= TxtB_Dip.Text And TxtB_Dip.Text <= 90 Then 'Yes. Is dip input within range -90 and 90?
                dip = CInt(TxtB_Dip.Text) 'Yes ->this is the new value of the dip
                TxtB_Dip.BackColor = Color.White
            Else
                MsgBox(msgname_invalidNumval(language_ID) & vbCrLf & msgname_correct90(language_ID)) 'Display error message
                TxtB_Dip.BackColor = Color.Yellow
                Exit Sub 'Retry
            End If
        Else
            MsgBox(msgname_invalidNumform(language_ID)) 'Display error message
            TxtB_Dip.BackColor = Color.Yellow
            Exit Sub 'Retry
        End If
        If Cmbox_merkepz.SelectedItem <> Nothing Then 'Is a formation selected?
            ' If the Cmbox_meres text matches no item, zarojeles_fromcombo shows its own message
            ' and returns "", but the entry is still added with an empty type.
            ListB_Measures.Items.Add(dipdir & "/" & dip & " (" & zarojeles_fromcombo(Cmbox_meres) & " " & Cmbox_merkepz.SelectedItem & ")") 'Yes, add the formation name between round brackets
        Else 'no, then add only the measure type
            ListB_Measures.Items.Add(dipdir & "/" & dip & " (" & zarojeles_fromcombo(Cmbox_meres) & ")")
        End If
    End Sub
    Private Sub Cmbox_meres_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbox_meres.SelectedIndexChanged
        ' Clearing the formation keeps one picked for an earlier measure type from carrying over
        ' to the next.
        Cmbox_merkepz.SelectedItem = Nothing 'When selecting measures type, delete selection from formations
    End Sub
    Private Sub Bttn_ClearMsrlist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bttn_ClearMsrlist.Click 'Delete individual measures from measurement list
        If ListB_Measures.SelectedIndex = -1 Then 'Is a measure selected for delete?
            'No
        Else 'yes
            ListB_Measures.Items.RemoveAt(ListB_Measures.SelectedIndex) 'Remove selected, and refresh
        End If
    End Sub
    Private Sub ClearAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllToolStripMenuItem.Click 'Reload fields
        clear_all()
    End Sub
    Private Sub DeleteAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAllToolStripMenuItem.Click 'Delete all elements
        Select Case MsgBox(msgname_deleteAll(language_ID) & vbCrLf & msgname_askGo(language_ID), MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok
                delete_all()
                Me.Text = "Geonucleus 1.0"
            Case MsgBoxResult.Cancel
        End Select
    End Sub
    Public Function zarojeles_fromcombo(ByVal sender As ComboBox) As String 'This function convert combobox selection to string between round brackets
        Dim output As String 'Output variable, string
        Dim selected As String 'The selected item, variable, string, selected combobox element
        selected = sender.Text 'Catch the selected item as string
        Dim itemIndex As Integer = sender.FindStringExact(selected) 'The index value of the selected element of the given box
        If Not itemIndex = -1 Then 'If the selected index position is not equal with -1 (-1 means that in the box the index value not exists)
            ' Works on the visible text rather than the item, so "Bedding (B)" yields "B". Text
            ' with no "(" makes LastIndexOf return -1, so the whole text is kept with any ")"
            ' removed. FindStringExact ignores case, so typed text that differs only in case is
            ' accepted.
            output = selected.Substring(selected.LastIndexOf("(") + 1, Len(selected) - (selected.LastIndexOf("(") + 1)).Replace(")", "") 'Keep the text after the last opening round bracket, without closing brackets
        Else 'If selected index value = -1, then a message will be displayed
            MsgBox(msgname_selfromList(language_ID))
            output = ""
        End If
        Return output
    End Function
    Public Sub delete_point(ByVal s As Integer)
        If s >= 0 Then 'Is there any index value?
            ' Every RemoveItemFromArray call clears and refills ListBox1, so each CopyTo must come
            ' straight after its own removal and before the next call. Moving one of these pairs
            ' would copy one column's values into another.
            RemoveItemFromArray(northing, s) 'Yes. Delete it from arrays (values will be in northing array stored for storing the new table)
            ' ReDim with upper bound Items.Count gives Count+1 slots, so after one removal the
            ' array keeps its old length and its last slot stays Nothing. sorok, not the array
            ' length, marks the rows in use.
            ReDim northing(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(northing, 0)
            RemoveItemFromArray(easting, s)
            ReDim easting(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(easting, 0)
            RemoveItemFromArray(elev, s)
            ReDim elev(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(elev, 0)
            RemoveItemFromArray(personnel, s)
            ReDim personnel(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(personnel, 0)
            RemoveItemFromArray(dat_time, s)
            ReDim dat_time(ListBox1.Items.Count)
            ' A Date array cannot take a straight CopyTo here, because default dates went into the
            ' list as "". Each item is parsed back instead, and anything that is not a date gets
            ' the fixed date below. The last slot, which has no list item, keeps the default Date.
            For i As Integer = 0 To ListBox1.Items.Count - 1 'Quick fix for a dat_time format, this is when .Items.CopyTo is used, than the dat_time array is converted to string array from datetime array
                If IsDate(ListBox1.Items(i)) Then
                    dat_time(i) = CDate(ListBox1.Items(i))
                Else
                    dat_time(i) = CDate("2012.06.24. 01:30:00")
                End If
            Next
            RemoveItemFromArray(ocrtype, s)
            ReDim ocrtype(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(ocrtype, 0)
            RemoveItemFromArray(importance, s)
            ReDim importance(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(importance, 0)
            RemoveItemFromArray(loc, s)
            ReDim loc(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(loc, 0)
            RemoveItemFromArray(litho, s)
            ReDim litho(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(litho, 0)
            RemoveItemFromArray(idx, s)
            ReDim idx(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(idx, 0)
            RemoveItemFromArray(strat, s)
            ReDim strat(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(strat, 0)
            RemoveItemFromArray(measure, s)
            ReDim measure(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(measure, 0)
            RemoveItemFromArray(fossil, s)
            ReDim fossil(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(fossil, 0)
            RemoveItemFromArray(photo, s)
            ReDim photo(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(photo, 0)
            RemoveItemFromArray(sample, s)
            ReDim sample(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(sample, 0)
            RemoveItemFromArray(comment, s)
            ReDim comment(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(comment, 0)
            RemoveItemFromArray(aliasz, s)
            ReDim aliasz(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(aliasz, 0)
            RemoveItemFromArray(photo1_url, s)
            ReDim photo1_url(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(photo1_url, 0)

            RemoveItemFromArray(photo1_url_original, s)
            ReDim photo1_url_original(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(photo1_url_original, 0)
            RemoveItemFromArray(pointname, s)
            ReDim pointname(ListBox1.Items.Count)
            ListBox1.Items.CopyTo(pointname, 0)
            ' Cmbox_Fcode holds one entry per point in the same order as the arrays, so it must
            ' lose the same index. Its SelectedIndex is what callers pass as s, and -1 makes the
            ' whole deletion do nothing.
            Cmbox_Fcode.Items.RemoveAt(s)
            clear_all()
        End If
    End Sub
    Private Sub DeleteSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedToolStripMenuItem.Click 'Delete selected points
        Dim selectedIndex As Integer = Cmbox_Fcode.SelectedIndex
        delete_point(selectedIndex)
        ' Counters change only when a point was really removed. sorok drops with it, so both
        ' exports stop at the last remaining row.
        If selectedIndex >= 0 Then
            deleted = deleted + 1 'Fajlkezeles: ez az aktualis adatbazis rekordok szama
            sorok = sorok - 1 'ez az archivum reszare szol, i.e. annyival nőj mind a kiirandandó rekordszám
        End If
    End Sub
    ''' <summary>
    ''' Copies objArray into ListBox1, which serves as a scratch buffer, and then drops position
    ''' objIndex. Nothing becomes "", and by VB comparison so do empty strings and default dates.
    ''' The array itself is left unchanged, and the caller reads the result back from ListBox1. An
    ''' objIndex past the last element throws.
    ''' </summary>
    Private Sub RemoveItemFromArray(ByRef objArray As Array, ByVal objIndex As Integer)
        ListBox1.Items.Clear()
        For x As Integer = 0 To objArray.GetLength(0) - 1
            If objArray(x) = Nothing Then ListBox1.Items.Add("") Else ListBox1.Items.Add(objArray(x))
        Next
        ListBox1.Items.RemoveAt(objIndex)
    End Sub
    Private Sub Cmbox_Fslsamples_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbox_Fslsamples.SelectedIndexChanged 'Modify selection for fossils (text field)
        ' Setting Cmbox_Fslsamples.SelectedItem to Nothing after a fossil is added also raises
        ' this handler. When an item had been selected, that empties the fossil text box.
        TxtB_FossilName.Text = Cmbox_Fslsamples.SelectedItem
    End Sub
    Private Sub Bttn_Tofossillist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bttn_Tofossillist.Click 'Place the fossil to the fossil-list (listbox)
        If TxtB_FossilName.Text <> "" Then 'Is there any input in text field? Fossils
            If semicolon(TxtB_FossilName.Text) = False Then 'If yes, then is there any ; character? If not, then place the fossil to the fossil-list (listbox)
                If Cmbox_foskepz.SelectedItem <> Nothing Then 'Is a formation selected?
                    ListB_fossils.Items.Add(TxtB_FossilName.Text & " (" & Cmbox_foskepz.SelectedItem & ")") 'Yes, add the formation name between round brackets
                Else 'no, then add only the fossil name
                    ListB_fossils.Items.Add(TxtB_FossilName.Text)
                End If
                ' Cmbox_foskepz is not cleared, so the same formation stays selected for the next
                ' fossil.
                Cmbox_Fslsamples.SelectedItem = Nothing
                TxtB_FossilName.BackColor = Color.White
            Else 'It was semicolon
                MsgBox(msgname_noSemicol(language_ID))
                TxtB_FossilName.BackColor = Color.Yellow
            End If
        Else
            MsgBox(msgname_noFossil(language_ID))
            TxtB_FossilName.BackColor = Color.Yellow
        End If
    End Sub
    Private Sub Bttn_ClearFsllist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bttn_ClearFsllist.Click 'Delete individual fossil from fossils
        If ListB_fossils.SelectedIndex = -1 Then 'Is a fossil selected for delete?
            'No
        Else 'yes
            ListB_fossils.Items.RemoveAt(ListB_fossils.SelectedIndex) 'Remove selected, and refresh
        End If
    End Sub
    Private Sub Bttn_Tosamplelist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bttn_Tosamplelist.Click 'Place the sample to the sample-list (listbox)
        If TxtB_SampleID.Text <> "" Then 'Is there any input in text field, SampleID?
            If semicolon(TxtB_SampleID.Text) = False Then 'If yes, then is there any ; character? If not, then place the sample to the sample-list (listbox)
                ' The formation is only considered when a scope is chosen. A formation selected
                ' without a scope is ignored and stays selected.
                If Cmbox_Sampcelja.SelectedItem <> Nothing Then 'Is a sample scope selected?
                    If Cmbox_Sampkepz.SelectedItem <> Nothing Then 'Is a formation selected?
                        ListB_Samples.Items.Add(TxtB_SampleID.Text & " (" & zarojeles_fromcombo(Cmbox_Sampcelja) & " " & Cmbox_Sampkepz.SelectedItem & ")") 'Yes, add the name and the formation name between round brackets
                        Cmbox_Sampkepz.SelectedItem = Nothing
                    Else 'no, then add only the name and the scope
                        ListB_Samples.Items.Add(TxtB_SampleID.Text & " (" & zarojeles_fromcombo(Cmbox_Sampcelja) & ")")
                    End If
                    Cmbox_Sampcelja.SelectedItem = Nothing
                    TxtB_SampleID.BackColor = Color.White
                Else ' no scope selected, but a name inputted
                    ListB_Samples.Items.Add(TxtB_SampleID.Text)
                    TxtB_SampleID.BackColor = Color.White
                End If
            Else 'semicolon was found
                MsgBox(msgname_noSemicol(language_ID))
                TxtB_SampleID.BackColor = Color.Yellow
            End If
        Else 'No sample name was inputted
            MsgBox(msgname_noSample(language_ID))
            TxtB_SampleID.BackColor = Color.Yellow
        End If
    End Sub
    Private Sub Bttn_ClearSmplist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bttn_ClearSmplist.Click 'Delete individual sample from samples
        If ListB_Samples.SelectedIndex = -1 Then 'Is a sample selected for delete?
            'No
        Else 'yes
            ListB_Samples.Items.RemoveAt(ListB_Samples.SelectedIndex) 'Remove selected, and refresh
        End If
    End Sub
    ''' <summary>
    ''' Returns True when text contains at least one ';' (character code 59). Fossil names, sample
    ''' IDs and photo paths with a semicolon are refused.
    ''' </summary>
    Public Function semicolon(ByVal text As String) As Boolean
        Dim character As Char
        Dim scount As Integer = 0
        For i As Integer = 0 To text.Length - 1
            character = text(i)
            If Asc(character) = 59 Then scount = scount + 1 'Check if there is any semicolon (;) in the user input
        Next
        If scount > 0 Then 'If yes, don't place it to the list (used in multiple cases)
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub Bttn_PhotosTo_list_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bttn_PhotosTo_list.Click
        Dim opFileDialog As New OpenFileDialog()
        Dim photoname As String
        Select Case language_ID 'The File dialog's window can be in a given language
            Case 0 'Hungarian
                opFileDialog.Filter = "képfájlok |*.jpg; *.tif; *.png"
            Case 1 'English
                opFileDialog.Filter = "images |*.jpg; *.tif; *.png"
        End Select
        opFileDialog.Multiselect = True
        If opFileDialog.ShowDialog = DialogResult.OK Then 'Open the file dialog's window and request the user to select photo file(s)
            For Each photoname In opFileDialog.FileNames 'There can be multiple files selected. For each file 
                ' The check runs on the full path, so a semicolon in any folder name also rejects
                ' the file. Files accepted earlier in the same selection stay in both lists, and
                ' the selection step below is skipped.
                If Not semicolon(Path.GetFullPath(photoname)) Then 'Check if there is any semicolon in the photo filename (if yes, don't place it to the list (used in multiple cases))
                    ' ListB_photos and ListB_photoUrl are parallel: item i is the file name in one
                    ' and the full path in the other. Every add and remove must touch both at the
                    ' same index.
                    ListB_photos.Items.Add(Path.GetFileName(photoname)) 'The user selects a photo from file (photo name), this is placed to visible photo list as item
                    ListB_photoUrl.Items.Add(Path.GetFullPath(photoname)) 'In parallel this is also placed to the url storage list
                Else
                    MsgBox(msgname_noSenicol2(language_ID)) 'If semicolon was found in a filename, don't process anything with this, and exit the subroutine
                    Exit Sub
                End If
            Next
            ' Selecting index 0 raises ListB_photos_SelectedIndexChanged, which loads that image.
            ' If the list already held photos, this shows the first one overall, not the newly
            ' added file.
            ListB_photos.SelectedIndex = 0 'Make the first selected item again active after relist
            ListB_photoUrl.SelectedIndex = 0
        End If
    End Sub
    Private Sub Bttn_ClearPhotoList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bttn_ClearPhotoList.Click
        Dim idx_before_delete As Integer 'The actual selected item's index position
        ' Captured before removal because RemoveAt changes SelectedIndex. The url list must lose
        ' the same position to stay parallel.
        idx_before_delete = ListB_photos.SelectedIndex
        If Not ListB_photos.SelectedIndex = -1 Then 'Remove selected, and refresh on screen (display the actual photo)
            ListB_photos.Items.RemoveAt(ListB_photos.SelectedIndex)
        End If
        If -1 < idx_before_delete And idx_before_delete < ListB_photoUrl.Items.Count Then 'Remove selected, and refresh on screen the url-s too
            ListB_photoUrl.Items.RemoveAt(idx_before_delete)
        End If
        If ListB_photoUrl.Items.Count > 0 Then ListB_photoUrl.SelectedIndex = ListB_photos.SelectedIndex
        PictureBox1.Image = Nothing 'Clear the picture because no more selected, so that's valid
    End Sub
    Private Sub ListB_photos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListB_photos.SelectedIndexChanged
        Dim prefix As String
        If Not ListB_photos.SelectedIndex = -1 Then
            If ListB_photoUrl.Items.Count > 0 Then
                ListB_photoUrl.SelectedIndex = ListB_photos.SelectedIndex
            End If
        End If
        If Not ListB_photoUrl.SelectedItem = Nothing Then '2013.08.03. - handling nonexisting URL
            ' Substring(0, 4) needs at least four characters. Entries starting with "http" are not
            ' loaded into the PictureBox.
            prefix = ListB_photoUrl.SelectedItem.ToString.Substring(0, 4)
            If Not prefix = "http" Then
                ' A missing file, or one that is not a readable image, leaves the picture empty.
                ' The image shown before is released, and with it its file.
                Dim shown As Image = PictureBox1.Image
                Try
                    PictureBox1.Image = Image.FromFile(ListB_photoUrl.SelectedItem)
                Catch ex As Exception
                    PictureBox1.Image = Nothing
                End Try
                If shown IsNot Nothing Then shown.Dispose()
            End If
        End If
    End Sub
    Private Sub TextTabExportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextTabExportToolStripMenuItem.Click 'Table export from menu
        Dim fileWriter As StreamWriter 'StreamWriter Variable
        Dim filename As String 'Obsoulte variable, for future use (maybe)
        Dim f As Integer 'Foreach variable
        Dim SaveFileDialog1 As New SaveFileDialog 'Savefile dialog window's creation
        Select Case language_ID 'What should be displayed as file filter in the confirm window is dependent on actual language's ID
            Case 0
                SaveFileDialog1.Filter = "txt fájlok | *.txt"
            Case 1
                SaveFileDialog1.Filter = "txt files | *.txt"
        End Select
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then 'Display the confirm window and wait unbtil answer, if the answer is OK do something
            ' StreamWriter(path) overwrites an existing file and writes UTF-8.
            fileWriter = New StreamWriter(SaveFileDialog1.FileName) 'Open the path
            filename = Path.GetFileName(SaveFileDialog1.FileName) 'File name, for future use
            fileWriter.WriteLine("Geonucleus 1.0 Ascii text file " & Date.Now) 'Write date and real time
            fileWriter.WriteLine("Name" & vbTab & "Latitude" & vbTab & "Longitude" & vbTab & "Elevation" & vbTab & "Formations" & vbTab & "Observers" & vbTab & "Date" & vbTab & "Type" & vbTab & "Importance" & vbTab & "Location" & vbTab & "Lithology" & vbTab & "Stratigraphy" & vbTab & "Measures" & vbTab & "Fossils" & vbTab & "Photos" & vbTab & "Samples" & vbTab & "Notes" & vbTab & "Alias") 'Write variable name row
            ' Every column array needs at least sorok elements, and slots past sorok, such as the
            ' one delete_point leaves at the end, are not written. Values are joined with tabs
            ' unchecked, so a tab inside a value shifts the later columns. The Formations column
            ' is filled from idx.
            For f = 0 To sorok - 1
                ' dat_time and Date.Now are written in the current culture's date format, so the
                ' same data exports differently under other regional settings.
                fileWriter.WriteLine(pointname(f) & vbTab & northing(f) & vbTab & easting(f) & vbTab & elev(f) & vbTab & idx(f) & vbTab & personnel(f) & vbTab & dat_time(f) & vbTab & ocrtype(f) & vbTab & importance(f) & vbTab & loc(f) & vbTab & litho(f) & vbTab & strat(f) & vbTab & measure(f) & vbTab & fossil(f) & vbTab & photo(f) & vbTab & sample(f) & vbTab & comment(f) & vbTab & aliasz(f)) 'Write variable values (table records) row by row from data arrays
            Next
            fileWriter.Flush()
            fileWriter.Close() 'Close the StreamWriter file
        End If
    End Sub
    Private Sub AsciiReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsciiReportToolStripMenuItem.Click 'Report export from menu
        Dim fileWriter As StreamWriter 'StreamWriter Variable
        Dim filename As String 'Obsoulte variable, for future use (maybe)
        Dim f As Integer 'Foreach variable
        Dim SaveFileDialog1 As New SaveFileDialog 'Savefile dialog window's creation
        Select Case language_ID 'What should be displayed as file filter in the confirm window is dependent on actual language's ID
            Case 0
                SaveFileDialog1.Filter = "txt fájlok | *.txt"
            Case 1
                SaveFileDialog1.Filter = "txt files | *.txt"
        End Select
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then 'Display the confirm window and wait unbtil answer, if the answer is OK do something
            fileWriter = New StreamWriter(SaveFileDialog1.FileName) 'Open the path
            filename = Path.GetFileName(SaveFileDialog1.FileName) 'File name, for future use
            fileWriter.WriteLine("Geonucleus 1.0 Ascii report file " & Date.Now) 'Write date and real time
            For f = 0 To sorok - 1
                fileWriter.WriteLine(varname_pointID(language_ID) & ": " & vbTab & pointname(f))
                ' The Latitude and Longitude labels are fixed English text, while the other labels
                ' follow language_ID.
                fileWriter.WriteLine("Latitude: " & vbTab & northing(f))
                fileWriter.WriteLine("Longitude: " & vbTab & easting(f))
                fileWriter.WriteLine(varname_elevName(language_ID) & ": " & vbTab & elev(f))
                fileWriter.WriteLine(varname_formName(language_ID) & ": " & vbTab & idx(f))
                fileWriter.WriteLine(varname_persList(language_ID) & ": " & vbTab & personnel(f))
                fileWriter.WriteLine(varname_dateName(language_ID) & ": " & vbTab & dat_time(f))
                fileWriter.WriteLine(varname_typeName(language_ID) & ": " & vbTab & ocrtype(f))
                fileWriter.WriteLine(varname_impName(language_ID) & ": " & vbTab & importance(f))
                fileWriter.WriteLine(varname_locName(language_ID) & ": " & vbTab & loc(f))
                fileWriter.WriteLine(varname_litoName(language_ID) & ": " & vbTab & litho(f))
                fileWriter.WriteLine(varname_stratName(language_ID) & ": " & vbTab & strat(f))
                fileWriter.WriteLine(varname_measName(language_ID) & ": " & vbTab & measure(f))
                fileWriter.WriteLine(varname_fossName(language_ID) & ": " & vbTab & fossil(f))
                fileWriter.WriteLine(varname_photoName(language_ID) & ": " & vbTab & photo(f))
                fileWriter.WriteLine(varname_sampName(language_ID) & ": " & vbTab & sample(f))
                fileWriter.WriteLine(varname_noteName(language_ID) & ": " & vbTab & comment(f))
                fileWriter.WriteLine(varname_aliasName(language_ID) & ": " & vbTab & aliasz(f))
                ' WriteLine(vbCrLf) emits two line breaks, so each record is followed by two blank
                ' lines.
                fileWriter.WriteLine(vbCrLf) 'Write variable values (table records) row by row from data arrays
            Next
            fileWriter.Flush()
            fileWriter.Close() 'Close the StreamWriter file
        End If
    End Sub
    Private Sub GeonucleusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeonucleusToolStripMenuItem.Click 'About from menu
        ' language_ID 1 opens Form3, and any other value opens Form2.
        If language_ID = 1 Then
            Form3.Show()
            Form3.TextBox1.DeselectAll()
        Else
            Form2.Show()
            Form2.TextBox1.DeselectAll()
        End If
    End Sub
End Class
