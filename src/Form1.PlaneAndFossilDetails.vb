' Reads and writes the tagged text of plane and fossil list entries and moves it between the list
' boxes and the editing controls. Plane entries carry an S or U tag after their last ")" plus
' "size:", "obs:" and "geom:" codes, which the get_plane functions turn into zero-based indexes,
' or -1 when a code is missing or unknown. The fossil update button rebuilds the selected entry as
' its untagged name followed by the sureness letter and the "size:", "cond:" and "note:" parts.
' Selecting a fossil runs the reverse, filling the note, size and condition controls. Clicking an
' empty group box or tab page resets its fields.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the two characters just after the last ")". With no ")" Loc stays 0, so characters 1
    ''' and 2 are read instead. For "P1 (120/45) S size:2" the pair is " S", giving "S". Nothing
    ''' compares equal to an empty string in VB, so both give "".
    ''' </summary>
    Function get_planeSureness(ByVal listItem As String) As String 'checks if the plane is sure or unsure
        Dim Loc As Integer = 0
        If listItem <> Nothing Then
            If listItem.LastIndexOf(")") >= 0 Then
                Loc = listItem.LastIndexOf(")")

            End If
            ' Guards the two-character Substring so an entry ending at or just after ")" returns
            ' "" instead of reading past the end.
            If Len(listItem) >= (Loc + 3) Then
                If listItem.Substring(Loc + 1, 2) = " S" Then
                    Return "S"
                ElseIf listItem.Substring(Loc + 1, 2) = " U" Then
                    Return "U"
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Scans for every "size:" and maps the digit after it, 1 to 3, to 0 to 2, so "size:2" gives 1.
    ''' A later valid tag can still overwrite an earlier bad one, because the loop only exits on a
    ''' match.
    ''' </summary>
    Function get_planeSize(ByVal listItem As String) As Integer    'gets plane size. if no size is given -1 is returned
        Dim i As Int16
        Dim itemIndex As Int16
        Dim code As String

        If listItem <> "" Then



            itemIndex = -1
            For i = 0 To Len(listItem) - 5
                If listItem.Substring(i, 5) = "size:" Then
                    code = listItem.Substring(i + 5, 1)
                    If code = "1" Then
                        itemIndex = 0
                        Exit For
                    ElseIf code = "2" Then
                        itemIndex = 1
                        Exit For
                    ElseIf code = "3" Then
                        itemIndex = 2
                        Exit For
                    Else : itemIndex = -1
                    End If

                End If
            Next
        Else : itemIndex = -1
        End If

        Return itemIndex
    End Function
    ''' <summary>
    ''' Same scan as get_planeSize, with a two-letter code after "obs:". cl, ca, qt and br map to 0
    ''' to 3, so "obs:qt" gives 2.
    ''' </summary>
    Function get_planeObserv(ByVal listItem As String) As Integer    'gets the observation type of the plane. returns -1 if it is not given
        Dim i As Int16
        Dim itemIndex As Int16
        Dim code As String

        If listItem <> "" Then



            itemIndex = -1
            For i = 0 To Len(listItem) - 4
                If listItem.Substring(i, 4) = "obs:" Then
                    code = listItem.Substring(i + 4, 2)
                    If code = "cl" Then
                        itemIndex = 0
                        Exit For
                    ElseIf code = "ca" Then
                        itemIndex = 1
                        Exit For
                    ElseIf code = "qt" Then
                        itemIndex = 2
                        Exit For
                    ElseIf code = "br" Then
                        itemIndex = 3
                        Exit For

                    Else : itemIndex = -1
                    End If

                End If
            Next
        Else : itemIndex = -1
        End If

        Return itemIndex
    End Function
    ''' <summary>
    ''' Reads three letters after "geom:". pln, crv, wvy, ndl, rgh and knk map to 0 to 5 in that
    ''' order, so "geom:wvy" gives 2.
    ''' </summary>
    Function get_planeGeom(ByVal listItem As String) As Integer 'checks the plane type. returns -1 if type is unkown !!!
        Dim i As Int16
        Dim itemIndex As Int16
        Dim code As String

        If listItem <> "" Then



            itemIndex = -1
            For i = 0 To Len(listItem) - 5
                If listItem.Substring(i, 5) = "geom:" Then
                    code = listItem.Substring(i + 5, 3)
                    If code = "pln" Then
                        itemIndex = 0
                        Exit For
                    ElseIf code = "crv" Then
                        itemIndex = 1
                        Exit For
                    ElseIf code = "wvy" Then
                        itemIndex = 2
                        Exit For
                    ElseIf code = "ndl" Then
                        itemIndex = 3
                        Exit For
                    ElseIf code = "rgh" Then
                        itemIndex = 4
                        Exit For
                    ElseIf code = "knk" Then
                        itemIndex = 5
                        Exit For
                    Else
                        itemIndex = -1
                    End If

                End If
            Next
        Else : itemIndex = -1
        End If

        Return itemIndex
    End Function

