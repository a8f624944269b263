' Loads a KML file of field points into the form's parallel per-point arrays and its point-name
' list, and also holds the exit prompt and the routines that blank the input panels. Open_kml
' reads the whole file through readmyfile and passes it through csere, so that variant label
' spellings become one canonical form. It then splits the text into lines and walks each placemark
' one line at a time. A name line starts a new point and grows every array to the same length, and
' the later lines of that placemark write into that index. After parsing, the names fill
' Cmbox_Fcode and sorok holds the point count.
Imports System.IO
Imports System.Math
Imports System.Data.OleDb
Imports System
Imports System.Xml.XPath

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '' kml bejegyzések szétbontásához:

    Sub Open_kml()
        Dim openFileVar As New OpenFileDialog
        ' Case 0 sets the Hungarian filter text and case 1 the English one. Any other language_ID
        ' leaves the filter unset.
        Select Case language_ID
            Case 0
                openFileVar.Filter = "kml fájlok | *.kml"
            Case 1
                openFileVar.Filter = "kml files | *.kml"
        End Select

        ' Nothing is read or cleared unless the user confirms with OK.
        If openFileVar.ShowDialog() = DialogResult.OK Then
            openedfile = True
            filepath = Path.GetDirectoryName(openFileVar.FileName)
            ' The title names the program and the file just opened.
            Me.Text = "Geonucleus 1.0: " & System.IO.Path.GetFileName(openFileVar.FileName)
            delete_all()
            Dim mysplitarr_main() As String
            ' csere runs on the whole text before it is split, so the Select Case below only has
            ' to match one spelling of each Hungarian label.
            mysplitarr_main = csere(readmyfile(openFileVar.FileName)).Split(vbNewLine)

            ' When the first split leaves the text in a single piece, the file is read again and
            ' split on line feeds alone.
            If mysplitarr_main.Length <= 1 Then
                mysplitarr_main = csere(readmyfile(openFileVar.FileName)).Split(vbLf)
            End If
            Dim i As Integer
            Dim j As Integer
            Dim idx2 As Integer
            Dim point_num As Integer
            Dim temp_str As String
            Dim j_str_end As String
            Dim holvan1 As Integer
            ' point_num is the index of the current point, and -1 means no name line has been seen
            ' yet. Every field line writes at point_num, so a placemark's name line must come
            ' before its other fields.
            point_num = -1
            For i = 0 To mysplitarr_main.GetLength(0) - 1
                ' Tabs and line-break characters are stripped so that the tag comparisons below
                ' see the bare text of the line.
                mysplitarr_main(i) = Trim(mysplitarr_main(i).Replace(vbTab, ""))
                mysplitarr_main(i) = Trim(mysplitarr_main(i).Replace(vbLf, ""))
                mysplitarr_main(i) = Trim(mysplitarr_main(i).Replace(vbCr, ""))

                ' A placemark starts only when "<Placemark>" stands alone on a trimmed line. The
                ' outer loop later revisits the inner lines, but none of them equals this tag, so
                ' each placemark is parsed once.
                If mysplitarr_main(i) = "<Placemark>" Then
                    idx2 = i
                    ' The loop stops at a line ending in "</Placemark>", or at the end of the file
                    ' when a placemark is not closed.
                    Do
                        mysplitarr_main(idx2) = Trim(mysplitarr_main(idx2).Replace(vbTab, ""))
                        mysplitarr_main(idx2) = Trim(mysplitarr_main(idx2).Replace(vbLf, ""))
                        mysplitarr_main(idx2) = Trim(mysplitarr_main(idx2).Replace(vbCr, ""))
                        ' j_str_end keeps the cleaned line before the CDATA close is removed, and
                        ' the loop's end test uses this copy.
                        j_str_end = mysplitarr_main(idx2)
                        ' Removing "]]></description>" keeps that closing text from becoming the
                        ' last "<" of the final description line. Without this, the value would be
                        ' cut at the wrong place.
                        mysplitarr_main(idx2) = mysplitarr_main(idx2).Replace("]]></description>", "")
                        ' holvan1 marks the start of the line's closing tag or trailing markup.
                        ' temp_str is everything before it, or the whole line when "<" is absent
                        ' or at position 0.
                        holvan1 = mysplitarr_main(idx2).LastIndexOf("<")
                        If holvan1 > 0 Then
                            temp_str = mysplitarr_main(idx2).Substring(0, holvan1)
                        Else
                            temp_str = mysplitarr_main(idx2)
                        End If

                        Dim strtemp As String
                        ' strtemp runs from the start of the line up to and including the last ">"
                        ' in temp_str, which is the opening tag or the bold label. When there is
                        ' no ">", LastIndexOf gives -1, strtemp is empty, and the line falls to
                        ' Case Else.
                        strtemp = Trim(temp_str.Substring(0, temp_str.LastIndexOf(">") + 1))
                        Dim j2_str As String

                        ' The Hungarian and English forms of each label write to the same array.
                        ' For "<B>Lithology</B>: sandstone<br>", temp_str is 27 characters and
                        ' strtemp is 16, so Substring(16, 11) gives ": sandstone", which becomes
                        ' "sandstone".
                        Select Case strtemp
                            Case "<name>"
                                point_num = point_num + 1
                                ' ReDim Preserve keeps the values already stored for earlier
                                ' points.
                                ReDim Preserve pointname(point_num)
                                ' The value lies between the opening and closing tag. For
                                ' "<name>P12</name>", holvan1 is 9 and strtemp is "<name>", so
                                ' Substring(6, 9 - 6) gives "P12". The field branches below use
                                ' the same arithmetic. save kml escapes the name, so it is decoded.
                                pointname(point_num) = Net.WebUtility.HtmlDecode(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)))

                                ' Every array is grown to the same upper bound as pointname so
                                ' that one index addresses one point in all of them. Fields the
                                ' placemark never mentions stay Nothing.
                                ReDim Preserve northing(point_num)
                                ReDim Preserve easting(point_num)
                                ReDim Preserve personnel(point_num)
                                ReDim Preserve dat_time(point_num)
                                ' A fixed default is stored so that a point without a date line
                                ' still has a date string.
                                dat_time(point_num) = "2012.06.24. 01:30:00"

                                ReDim Preserve elev(point_num)
                                ReDim Preserve ocrtype(point_num)
                                ReDim Preserve importance(point_num)
                                ReDim Preserve loc(point_num)
                                ReDim Preserve litho(point_num)
                                ReDim Preserve idx(point_num)
                                ReDim Preserve strat(point_num)

                                ReDim Preserve measure(point_num)
                                ReDim Preserve fossil(point_num)
                                ReDim Preserve photo(point_num)
                                ReDim Preserve sample(point_num)
                                ReDim Preserve comment(point_num)
                                ReDim Preserve aliasz(point_num)
                                ReDim Preserve photo1_url(point_num)
                                ReDim Preserve photo1_url_original(point_num)
                            Case "<coordinates>"
                                ' A bare "<coordinates>" line with no value on it is skipped,
                                ' leaving the point's easting and northing as Nothing.
                                If Len(temp_str) > Len("<coordinates>") Then
                                    Dim tomb2() As String
                                    ' KML lists coordinates as longitude, latitude and an optional
                                    ' altitude. For "<coordinates>19.05,47.5,0</coordinates>", the
                                    ' split gives "19.05" as easting and "47.5" as northing, and
                                    ' the altitude is ignored.
                                    tomb2 = temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).Split(",")
                                    easting(point_num) = tomb2(0).Replace(vbLf, "")
                                    northing(point_num) = tomb2(1).Replace(vbLf, "")
                                End If
                            Case "<B>Leírók</B>"
                                ' Only the colon after the label is trimmed, so colons inside the
                                ' value stay.
                                personnel(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Personnel</B>"
                                personnel(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Observers</B>"
                                personnel(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Dátum</B>"
                                ' The date starts three characters after the label's last ">",
                                ' which skips the ">" and the two separator characters that follow
                                ' it. The length is shortened by the same two characters.
                                dat_time(point_num) = temp_str.Substring(temp_str.LastIndexOf(">") + 3, holvan1 - (Len(strtemp) + 2))
                            Case "<B>Date</B>"
                                dat_time(point_num) = temp_str.Substring(temp_str.LastIndexOf(">") + 3, holvan1 - (Len(strtemp) + 2))
                            Case "<B>Magasság</B>"
                                elev(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                                ' Every "m" is removed so that a unit suffix such as "350 m"
                                ' leaves just "350".
                                elev(point_num) = Trim(elev(point_num).Replace("m", ""))
                            Case "<B>Elevation</B>"
                                elev(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                                elev(point_num) = Trim(elev(point_num).Replace("m", ""))
                            Case "<B>Feltárás típusa</B>"
                                ocrtype(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Type of outcrop</B>"
                                ocrtype(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Jelentősség</B>"
                                importance(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Importance</B>"
                                importance(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Helyszín</B>"
                                loc(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Location</B>"
                                loc(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Litológia</B>"
                                litho(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Lithology</B>"
                                litho(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Rétegsor</B>"
                                strat(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Stratigraphy</B>"
                                strat(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Megjegyzés</B>"
                                comment(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Note</B>"
                                comment(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Alias</B>"
                                aliasz(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Mérések</B>"
                                measure(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Measurements</B>"
                                measure(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Fosszíliák</B>"
                                fossil(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Fossils</B>"
                                fossil(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Minták</B>"
                                sample(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Samples</B>"
                                sample(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Fotók</B>"
                                photo(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<B>Photos</B>"
                                photo(point_num) = Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp)).TrimStart(":"c))
                            Case "<photo1_url_adatok>"
                                ' The URL is HTML-decoded because it is stored escaped in the
                                ' file.
                                photo1_url_original(point_num) = Net.WebUtility.HtmlDecode(Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp))))
                            Case "<photo1_url_data>"
                                photo1_url_original(point_num) = Net.WebUtility.HtmlDecode(Trim(temp_str.Substring(temp_str.LastIndexOf(">") + 1, holvan1 - Len(strtemp))))
                            Case Else
                                Dim j3_str As String
                                ' Lines with no recognised tag are scanned for the formation label
                                ' at any position. holvan1 is reused here as the start of each
                                ' 13-character window.
                                If Len(temp_str) > 13 Then
                                    For holvan1 = 0 To Len(temp_str) - 13
                                        j2_str = temp_str.Substring(holvan1, 13)

                                        ' The first 11 characters of the window are compared. This
                                        ' matches the canonical "Képződmények:" that csere
                                        ' produces, and also "Formations:", which is exactly 11
                                        ' characters long.
                                        j3_str = j2_str.Substring(0, 11)
                                        If j3_str = "Képződménye" Then
                                            ' The value starts after the label (13 characters, or 11
                                            ' for "Formations:") and stops 4 characters before the
                                            ' end of temp_str.
                                            idx(point_num) = Trim(temp_str.Substring(holvan1 + 13, Len(temp_str) - 13 - holvan1 - 4))
                                        ElseIf j3_str = "Formations:" Then
                                            idx(point_num) = Trim(temp_str.Substring(holvan1 + 11, Len(temp_str) - 11 - holvan1 - 4))
                                        End If

                                    Next
                                End If
                        End Select
                        ' The inner loop moves forward one line at a time and never returns to the
                        ' outer index i.
                        idx2 = idx2 + 1
                    Loop Until j_str_end.EndsWith("</Placemark>") OrElse idx2 > mysplitarr_main.GetUpperBound(0)

                End If
            Next

            If point_num > -1 Then
                ' pointname has point_num + 1 entries, so each parsed point adds one combo box
                ' item, in file order.
                For j = 0 To pointname.GetLength(0) - 1
                    Cmbox_Fcode.Items.Add(pointname(j))
                Next
            End If

            ' sorok becomes the number of points read, which is 0 when the file had no name lines.
            sorok = point_num + 1
        End If


    End Sub

    ''' <summary>
    ''' Reads the whole file as one string. StreamReader detects a byte-order mark and otherwise
    ''' decodes the file as UTF-8. The reader is closed before the stream.
    ''' </summary>
    Public Function readmyfile(fname As String) As String
        Dim fs As New FileStream(fname, FileMode.Open, FileAccess.Read)
        Dim sr As New StreamReader(fs)
        readmyfile = sr.ReadToEnd
        sr.Close()
        fs.Close()
    End Function

    ''' <summary>
    ''' Rewrites known variant spellings of four labels to one canonical spelling, so Open_kml needs
    ''' only one Case per Hungarian label. szoveg is ByRef, so a variable passed in is changed as
    ''' well as returned. Open_kml passes a function result, so there it only returns the new text.
    ''' </summary>
    Function csere(ByRef szoveg As String) As String
        Dim i As Integer
        ' "Index:" is also mapped to the formation label, so such lines reach the same Case Else
        ' scan.
        Dim idx_ndx_syn() As String = {"Képződmények:", "Képzodmények:", "Kepzodmenyek:", "KĂ©pzĹ‘dmĂ©nyek:", "Index:"}
        Dim ler_syn() As String = {"Leírók", "Leirok", "LeĂ" & ChrW(173) & "rĂłk"}
        Dim jelent_syn() As String = {"Jelentőség", "Jelentősség", "Jelentosség", "Jelentoség", "Jelentoseg", "Jelentosseg", "Jelentõség", "Jelentõsség", "JelentĂµsĂ©g", "JelentĂµssĂ©g"}
        Dim megjegy_syn() As String = {"Megjegyzés", "Megjegyzes", "MegjegyzĂ©s", "Megjegyzés"}

        ' Each group is replaced in array order. A canonical spelling that appears again in its
        ' own list is replaced by itself, which changes nothing.
        For i = 0 To idx_ndx_syn.GetLength(0) - 1
            szoveg = szoveg.Replace(idx_ndx_syn(i), "Képződmények:")
        Next

        For i = 0 To ler_syn.GetLength(0) - 1
            szoveg = szoveg.Replace(ler_syn(i), "Leírók")
        Next

        For i = 0 To jelent_syn.GetLength(0) - 1
            szoveg = szoveg.Replace(jelent_syn(i), "Jelentősség")
        Next

        For i = 0 To megjegy_syn.GetLength(0) - 1
            szoveg = szoveg.Replace(megjegy_syn(i), "Megjegyzés")
        Next

        Return szoveg
    End Function

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        close_form_feedback()
    End Sub
    ''' <summary>
    ''' Yes saves and exits only when at least one point name is listed. If the list is empty, the
    ''' message is shown and the form stays open. No ends the program without saving. Cancel does
    ''' nothing.
    ''' </summary>
    Private Sub close_form_feedback()
        Dim ua As MsgBoxResult
        ua = MsgBox(msgname_askSave(language_ID), MsgBoxStyle.YesNoCancel)
        Select Case ua
            Case vbYes
                ' The point count is taken from the combo box items rather than from sorok.
                If Cmbox_Fcode.Items.Count <> 0 Then
                    save_kml()
                    Me.Close()
                    End
                Else
                    MsgBox(msgname_noPoints(language_ID))
                End If
            Case vbNo
                End
            Case vbCancel

        End Select
    End Sub

    ''' <summary>
    ''' Blanks the main point fields and resets the date picker to the current time. It then clears
    ''' the secondary lists and panels through clear_egyebek.
    ''' </summary>
    Private Sub clear_all()

        TxtB_Feltcode.Clear()
        Cmbox_Fcode.Text = Nothing
        TxtB_Leirok.Clear()
        TxtB_Latitude.Clear()
        TxtB_Longitude.Clear()
        TxtB_Elevation.Clear()
        Cmbox_Fjelleg.SelectedItem = Nothing
        TxtB_Helyzet.Clear()
        TxtB_Lito.Clear()
        TxtB_Kepzodm.Clear()
        DateTimePicker1.Value = Now()
        clear_egyebek()
    End Sub

    ''' <summary>
    ''' Empties the alias and note boxes, every list, and the picture, and also clears the
    ''' measurement, fossil and sample entry panels.
    ''' </summary>
    Private Sub clear_egyebek()
        TxtB_Alias.Clear()
        TxtB_Megj.Clear()
        ListB_Measures.Items.Clear()
        clear_stratPanel()
        clear_measurepanel()
        ListB_fossils.Items.Clear()
        clear_fossilpanel()
        ListB_Samples.Items.Clear()
        clear_samplepanel()
        ListB_photos.Items.Clear()
        ListB_photoUrl.Items.Clear()
        PictureBox1.Image = Nothing
    End Sub

    ''' <summary>
    ''' Clears the dip entry fields and the list selection, then disables GroupBox_Planes until it
    ''' is enabled again.
    ''' </summary>
    Public Sub clear_measurepanel()
        TxtB_Dip.Clear()
        TxtB_Dipdir.Clear()
        Cmbox_merkepz.SelectedItem = Nothing
        ListB_Measures.SelectedItem = Nothing
        GroupBox_Planes.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears the fossil entry fields and the list selection, then disables GroupBox_Fossils.
    ''' </summary>
    Public Sub clear_fossilpanel()
        TxtB_FossilName.Clear()
        Cmbox_Fslsamples.SelectedItem = Nothing
        Cmbox_foskepz.SelectedItem = Nothing
        ListB_fossils.SelectedItem = Nothing
        GroupBox_Fossils.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears the sample entry fields and the list selection. No group box is disabled here.
    ''' </summary>
    Public Sub clear_samplepanel()
        TxtB_SampleID.Clear()
        Cmbox_Sampcelja.SelectedItem = Nothing
        Cmbox_Sampkepz.SelectedItem = Nothing
        ListB_Samples.SelectedItem = Nothing
    End Sub

End Class
