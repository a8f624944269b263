' Imports survey points from a GPX file or a tab-separated text file into the form's parallel
' per-point arrays. It also arranges the panels below the tabs for each tab page and edits the
' plane measurements listed in ListB_Measures. Both imports grow the same set of arrays together
' with ReDim Preserve, so one index addresses one point; they then add the point names to
' Cmbox_Fcode and set sorok to the count. A measurement item is its leading text through the last
' ")" followed by a details string: a sureness letter, then "p:" pitches, "size:", "obs:", "geom:"
' and "note:" parts. Selecting an item fills the editing controls from that string, the pitch
' buttons edit the pitch list, and Button_PlaneUpdate rebuilds the string and puts the item back.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the GPX file as plain text line by line, not with an XML parser, so each waypoint's
    ''' tags are expected on their own lines, with lat and lon on the "&lt;wpt" line itself.
    ''' </summary>
    Private Sub ImportGpxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportGpxToolStripMenuItem.Click
        Dim dialog = New OpenFileDialog()
        ' Only language IDs 0 and 1 set a filter; any other ID leaves the dialog without one.
        Select Case language_ID
            Case 0
                dialog.Filter = "GPS csere fájlok|*.gpx"
            Case 1
                dialog.Filter = "GPS exchange files|*.gpx"
        End Select

        If (dialog.ShowDialog() = DialogResult.OK) Then
            ' The title names the program and the file just imported.
            Me.Text = "Geonucleus 1.0: " + System.IO.Path.GetFileName(dialog.FileName)
            ' delete_all runs only after the user confirms a file, so cancelling the dialog leaves
            ' the loaded points untouched.
            delete_all()
            Dim filecontent As String = readmyfile(dialog.FileName)
            Dim filecontent_s() As String
            ' A Char array built from vbCrLf keeps only its first character, so the split is on
            ' the carriage return alone and each later line keeps a leading line feed; the tag
            ' scan below copes because it tests every position.
            filecontent_s = filecontent.Split(New Char() {vbCrLf}) ' CRLF carriage retund + line feed
            If filecontent_s.Length <= 1 Then ' if linux made txt file
                filecontent = readmyfile(dialog.FileName)
                filecontent_s = filecontent.Split(New Char() {vbLf})
            End If

            Dim i As Integer

            Dim ii As Integer

            '  Now read text file     

            'értékadások
            Dim lastlinereached As Boolean
            Dim actline, j As Integer
            Dim tagstart As String
            Dim tempDate As Date
            Dim tempstring As String

            ' i is the index of the last waypoint stored and stays -1 when the file has no "<wpt"
            ' line.
            i = -1
            For actline = 0 To filecontent_s.GetLength(0) - 1
                If filecontent_s(actline).Contains("<wpt") Then
                    ' j starts at -1 so that the first pass of the Do loop scans the "<wpt" line
                    ' itself, where lat and lon sit.
                    j = -1
                    i = i + 1

                    ' Each listed array is grown to the same upper bound i, keeping earlier
                    ' points; fields that a waypoint doesn't carry stay Nothing.
                    ReDim Preserve pointname(i)
                    ReDim Preserve northing(i)
                    ReDim Preserve easting(i)
                    ReDim Preserve personnel(i)
                    ReDim Preserve dat_time(i)
                    ' A fixed default date is stored first, so a waypoint without a "<time>" tag
                    ' still has one.
                    dat_time(i) = "2012.06.24. 01:30:00"
                    ReDim Preserve elev(i)
                    ReDim Preserve ocrtype(i)
                    ReDim Preserve importance(i)
                    ReDim Preserve loc(i)
                    ReDim Preserve litho(i)
                    ReDim Preserve idx(i)
                    ReDim Preserve strat(i)
                    ReDim Preserve measure(i)
                    ReDim Preserve fossil(i)
                    ReDim Preserve photo(i)
                    ReDim Preserve sample(i)
                    ReDim Preserve comment(i)
                    ReDim Preserve aliasz(i)
                    ReDim Preserve photo1_url(i)
                    ReDim Preserve photo1_url_original(i)

                    ' Reads from the "<wpt" line through the line holding "</wpt>"; the outer For
                    ' meets these lines again later but skips them, since "</wpt>" does not
                    ' contain "<wpt".
                    Do
                        j = j + 1
                        lastlinereached = False
                        ' Stopping 3 before the end keeps Substring(ii, 4) inside the line; a line
                        ' shorter than four characters is not scanned at all.
                        For ii = 0 To Len(filecontent_s(actline + j)) - 1 - 3
                            tagstart = filecontent_s(actline + j).Substring(ii, 4)

                            Select Case tagstart
                                Case "lat="
                                    ' The value starts after lat=" and ends one character before
                                    ' the last space on the line. For <wpt lat="47.5" lon="19.0">,
                                    ' ii = 5, start 10, last space at 15, length 15 - 11 = 4,
                                    ' giving 47.5.
                                    northing(i) = (filecontent_s(actline + j).Substring(ii + 5, filecontent_s(actline + j).LastIndexOf(" ") - (ii + 5 + 1)))

                                Case "lon="
                                    ' Same pattern, ending one before the last ">": in that
                                    ' example lon= is at 16, start 21, ">" at 26, length 26 - 22 =
                                    ' 4, giving 19.0.
                                    easting(i) = (filecontent_s(actline + j).Substring(ii + 5, filecontent_s(actline + j).LastIndexOf(">") - (ii + 5 + 1)))

                                Case "<ele"
                                    ' "<ele>" is five characters, so the value starts at ii + 5
                                    ' and ends just before the "/" of the closing tag. For
                                    ' <ele>123</ele>, start 5, "/" at 9, length 9 - 6 = 3.
                                    elev(i) = (filecontent_s(actline + j).Substring(ii + 5, filecontent_s(actline + j).LastIndexOf("/") - (ii + 5 + 1)))

                                Case "<nam"
                                    ' "<name>" is six characters, hence ii + 6 and the extra 1 in
                                    ' the length. For <name>P1</name>, start 6, "/" at 9, length 9
                                    ' - 7 = 2, giving P1.
                                    pointname(i) = (filecontent_s(actline + j).Substring(ii + 5 + 1, filecontent_s(actline + j).LastIndexOf("/") - (ii + 5 + 1 + 1)))

                                Case "<tim"
                                    ' "<time>" is also six characters, so the arithmetic matches
                                    ' the name case.
                                    tempstring = filecontent_s(actline + j).Substring(ii + 5 + 1, filecontent_s(actline + j).LastIndexOf("/") - (ii + 5 + 1 + 1))
                                    ' Text that DateTime.TryParse rejects falls back to the same
                                    ' default date set when the point was created.
                                    If DateTime.TryParse(tempstring, tempDate) Then
                                        dat_time(i) = tempDate
                                    Else
                                        dat_time(i) = "2012.06.24. 01:30:00"
                                    End If

                                Case "<cmt"
                                    ' "<cmt>" is five characters, so the offsets match the
                                    ' elevation case.
                                    comment(i) = (filecontent_s(actline + j).Substring(ii + 5, filecontent_s(actline + j).LastIndexOf("/") - (ii + 5 + 1))) 'ha között kötözők idezojelek maradnaak

                                Case "<des"
                                    ' Matches "<desc>", six characters long; the description text
                                    ' is stored in loc.
                                    loc(i) = (filecontent_s(actline + j).Substring(ii + 5 + 1, filecontent_s(actline + j).LastIndexOf("/") - (ii + 5 + 1 + 1)))

                            End Select
                        Next
                        ' Only a line containing "</wpt>" ends the inner loop, and the tags on
                        ' that line are read before it stops.
                        If filecontent_s(actline + j).Contains("</wpt>") Then lastlinereached = True
                    Loop Until lastlinereached
                End If
            Next

            ' Names are added to the combo box in array order.
            If i > -1 Then
                For j = 0 To pointname.GetLength(0) - 1
                    Cmbox_Fcode.Items.Add(pointname(j))
                Next
            End If
            ' sorok is the number of waypoints read, 0 when none was found.
            sorok = i + 1
        End If

    End Sub

    ''' <summary>
    ''' Each tab's Enter handler shows at most one of the three panels below the tabs and sets the
    ''' form height to fit; this tab shows none and uses the 615 height it shares with the sample
    ''' and comment tabs.
    ''' </summary>
    Private Sub TabPage_Rtg_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Rtg.Enter
        GroupBox_Planes.Visible = False
        ListB_photoUrl.Visible = False
        GroupBox_Fossils.Visible = False
        Me.Height = 615
    End Sub

    Private Sub TabPage_Meresek_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Meresek.Enter
        Me.Height = 755
        GroupBox_Planes.Visible = True
        ListB_photoUrl.Visible = False
        GroupBox_Fossils.Visible = False
    End Sub

    Private Sub TabPage_Fossils_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Fossils.Enter
        GroupBox_Planes.Visible = False
        ListB_photoUrl.Visible = False
        GroupBox_Fossils.Visible = True
        ' The fossil group and the photo list are both placed at (15, 572), so whichever is shown
        ' takes the area below the tabs.
        GroupBox_Fossils.SetBounds(15, 572, 414, 116) 'TabPage_Meresek_Enter minta
        Me.Height = 725
    End Sub

    Private Sub TabPage_Foto_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Foto.Enter
        GroupBox_Planes.Visible = False
        ListB_photoUrl.Visible = True
        ListB_photoUrl.SetBounds(15, 572, 414, 56)
        GroupBox_Fossils.Visible = False
        Me.Height = 662
    End Sub

    Private Sub TabPage_Sample_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Sample.Enter
        GroupBox_Planes.Visible = False
        ListB_photoUrl.Visible = False
        GroupBox_Fossils.Visible = False
        Me.Height = 615
    End Sub

    Private Sub TabPage_Comment_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Comment.Enter
        GroupBox_Planes.Visible = False
        ListB_photoUrl.Visible = False
        GroupBox_Fossils.Visible = False
        Me.Height = 615
    End Sub

    ''' <summary>
    ''' The first two lines of the file are skipped; each later line is one point whose 18
    ''' tab-separated columns fill the arrays in a fixed order.
    ''' </summary>
    Private Sub TextTabImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextTabImportToolStripMenuItem.Click
        Dim dialog = New OpenFileDialog()
        Select Case language_ID
            Case 0
                dialog.Filter = "txt fájlok | *.txt"
            Case 1
                dialog.Filter = "txt files | *.txt"
        End Select

        If (dialog.ShowDialog() = DialogResult.OK) Then
            Me.Text = "Geonucleus 1.0: " + System.IO.Path.GetFileName(dialog.FileName)
            delete_all()
            Dim filecontent As String = readmyfile(dialog.FileName)
            Dim filecontent_s() As String
            filecontent_s = filecontent.Split(New Char() {vbCrLf}) ' CRLF carriage retund + line feed
            If filecontent_s.Length <= 1 Then ' if linux made txt file
                filecontent = readmyfile(dialog.FileName)
                filecontent_s = filecontent.Split(New Char() {vbLf})
            End If


            '  Now read text file     

            'értékadások
            Dim i, j, elm As Integer
            ' With no data line the loop never runs, and elm = -1 leaves no point.
            elm = -1
            Dim line_array() As String
            Dim tempDate As Date
            Dim tempstring As String

            ' A trailing line end leaves an empty last element: a lone line feed after a split on
            ' the carriage return, "" after a split on the line feed. That part is dropped.
            If filecontent_s(filecontent_s.Length - 1).Replace(vbLf, "") = "" Then j = 2 Else j = 1 'process empty last line

            ' Data starts at index 2. For "h1", "h2", "A…" each ended by CRLF, the split gives
            ' four parts, the last a lone line feed, so j = 2 and only i = 2 runs; without the
            ' final line end there are three parts, j = 1, and again only i = 2 runs.
            For i = 2 To filecontent_s.GetLength(0) - j
                ' Each data line needs at least 18 fields, indices 0 to 17, or the reads below go
                ' out of range.
                line_array = filecontent_s(i).Split(New Char() {vbTab})
                elm = i - 2
                ReDim Preserve pointname(elm)
                ReDim Preserve northing(elm)
                ReDim Preserve easting(elm)
                ReDim Preserve personnel(elm)
                ReDim Preserve dat_time(elm)
                dat_time(elm) = "2012.06.24. 01:30:00"
                ReDim Preserve elev(elm)
                ReDim Preserve ocrtype(elm)
                ReDim Preserve importance(elm)
                ReDim Preserve loc(elm)
                ReDim Preserve litho(elm)
                ReDim Preserve idx(elm)
                ReDim Preserve strat(elm)
                ReDim Preserve measure(elm)
                ReDim Preserve fossil(elm)
                ReDim Preserve photo(elm)
                ReDim Preserve sample(elm)
                ReDim Preserve comment(elm)
                ReDim Preserve aliasz(elm)
                ReDim Preserve photo1_url(elm)
                ReDim Preserve photo1_url_original(elm)

                ' Only the first column has line feeds removed, because after the carriage-return
                ' split the line feed sits at the start of the line.
                pointname(elm) = line_array(0).Replace(vbLf, "")
                northing(elm) = line_array(1)
                easting(elm) = line_array(2)
                elev(elm) = line_array(3)
                idx(elm) = line_array(4)
                personnel(elm) = line_array(5)
                tempstring = line_array(6)
                ' Column 6 holds the date; a text that fails to parse keeps the default set above.
                If DateTime.TryParse(tempstring, tempDate) Then
                    dat_time(elm) = tempDate
                Else
                    dat_time(elm) = "2012.06.24. 01:30:00"
                End If

                ocrtype(elm) = line_array(7)
                importance(elm) = line_array(8)
                loc(elm) = line_array(9)
                litho(elm) = line_array(10)
                strat(elm) = line_array(11)
                measure(elm) = line_array(12)
                fossil(elm) = line_array(13)
                photo(elm) = line_array(14)
                sample(elm) = line_array(15)
                comment(elm) = line_array(16)
                ' photo1_url and photo1_url_original are grown with the others, but no column
                ' fills them.
                aliasz(elm) = line_array(17)

            Next

            'codes to listbox:  0 - current Fcode
            If elm > -1 Then
                For i = 0 To pointname.GetLength(0) - 1
                    Cmbox_Fcode.Items.Add(pointname(i))
                Next
            End If
            ' With no data lines elm stays -1, so sorok becomes 0.
            sorok = elm + 1
        End If


    End Sub

    ''' <summary>
    ''' Enables the planes group when the list has items and disables it when the list is empty; the
    ''' controls below are then filled from the selected item's text.
    ''' </summary>
    Private Sub ListB_Measures_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListB_Measures.SelectedIndexChanged
        GroupBox_Planes.Enabled = True
        If ListB_Measures.Items.Count = 0 Then GroupBox_Planes.Enabled = False          'SELECTED LISTBOX ITEM IS NNULL OR NONE

        ComboBox_PlaneSize.SelectedIndex = get_planeSize(ListB_Measures.SelectedItem)
        ComboBox_PlaneObserv.SelectedIndex = get_planeObserv(ListB_Measures.SelectedItem)
        ' Only "S" or "U" checks a radio button. Any other value leaves both unchecked, so a
        ' previous measurement's sureness is not carried over.
        RadioButton_PlaneSure.Checked = False : RadioButton_PlaneUnsure.Checked = False
        If get_planeSureness(ListB_Measures.SelectedItem) = "S" Then RadioButton_PlaneSure.Checked = True : RadioButton_PlaneUnsure.Checked = False
        If get_planeSureness(ListB_Measures.SelectedItem) = "U" Then RadioButton_PlaneSure.Checked = False : RadioButton_PlaneUnsure.Checked = True
        ComboBox_PlaneGeom.SelectedIndex = get_planeGeom(ListB_Measures.SelectedItem)
        ' The pitch list and the note box are rebuilt from the item text by get_pitches and
        ' get_planeNotes.
        get_pitches(ListB_Measures.SelectedItem)
        get_planeNotes(ListB_Measures.SelectedItem)
    End Sub

    ''' <summary>
    ''' Adds one pitch entry such as "35/N " followed by the slickenslide type from
    ''' zarojeles_fromcombo; with an empty degree box only the type is added.
    ''' </summary>
    Private Sub Button_PitchToList_Click(sender As System.Object, e As System.EventArgs) Handles Button_PitchToList.Click

        Dim Direction As String
        Direction = ""
        Dim Degree_plane_temp As String
        Degree_plane_temp = ""

        ' Hungarian and English compass letters both map to N, E, S or W; with nothing selected
        ' Direction stays empty, and unknown text shows a message and stops.
        If ComboBox_PitchDip.SelectedItem <> Nothing Then
            Select Case ComboBox_PitchDip.Text
                Case "É"
                    Direction = "N"
                Case "N"
                    Direction = "N"
                Case "K"
                    Direction = "E"
                Case "E"
                    Direction = "E"
                Case "D"
                    Direction = "S"
                Case "S"
                    Direction = "S"
                Case "NY"
                    Direction = "W"
                Case "W"
                    Direction = "W"
                Case Else
                    MsgBox(msgname_selSlickdir(language_ID)) : Exit Sub
            End Select
        End If

        ' An empty box is accepted and adds no degree; any other non-numeric text is marked yellow
        ' and stops the handler.
        If IsNumeric(TextBox_PitchDip.Text) = True Then
            If -90 <= TextBox_PitchDip.Text And TextBox_PitchDip.Text <= 90 Then
                ' CInt rounds a fractional value, so 12.6 is stored as "13"; the white background
                ' clears an earlier yellow warning.
                Degree_plane_temp = CStr(CInt(TextBox_PitchDip.Text))
                TextBox_PitchDip.BackColor = Color.White
            Else
                MsgBox(msgname_invalidNumval(language_ID) + vbCrLf + msgname_correct90(language_ID))
                TextBox_PitchDip.BackColor = Color.Yellow
                Exit Sub
            End If
        Else
            If TextBox_PitchDip.Text <> "" Then
                MsgBox(msgname_invalidNumform(language_ID))
                TextBox_PitchDip.BackColor = Color.Yellow
                Exit Sub
            End If
        End If

        ' Without a slickenslide type nothing is added and the combo box is marked yellow.
        If ComboBox_Slickenslide.SelectedItem <> Nothing Then
            If Degree_plane_temp <> "" Then
                ListBox_Pitches.Items.Add(Degree_plane_temp & "/" & Direction & " " & zarojeles_fromcombo(ComboBox_Slickenslide))
            Else
                ListBox_Pitches.Items.Add(zarojeles_fromcombo(ComboBox_Slickenslide))
            End If
            ComboBox_Slickenslide.BackColor = Color.White

        Else
            MsgBox(msgname_selType(language_ID))
            ComboBox_Slickenslide.BackColor = Color.Yellow
        End If

    End Sub

    ''' <summary>
    ''' Does nothing when no pitch entry is selected.
    ''' </summary>
    Private Sub Button_PitchDelete_Click(sender As System.Object, e As System.EventArgs) Handles Button_PitchDelete.Click
        If ListBox_Pitches.SelectedIndex <> -1 Then
            ListBox_Pitches.Items.RemoveAt(ListBox_Pitches.SelectedIndex)
        End If
    End Sub

    Private Sub Button_PlaneUpdate_Click(sender As System.Object, e As System.EventArgs) Handles Button_PlaneUpdate.Click
        'Update Listbox
        Dim i As Short
        Dim tempstr As String
        Dim planeoriginal As String
        ' A measurement must be selected, or nothing happens. Its text up to the last ")" is kept
        ' and the details are rebuilt.
        If ListB_Measures.SelectedIndex = -1 Then Exit Sub
        planeoriginal = get_planeoriginal(ListB_Measures.SelectedItem)
        tempstr = ""

        Dim param_pitch As String
        Dim param_size As String
        Dim param_geom As String
        Dim param_obs As String
        Dim planeDetails As String
        Dim param_note As String
        param_pitch = "p:"
        param_size = "size:"
        param_geom = "geom:"
        param_obs = "obs:"
        planeDetails = ""
        param_note = "note:"

        ' Pitch entries are joined with ", " and no separator after the last: entries a, b, c give
        ' "p:a, b, c". With no entries the whole "p:" part is dropped.
        If ListBox_Pitches.Items.Count > 1 Then
            For i = 0 To (ListBox_Pitches.Items.Count - 2) ' last comma not needed
                param_pitch = param_pitch & ListBox_Pitches.Items.Item(i) & ", "
            Next
            param_pitch = param_pitch & ListBox_Pitches.Items.Item((ListBox_Pitches.Items.Count - 1))
        Else
            If ListBox_Pitches.Items.Count = 1 Then
                param_pitch = param_pitch & ListBox_Pitches.Items.Item(0)
            Else
                If ListBox_Pitches.Items.Count = 0 Then
                    param_pitch = ""
                End If
            End If
        End If

        ' Size, geometry and observation each keep their label only when something is selected;
        ' otherwise the part becomes "", which leaves extra spaces in the join below.
        If ComboBox_PlaneSize.SelectedItem <> Nothing Then
            param_size = param_size + zarojeles_fromcombo(ComboBox_PlaneSize)
        Else
            param_size = ""
        End If
        If ComboBox_PlaneGeom.SelectedItem <> Nothing Then
            param_geom = param_geom + zarojeles_fromcombo(ComboBox_PlaneGeom)
        Else
            param_geom = ""
        End If
        If ComboBox_PlaneObserv.SelectedItem <> Nothing Then
            param_obs = param_obs + zarojeles_fromcombo(ComboBox_PlaneObserv)
        Else
            param_obs = ""
        End If
        ' With neither radio button checked the sureness letter stays empty.
        If RadioButton_PlaneSure.Checked = True Then
            planeDetails = "S"
        Else
            If RadioButton_PlaneUnsure.Checked = True Then
                planeDetails = "U"
            End If
        End If
        ' A blank or whitespace-only note drops the part; otherwise the note text is kept as
        ' typed.
        If Trim(TextBox_planeNotes.Text) <> "" Then
            param_note = param_note + TextBox_planeNotes.Text
        Else
            param_note = ""
        End If
        ' Part order is sureness, pitches, size, obs, geom, note; get_pitches relies on the
        ' pitches ending at the first of size, obs, geom or note, and get_planeNotes takes
        ' everything after "note:".
        tempstr = planeDetails + " " + param_pitch + " " + param_size + " " + param_obs + " " + param_geom + " " + param_note
        ' Each pass turns a run of n spaces into about n/2 rounded up, so four passes reduce up to
        ' 16 spaces to one. With only "S" set, "S" and five spaces becomes 3, 2, then 1 space,
        ' leaving "S ". Double spaces typed in the note collapse the same way.
        tempstr = tempstr.Replace("  ", " ")                                  'proc multispaces
        tempstr = tempstr.Replace("  ", " ")
        tempstr = tempstr.Replace("  ", " ")
        tempstr = tempstr.Replace("  ", " ")
        ' The edited item is removed and the rebuilt one is added at the end of the list, so its
        ' position changes.
        Me.ListB_Measures.Items.RemoveAt(ListB_Measures.SelectedIndex)
        Me.ListB_Measures.Items.Add(planeoriginal + " " + tempstr)
        Me.ListB_Measures.Refresh()

        clear_planedetails()

    End Sub

    Private Sub get_pitches(listItem As String)
        ' In Visual Basic an empty string compares equal to Nothing, so an empty item leaves the
        ' pitch list unchanged.
        If listItem <> Nothing Then
            Dim compstr As String
            compstr = ""

            Dim i_, j_ As Short
            ' The loop stops at Len - 2 so Substring(i_, 2) stays in range; without "p:" compstr
            ' stays "".
            For i_ = 0 To (Len(listItem) - 2)                           ' find p: start
                If (listItem.Substring(i_, 2) = "p:") Then
                    compstr = listItem.Substring(i_ + 2, Len(listItem) - (i_ + 2))
                    Exit For
                End If
            Next

            Dim strLen As Integer
            strLen = Len(compstr)

            ' When compstr is shorter than four characters j_ is negative and the scan below does
            ' not run.
            j_ = strLen - 4
            Dim comporig As String
            ' Cuts at the first of "size", "obs:", "geom" or "note". For example " 35/N x, 20/E y
            ' size:big" becomes "35/N x, 20/E y".
            For i_ = 0 To j_                           ' stop before sizes etc
                comporig = compstr.Substring(i_, 4)

                Select Case comporig
                    Case "size"
                        compstr = Trim(compstr.Substring(0, i_))
                        Exit For
                    Case "obs:"
                        compstr = Trim(compstr.Substring(0, i_))
                        Exit For
                    Case "geom"
                        compstr = Trim(compstr.Substring(0, i_))
                        Exit For
                    Case "note"
                        compstr = Trim(compstr.Substring(0, i_))
                        Exit For
                    Case Else
                        compstr = compstr

                End Select
            Next


            Dim split_values() As String
            Dim i As Short
            ' The list is cleared first so no entries from the previous item remain; parts are
            ' trimmed and blank ones are skipped, so "a, , b" gives two entries.
            split_values = compstr.Split(New Char() {","})
            ListBox_Pitches.Items.Clear()
            For i = 0 To split_values.GetLength(0) - 1
                If (Trim(split_values(i)) <> "") Then ListBox_Pitches.Items.Add(Trim(split_values(i)))
            Next

        End If
    End Sub

    ''' <summary>
    ''' The note is everything after the first "note:" up to the end. When no "note:" is present,
    ''' the textbox is emptied.
    ''' </summary>
    Private Sub get_planeNotes(listItem As String)
        Dim i_ As Short
        ' An empty or Nothing item leaves the note box as it was.
        If listItem <> Nothing Then

            TextBox_planeNotes.Text = ""
            ' The loop stops at Len - 5 so Substring(i_, 5) stays in range.
            For i_ = 0 To (Len(listItem) - 5)
                If (listItem.Substring(i_, 5) = "note:") Then
                    TextBox_planeNotes.Text = listItem.Substring(i_ + 5, Len(listItem) - (i_ + 5))
                    Exit For
                End If
            Next


        End If
    End Sub

    ''' <summary>
    ''' The length works out to LastIndexOf(")") + 1. For "120/35 (x) S p:..." with ")" at 9, the
    ''' first 10 characters, "120/35 (x)", remain; with no ")" the result is "".
    ''' </summary>
    Public Function get_planeoriginal(listItem As String) As String        'get everything except content of param_planedetails
        'get length of planedetails and subtract From whole length
        Return listItem.Substring(0, Len(listItem) - (Len(listItem) - listItem.LastIndexOf(")")) + 1)
    End Function

End Class