#Region "clear/reset fossil/plane/measure/record functions"
    ''' <summary>
    ''' Setting SelectedItem to Nothing leaves each combo box with no selection. Clearing both radio
    ''' buttons leaves the sureness unset, so nothing is preselected for the next plane.
    ''' </summary>
    Private Sub clear_planedetails()
        ComboBox_PlaneSize.SelectedItem = Nothing
        ComboBox_PlaneObserv.SelectedItem = Nothing
        ComboBox_PlaneGeom.SelectedItem = Nothing
        ComboBox_PitchDip.SelectedItem = Nothing
        ComboBox_Slickenslide.SelectedItem = Nothing
        TextBox_PitchDip.Clear()
        ListBox_Pitches.Items.Clear()
        RadioButton_PlaneSure.Checked = False
        RadioButton_PlaneUnsure.Checked = False

    End Sub

    Private Sub GroupBox_Planes_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox_Planes.MouseClick
        clear_planedetails()
    End Sub
    Private Sub TabPage_Fossils_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage_Fossils.Click
        clear_fossilpanel()
    End Sub
    Private Sub TabPage_Sample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage_Sample.Click
        clear_samplepanel()
    End Sub
    Private Sub TabPage_Meresek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage_Meresek.Click
        clear_measurepanel()
    End Sub
#End Region

