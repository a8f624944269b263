' Keeps field-survey point records in a set of parallel arrays that share one index, and moves
' each record between those arrays and the form's controls. Choosing a name in Cmbox_Fcode finds
' that name's index and loads every array value into the controls. submit_point works the other
' way: it checks the controls in a fixed order and writes each accepted value into the arrays at
' the index it is given. Lists such as measures, fossils, samples, photos and URLs are stored as
' one "; "-separated string, which the loader splits back into list items. delete_all cuts every
' array down to a single slot and empties the selector, and closing the form offers to save
' through save_kml when any point is listed.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends the selected ListB_rtg item to Label_rtgstring, with an ending chosen by
    ''' Cmbox_Rtgreftipus. For example, item "A" with index 1 appends "A\", and with index 3 it
    ''' appends the ListB_rtgref selection followed by "{A}". An index of -1 falls to Case Else and
    ''' appends the item with no separator. Nothing happens when no ListB_rtg item is selected.
    ''' </summary>
    Private Sub Bttn_ToRtgstring_Click(sender As Object, e As EventArgs) Handles Bttn_ToRtgstring.Click
        If Not ListB_rtg.SelectedIndex = -1 Then
            Select Case Cmbox_Rtgreftipus.SelectedIndex
                Case 0
                    Label_rtgstring.Text &= ListB_rtg.SelectedItem & "/"
                Case 1
                    Label_rtgstring.Text &= ListB_rtg.SelectedItem & "\"
                Case 2
                    Label_rtgstring.Text &= ListB_rtg.SelectedItem & "~"
                Case 3
                    Label_rtgstring.Text &= ListB_rtgref.SelectedItem & "{" & ListB_rtg.SelectedItem & "}"
                Case 4
                    Label_rtgstring.Text &= ListB_rtg.SelectedItem & "|"
                Case 5
                    Label_rtgstring.Text &= ListB_rtg.SelectedItem & "#"
                Case Else
                    Label_rtgstring.Text &= ListB_rtg.SelectedItem
            End Select
            ' The item is removed after it is appended, so it cannot be added to the string twice.
            ListB_rtg.Items.RemoveAt(ListB_rtg.SelectedIndex)
        End If
    End Sub

    Private Sub Cmbox_Fcode_GotFocus(sender As Object, e As System.EventArgs) Handles Cmbox_Fcode.GotFocus
        ' With an empty selector the count label shows 0. The SelectedIndexChanged handler only
        ' writes this label when items exist.
        If Cmbox_Fcode.Items.Count = 0 Then
            Label_Pszam.Text = lblname_pointNo(language_ID) & ": 0"
        End If
    End Sub

    ''' <summary>
    ''' Fills every control from the arrays at the index of the chosen point name.
    ''' </summary>
    Private Sub Cmbox_Fcode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Cmbox_Fcode.SelectedIndexChanged
        Dim sample_array As String()
        Dim fossil_array As String()
        Dim photo_array As String()
        Dim photo_array2 As String()

        Dim meres_array As String()
        Dim selected_No As Integer

        ' Deleting or clearing points leaves nothing selected, and then there is no point to show.
        If Cmbox_Fcode.SelectedIndex = -1 Then Exit Sub
        ' Finds the index by comparing names. When names repeat, the last match wins. When none
        ' match, selected_No stays 0 and record 0 is shown.
        For i = 0 To pointname.GetLength(0) - 1
            If pointname(i) = Cmbox_Fcode.Text Then
                selected_No = i
            End If
        Next

        clear_egyebek()

        TxtB_Feltcode.Text = pointname(selected_No)
        TxtB_Leirok.Text = personnel(selected_No)
        DateTimePicker1.Value = dat_time(selected_No)
        TxtB_Latitude.Text = northing(selected_No)
        TxtB_Longitude.Text = easting(selected_No)
        TxtB_Elevation.Text = elev(selected_No)

        ' Each stored spelling ("kicsi" or "small", "közepes" or "medium", "nagy" or "high") sets
        ' one button. Any other value is searched for those words, and the last Contains test that
        ' matches decides. If no test matches, no button is set here.
        Select Case importance(selected_No)
            Case "kicsi"
                RadioButton1.Checked = True
            Case "small"
                RadioButton1.Checked = True
            Case "közepes"
                RadioButton2.Checked = True
            Case "medium"
                RadioButton2.Checked = True
            Case "nagy"
                RadioButton3.Checked = True
            Case "high"
                RadioButton3.Checked = True
            Case Else
                ' In VB a string equals Nothing when it is Nothing or "", so an empty importance
                ' skips the search.
                If Not importance(selected_No) = Nothing Then
                    If importance(selected_No).Contains("kicsi") Then
                        RadioButton1.Checked = True
                    End If
                    If importance(selected_No).Contains("small") Then
                        RadioButton1.Checked = True
                    End If
                    If importance(selected_No).Contains("közepes") Then
                        RadioButton2.Checked = True
                    End If
                    If importance(selected_No).Contains("medium") Then
                        RadioButton2.Checked = True
                    End If
                    If importance(selected_No).Contains("nagy") Then
                        RadioButton3.Checked = True
                    End If
                    If importance(selected_No).Contains("high") Then
                        RadioButton3.Checked = True
                    End If
                End If
        End Select

        ' Several spellings and English labels map to combo positions 0 to 7. An unlisted value
        ' leaves no type selected. submit_point then refuses the record until a type is chosen,
        ' because a missing SelectedItem does not pass its <> "" test.
        Select Case ocrtype(selected_No)
            Case "szál feltárás"
                Cmbox_Fjelleg.SelectedIndex = 0
            Case "szálfeltárás"
                Cmbox_Fjelleg.SelectedIndex = 0
            Case "in situ"
                Cmbox_Fjelleg.SelectedIndex = 0
            Case "szál- és törmelékes feltárás"
                Cmbox_Fjelleg.SelectedIndex = 1
            Case "szál és törmelékes feltárás"
                Cmbox_Fjelleg.SelectedIndex = 1
            Case "in situ with debris"
                Cmbox_Fjelleg.SelectedIndex = 1
            Case "szál- és talajjal fedett feltárás"
                Cmbox_Fjelleg.SelectedIndex = 2
            Case "szál és talajjal fedett feltárás"
                Cmbox_Fjelleg.SelectedIndex = 2
            Case "in situ and covered"
                Cmbox_Fjelleg.SelectedIndex = 2
            Case "szál- törmelékes és talajjal fedett feltárás"
                Cmbox_Fjelleg.SelectedIndex = 3
            Case "szál törmelékes és talajjal fedett feltárás"
                Cmbox_Fjelleg.SelectedIndex = 3
            Case "szál, törmelékes és talajjal fedett feltárás"
                Cmbox_Fjelleg.SelectedIndex = 3
            Case "in situ with debris or covered"
                Cmbox_Fjelleg.SelectedIndex = 3
            Case "törmelékes feltárás"
                Cmbox_Fjelleg.SelectedIndex = 4
            Case "in debris"
                Cmbox_Fjelleg.SelectedIndex = 4
            Case "törmelékes és talajjal fedett feltárás"
                Cmbox_Fjelleg.SelectedIndex = 5
            Case "in debris and covered"
                Cmbox_Fjelleg.SelectedIndex = 5
            Case "talajjal fedett feltárás"
                Cmbox_Fjelleg.SelectedIndex = 6
            Case "covered"
                Cmbox_Fjelleg.SelectedIndex = 6
            Case "időszakos feltárás"
                Cmbox_Fjelleg.SelectedIndex = 7
            Case "temporary"
                Cmbox_Fjelleg.SelectedIndex = 7
            Case Else
                Cmbox_Fjelleg.SelectedIndex = -1
        End Select

        TxtB_Helyzet.Text = loc(selected_No)
        TxtB_Lito.Text = litho(selected_No)
        TxtB_Kepzodm.Text = idx(selected_No)
        ' submit_point strips this "name:" prefix to recover strat.
        Label_rtgstring.Text = varname_stratName(language_ID) & ": " & strat(selected_No)

        TxtB_Megj.Text = comment(selected_No)
        TxtB_Alias.Text = aliasz(selected_No)

        'störendő mezõelemek kiürítése
        If Not measure(selected_No) = Nothing Then
            ' The split trims each entry and drops blank ones, so the "a; b; " form written by
            ' submit_point comes back as "a" and "b". When the field is empty this block is
            ' skipped and the list is not cleared here.
            meres_array = measure(selected_No).Split(";")
            ListB_Measures.Items.Clear()
            For j = 0 To meres_array.GetLength(0) - 1
                If Not Trim(meres_array(j)) = "" Then
                    ListB_Measures.Items.Add(Trim(meres_array(j)))
                End If
            Next
        End If

        If Not fossil(selected_No) = Nothing Then
            fossil_array = fossil(selected_No).Split(";")
            ListB_fossils.Items.Clear()
            For j = 0 To fossil_array.GetLength(0) - 1
                If Not Trim(fossil_array(j)) = "" Then
                    ListB_fossils.Items.Add(Trim(fossil_array(j)))
                End If
            Next
        End If
        If Not sample(selected_No) = Nothing Then
            sample_array = sample(selected_No).Split(";")
            ListB_Samples.Items.Clear()
            For j = 0 To sample_array.GetLength(0) - 1
                If Not Trim(sample_array(j)) = "" Then
                    ListB_Samples.Items.Add(Trim(sample_array(j)))
                End If
            Next
        End If

        If Not photo(selected_No) = Nothing Then
            photo_array = photo(selected_No).Split(";")
            ListB_photos.Items.Clear()
            For j = 0 To photo_array.GetLength(0) - 1
                If Not Trim(photo_array(j)) = "" Then
                    ListB_photos.Items.Add(Trim(photo_array(j)))
                End If
            Next
        End If
        'Url lista feltöltése
        If Not photo1_url_original(selected_No) = Nothing Then
            ' The photo and URL lists are only set to their first entry inside this branch. A
            ' point without stored URLs leaves ListB_photos with no selection from this code.
            ' submit_point saves the selected URL into photo1_url.
            photo_array2 = photo1_url_original(selected_No).Split(";")
            ListB_photoUrl.Items.Clear()
            For j = 0 To photo_array2.GetLength(0) - 1
                If Not Trim(photo_array2(j)) = "" Then
                    ListB_photoUrl.Items.Add(Trim(photo_array2(j)))
                End If
            Next
            ' Puts both photo lists on their first entry, where they have one.
            If ListB_photos.Items.Count > 0 Then ListB_photos.SelectedIndex = 0
            If ListB_photoUrl.Items.Count > 0 Then ListB_photoUrl.SelectedIndex = 0
        End If

        If Not Cmbox_Fcode.Items.Count = 0 Then
            ' Shows the total count sorok and the 1-based position. For example, the third of 10
            ' points gives ": 10" on one line and ": 3" on the next.
            Label_Pszam.Text = lblname_pointNo(language_ID) & ": " & sorok & vbNewLine & lblname_pointNo2(language_ID) & ": " & Cmbox_Fcode.SelectedIndex + 1
        End If
    End Sub

    ''' <summary>
    ''' Tries the text as typed, then with "." turned into ",", then with "," turned into ".". It
    ''' returns the first form IsNumeric accepts, converted by CDbl under the current culture. Text
    ''' that no form accepts returns 0, so a 0 result can mean either zero or unreadable input.
    ''' </summary>
    Public Function txt_to_Dbl(ByVal textDbl As String) As Double
        If IsNumeric(textDbl) Then
            Return CDbl(textDbl)
        ElseIf IsNumeric(textDbl.Replace(".", ",")) Then
            Return CDbl(textDbl.Replace(".", ","))
        ElseIf IsNumeric(textDbl.Replace(",", ".")) Then
            Return CDbl(textDbl.Replace(",", "."))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Checks the fields in order and stops at the first failure with a message and a yellow
    ''' highlight. Each field is written as soon as it passes, so a later failure leaves the earlier
    ''' fields already stored at sorszam. sorszam is read but never changed here.
    ''' </summary>
    Private Sub submit_point(ByRef sorszam As Integer)
        'point adatok ellenõrzése, feltöltése
        Dim i As Integer
        ' A number is recognised as txt_to_Dbl reads it, with either decimal mark. Its result is not
        ' tested for 0, which it also gives for unparseable text, so a latitude of 0 is accepted.
        If IsNumeric(TxtB_Latitude.Text.Replace(",", ".")) Or IsNumeric(TxtB_Latitude.Text.Replace(".", ",")) Then
            ' Both bounds are inclusive. The stored text always uses "." as the decimal mark, so
            ' "47,5" is kept as "47.5".
            If -90 <= txt_to_Dbl(TxtB_Latitude.Text) And txt_to_Dbl(TxtB_Latitude.Text) <= 90 Then
                northing(sorszam) = TxtB_Latitude.Text.Replace(",", ".")
                TxtB_Latitude.BackColor = Color.White
            Else
                MsgBox(msgname_invalidNumval(language_ID) & vbNewLine & msgname_correct90(language_ID))
                TxtB_Latitude.BackColor = Color.Yellow
                Exit Sub
            End If
        Else
            MsgBox(msgname_invalidNumform(language_ID) & vbNewLine & msgname_correctLat(language_ID))
            TxtB_Latitude.BackColor = Color.Yellow
            Exit Sub
        End If


        If IsNumeric(TxtB_Longitude.Text.Replace(",", ".")) Or IsNumeric(TxtB_Longitude.Text.Replace(".", ",")) Then
            ' Uses the same pattern as latitude, but with inclusive bounds of -180 and 180.
            If -180 <= txt_to_Dbl(TxtB_Longitude.Text) And txt_to_Dbl(TxtB_Longitude.Text) <= 180 Then
                easting(sorszam) = TxtB_Longitude.Text.Replace(",", ".")
                TxtB_Longitude.BackColor = Color.White
            Else
                MsgBox(msgname_invalidNumval(language_ID) & vbNewLine & msgname_correct180(language_ID))
                TxtB_Longitude.BackColor = Color.Yellow
                Exit Sub
            End If
        Else
            MsgBox(msgname_invalidNumform(language_ID) & vbNewLine & msgname_correctLon(language_ID))
            TxtB_Longitude.BackColor = Color.Yellow
            Exit Sub
        End If

        ' Elevation has no range check. It only needs to be numeric as typed or with "." turned
        ' into ",", and it is stored with ".".
        If IsNumeric(TxtB_Elevation.Text) Or IsNumeric(TxtB_Elevation.Text.Replace(".", ",")) Then
            elev(sorszam) = TxtB_Elevation.Text.Replace(",", ".")
            TxtB_Elevation.BackColor = Color.White
        Else
            MsgBox(msgname_invalidNumform(language_ID) & vbNewLine & msgname_correctElev(language_ID))
            TxtB_Elevation.BackColor = Color.Yellow
            Exit Sub
        End If

        If Not TxtB_Leirok.Text = "" Then
            personnel(sorszam) = TxtB_Leirok.Text
            TxtB_Leirok.BackColor = Color.White
        Else
            MsgBox(msgname_noPerson(language_ID))
            TxtB_Leirok.BackColor = Color.FromArgb(255, 255, 118)
            Exit Sub
        End If

        ' The date is taken from the picker without any check.
        dat_time(sorszam) = DateTimePicker1.Value

        If Cmbox_Fjelleg.SelectedItem <> "" Then
            ocrtype(sorszam) = Cmbox_Fjelleg.SelectedItem
            Cmbox_Fjelleg.BackColor = Color.White
        Else
            MsgBox(msgname_noType(language_ID))
            Cmbox_Fjelleg.BackColor = Color.FromArgb(255, 255, 118)
            Exit Sub
        End If
        ' Writes one fixed spelling whatever spelling was loaded. If no button is checked, the
        ' stored importance keeps its earlier value.
        If RadioButton1.Checked Then
            importance(sorszam) = "kicsi"
        End If
        If RadioButton2.Checked Then
            importance(sorszam) = "közepes"
        End If
        If RadioButton3.Checked Then
            importance(sorszam) = "nagy"
        End If

        If Not TxtB_Helyzet.Text = "" Then
            loc(sorszam) = TxtB_Helyzet.Text
            TxtB_Helyzet.BackColor = Color.White
        Else
            MsgBox(msgname_noLoc(language_ID))
            TxtB_Helyzet.BackColor = (Color.FromArgb(255, 255, 118))
            Exit Sub
        End If

        If Not TxtB_Lito.Text = "" Then
            litho(sorszam) = TxtB_Lito.Text
            TxtB_Lito.BackColor = Color.White
        Else
            MsgBox(msgname_noLitho(language_ID))
            TxtB_Lito.BackColor = (Color.FromArgb(255, 255, 118))
            Exit Sub
        End If

        ' A blank field here shows a message but does not exit and is not reset to white later.
        ' Everything from idx down to pointname is written only in the Else branch, so those
        ' values stay unchanged at sorszam when this field is blank.
        If Trim(TxtB_Kepzodm.Text) = "" Then
            MsgBox(msgname_noForm(language_ID))
            TxtB_Kepzodm.BackColor = (Color.FromArgb(255, 255, 118))
        Else
            idx(sorszam) = TxtB_Kepzodm.Text
            strat(sorszam) = Trim(Label_rtgstring.Text.Replace(varname_stratName(language_ID) & ":", ""))
            ' Each list is joined with a trailing "; ". For example, "a" and "b" become "a; b; ".
            ' An empty list leaves the stored string as it was rather than clearing it.
            If ListB_Measures.Items.Count > 0 Then
                measure(sorszam) = ""
                For i = 0 To ListB_Measures.Items.Count - 1
                    measure(sorszam) &= ListB_Measures.Items(i) & "; "
                Next
            End If
            If ListB_fossils.Items.Count > 0 Then
                fossil(sorszam) = ""
                For i = 0 To ListB_fossils.Items.Count - 1
                    fossil(sorszam) &= ListB_fossils.Items(i) & "; "
                Next
            End If
            If ListB_photos.Items.Count > 0 Then
                photo(sorszam) = ""
                For i = 0 To ListB_photos.Items.Count - 1
                    photo(sorszam) &= ListB_photos.Items(i) & "; "
                Next
            End If
            If ListB_Samples.Items.Count > 0 Then
                sample(sorszam) = ""
                For i = 0 To ListB_Samples.Items.Count - 1
                    sample(sorszam) &= ListB_Samples.Items(i) & "; "
                Next
            End If
            comment(sorszam) = TxtB_Megj.Text
            aliasz(sorszam) = TxtB_Alias.Text
            'Url lista feltöltése
            If ListB_photoUrl.Items.Count > 0 Then
                photo1_url_original(sorszam) = ""
                For i = 0 To ListB_photoUrl.Items.Count - 1
                    photo1_url_original(sorszam) &= ListB_photoUrl.Items(i) & "; "
                Next
                ' Holds the currently selected URL, which is Nothing when no URL is selected.
                photo1_url(sorszam) = ListB_photoUrl.SelectedItem
            End If
            ' The name is written last, so it changes only when every check before it has passed.
            pointname(sorszam) = TxtB_Feltcode.Text
        End If

    End Sub

    ''' <summary>
    ''' Each ReDim without Preserve leaves a single empty slot at index 0 and drops all records.
    ''' sorok goes back to 0, so the arrays and the count start again together.
    ''' </summary>
    Public Sub delete_all()
        ReDim northing(0)
        ReDim easting(0)
        ReDim elev(0)
        ReDim personnel(0)
        ReDim dat_time(0)
        ReDim ocrtype(0)
        ReDim importance(0)
        ReDim loc(0)
        ReDim litho(0)
        ReDim idx(0)
        ReDim strat(0)
        ReDim measure(0)
        ReDim fossil(0)
        ReDim photo(0)
        ReDim sample(0)
        ReDim comment(0)
        ReDim aliasz(0)
        ReDim photo1_url(0)
        ReDim photo1_url_original(0)
        ReDim pointname(0)
        sorok = 0

        Label_Pszam.Text = lblname_pointNo(language_ID) & ":"
        Cmbox_Fcode.Items.Clear()
        clear_all()
    End Sub

    ''' <summary>
    ''' Each combo needs at least one item, because setting SelectedIndex 0 on an empty combo
    ''' throws.
    ''' </summary>
    Private Sub aktiv_listaelemek()

        Cmbox_meres.SelectedIndex = 0
        Cmbox_Fjelleg.SelectedIndex = 0

    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The save prompt only appears when points are listed. Yes runs save_kml and No does
        ' nothing, and in both cases the form still closes because e.Cancel is never set.
        If Not Cmbox_Fcode.Items.Count = 0 Then
            Dim mentem As MsgBoxResult = MsgBox(msgname_askSave(language_ID), MsgBoxStyle.YesNo)
            If mentem = vbYes Then
                save_kml()
            End If
            If mentem = vbNo Then
                'continue closing
            End If
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Fixes the window at 456 by 615 before the default combo selections are applied.
        Me.Height = 615
        Me.Width = 456

        aktiv_listaelemek()
    End Sub


End Class