#Region "record items"

    Private Sub Button_FossilUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_FossilUpdate.Click

        ' Nothing happens unless a fossil is selected.
        If ListB_fossils.SelectedIndex = -1 Then Exit Sub
        ' Strips any earlier size, cond, note and S/U tags, so repeated updates replace the old
        ' tags instead of stacking new ones.
        Dim origitem As String = get_fossilOriginal(ListB_fossils.SelectedItem)
        Dim namesize As String = ""
        Dim size As String = "size:"
        Dim namecond As String = "cond:"
        Dim namenote As String = "note:"
        Dim sureness As String = ""


        ' Each part is either its tag plus the field text or an empty string, so blank fields drop
        ' out of the entry entirely.
        If Trim(TextBox_FossilSize.Text) <> Nothing Then
            size = size & (TextBox_FossilSize.Text)

        Else
            size = ""

        End If

        If ComboBox_FossilCondition.SelectedItem <> Nothing Then
            ' The condition is stored as "cond:" plus the text zarojeles_fromcombo returns.
            ' get_fossilCond later matches only the first three characters of that text.
            namecond = namecond & zarojeles_fromcombo(ComboBox_FossilCondition)
        Else : namecond = ""
        End If


        If Trim(TextBox_fossilNotes.Text) <> "" Then
            namenote = namenote & TextBox_fossilNotes.Text
        Else : namenote = ""

        End If
        If RadioButton_FossilSure.Checked Then
            sureness = "S"
        ElseIf RadioButton_FossilUnsure.Checked Then
            sureness = "U"
        Else : sureness = ""
        End If

        ' The note must come last, because get_fossilNote takes everything after "note:" to the
        ' end of the entry. The sureness letter sits just before the tags, where
        ' get_fossilOriginal expects it as the final word.
        namesize = sureness & " " & size & " " & namecond & " " & namenote

        ' Two passes are needed. With every part empty the joined text is three spaces, which
        ' becomes two spaces after one pass and one space after the second. Trim then reduces it
        ' to "". Double spaces typed inside a note are collapsed too.
        namesize = namesize.Replace("  ", " ")
        namesize = namesize.Replace("  ", " ")

        ' The updated entry is removed and added again, so it moves to the end of the list rather
        ' than keeping its place.
        ListB_fossils.Items.RemoveAt(ListB_fossils.SelectedIndex)
        ListB_fossils.Items.Add(origitem & " " & Trim(namesize))
        ListB_fossils.Refresh()
        ' The editing fields are cleared after the entry is rewritten, so the next edit starts
        ' from blank controls.
        clear_fossildetails()


    End Sub

    '--------------------------------- the next functions are used for fossil details ---------------------------------
    Public Function get_fossilOriginal(ByVal listItem As String) As String 'gets you a recombined string down to the original
        'remove bits to get original add bit: size, cond, note, ID S/U(7 attached)
        Dim ProbaName As String = listItem
        Dim j As Int16
        Dim test As String
        Dim lastspace_S As Integer
        Dim lastspace_U As Integer

        If listItem <> Nothing Then


            ' Cuts the entry before the first "size:", "cond:" or "note:". For example, "Ammonite
            ' 3 S size:12 cond:good" becomes "Ammonite 3 S".
            For j = 0 To Len(listItem) - 6
                test = listItem.Substring(j, 5)
                If test = "size:" Then
                    ProbaName = Trim(listItem.Substring(0, j))
                    Exit For
                ElseIf test = "cond:" Then
                    ProbaName = Trim(listItem.Substring(0, j))
                    Exit For
                ElseIf test = "note:" Then
                    ProbaName = Trim(listItem.Substring(0, j))
                    Exit For

                Else
                    ProbaName = ProbaName

                End If

            Next
            ProbaName = Trim(ProbaName)
            lastspace_S = ProbaName.LastIndexOf(" ")
            ' This only looks at the last space-separated word, and only when it is the single
            ' letter of the tag, so a name whose last word starts with S or U stays whole.
            If lastspace_S > 0 And lastspace_S = Len(ProbaName) - 2 Then
                ' The cut keeps only the text before the last space, so "Ammonite 3 S" becomes
                ' "Ammonite 3". The length is 12 and the last space is at 10, which is 12 - 2.
                If ProbaName.Substring(ProbaName.LastIndexOf(" "), 2) = " S" Then ProbaName = ProbaName.Substring(0, Len(ProbaName) - (Len(ProbaName) - ProbaName.LastIndexOf(" ")))
            End If

            lastspace_U = ProbaName.LastIndexOf(" ")

            ' Runs after the S check, so an entry ending in "U S" loses both letters.
            If lastspace_U > 0 And lastspace_U = Len(ProbaName) - 2 Then
                If ProbaName.Substring(ProbaName.LastIndexOf(" "), 2) = " U" Then ProbaName = ProbaName.Substring(0, Len(ProbaName) - (Len(ProbaName) - ProbaName.LastIndexOf(" ")))
            End If

            ProbaName = Trim(ProbaName)
        Else
            ProbaName = ""

        End If


        Return ProbaName
    End Function
    Private Sub clear_fossildetails()
        ComboBox_FossilCondition.SelectedItem = Nothing
        TextBox_FossilSize.Clear()
        TextBox_fossilNotes.Clear()
        ' The plane pitch list is cleared here as well.
        ListBox_Pitches.Items.Clear()
        RadioButton_FossilSure.Checked = False
        RadioButton_FossilUnsure.Checked = False

    End Sub

    Private Sub ListB_fossils_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListB_fossils.SelectedIndexChanged
        ' The group box is left disabled while the fossil list is empty.
        GroupBox_Fossils.Enabled = True
        If ListB_fossils.Items.Count = 0 Then GroupBox_Fossils.Enabled = False

        ' The sureness radio buttons are not set from the entry. When nothing is selected, the
        ' note and size boxes keep their old text, while get_fossilCond returns -1 and clears the
        ' condition selection.
        get_fossilNote(ListB_fossils.SelectedItem)
        get_fossilSize(ListB_fossils.SelectedItem)
        ComboBox_FossilCondition.SelectedIndex = get_fossilCond(ListB_fossils.SelectedItem)

    End Sub
    Private Sub get_fossilNote(ByVal listItem As String)
        If listItem <> Nothing Then

            Dim Loc1 As Int16

            ' The box is reset before the scan, so an entry without "note:" shows an empty note. A
            ' "note:" at the very end also yields "".
            TextBox_fossilNotes.Text = ""
            For Loc1 = 0 To Len(listItem) - 5
                If listItem.Substring(Loc1, 5) = "note:" Then
                    TextBox_fossilNotes.Text = listItem.Substring(Loc1 + 5, Len(listItem) - (Loc1 + 5))
                    Exit For

                End If
            Next

        End If
    End Sub
    Private Sub get_fossilSize(ByVal listItem As String) 'gets fossil size out of the textbox string in the list
        Dim Loc1, Loc2 As Int16
        Dim remember As String

        If listItem <> Nothing Then

            For Loc1 = 0 To Len(listItem) - 5
                If listItem.Substring(Loc1, 5) = "size:" Then
                    ' Takes everything after "size:" and then cuts at the first "cond:" or
                    ' "note:". For "size:12 cond:good" this gives "12".
                    remember = listItem.Substring(Loc1 + 5, Len(listItem) - (Loc1 + 5))
                    For Loc2 = 0 To Len(remember) - 5
                        If remember.Substring(Loc2, 5) = "cond:" Then
                            remember = Trim(remember.Substring(0, Loc2))
                            Exit For
                        ElseIf remember.Substring(Loc2, 5) = "note:" Then
                            remember = Trim(remember.Substring(0, Loc2))
                            Exit For
                        Else : remember = remember
                        End If
                    Next
                    TextBox_FossilSize.Text = remember
                    Exit For
                Else : TextBox_FossilSize.Text = ""
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Reads "cond:" plus the next three characters. "in " includes its space because that code is
    ''' only two letters long, and an entry that ends there is padded with spaces. The codes map to
    ''' 0 to 6.
    ''' </summary>
    Function get_fossilCond(ByVal listItem As String) As Integer 'knows what the condition of the fossil is by the name
        Dim i As Int16
        Dim itemIndex As Int16
        Dim code As String

        If listItem <> "" Then



            itemIndex = -1
            For i = 0 To Len(listItem) - 5

                If listItem.Substring(i, 5) = "cond:" Then
                    ' PadRight keeps Substring in range when the code ends the entry. For example,
                    ' "...cond:in" padded to i+8 reads as "cond:in ", which maps to 4, while
                    ' "cond:good" reads as "cond:goo", which maps to 0.
                    code = listItem.PadRight(i + 8).Substring(i, 8)

                    If code = "cond:goo" Then
                        itemIndex = 0
                        Exit For
                    ElseIf code = "cond:poo" Then
                        itemIndex = 1
                        Exit For
                    ElseIf code = "cond:bad" Then
                        itemIndex = 2
                        Exit For
                    ElseIf code = "cond:red" Then
                        itemIndex = 3
                        Exit For
                    ElseIf code = "cond:in " Then
                        itemIndex = 4
                        Exit For
                    ElseIf code = "cond:fra" Then
                        itemIndex = 5
                        Exit For
                    ElseIf code = "cond:cra" Then
                        itemIndex = 6
                        Exit For
                    Else : itemIndex = -1
                    End If

                End If
            Next
        Else : itemIndex = -1
        End If

        Return itemIndex
    End Function

#End Region

    ''' <summary>
    ''' Clicking the blank area of the fossil group box resets the fossil editing fields without
    ''' changing the list.
    ''' </summary>
    Private Sub GroupBox_Fossils_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox_Fossils.MouseClick
        clear_fossildetails()
    End Sub

End Class
