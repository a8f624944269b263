' Exports the recorded field points to a KML file and drives the form's point-entry controls. Each
' point lives in parallel arrays indexed by row, and sorok counts the committed rows.
' Bttn_Hozzaad_Click grows every array so that index sorok exists. megvanemar then uses
' submit_point and terminatesub to decide whether that row is committed. save_kml walks rows 0 to
' sorok-1 and writes a Placemark with an HTML balloon for each named row, adding a thumbnail from
' ResizeImage when the photo file still exists. The text-change handlers pass box contents ByRef
' to two character filters, and the strat text is split into kepz to fill the strat lists.
Option Explicit On
Option Infer Off
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Imports System.IO
Imports System.Text


Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Writes the whole KML document in one pass: XML header, one shared style, one Placemark per
    ''' named row, then the closing tags. Nothing is written if the dialog is cancelled.
    ''' </summary>
    Private Sub save_kml()
        Dim mySaveDialog As New SaveFileDialog

        Dim fileName As String
        Dim myStreamWriter As StreamWriter

        ' If language_ID is neither 0 nor 1, no filter is set and the dialog shows every file
        ' type.
        Select Case language_ID
            Case 0
                mySaveDialog.Filter = "kml fájlok | *.kml"
            Case 1
                mySaveDialog.Filter = "kml files | *.kml"
        End Select

        Dim style_brarario10e_url As String

        If (mySaveDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            ' StreamWriter(path) creates or overwrites the file and writes UTF-8, which agrees
            ' with the encoding declared on the first line.
            myStreamWriter = New StreamWriter(mySaveDialog.FileName)

            fileName = System.IO.Path.GetFileName(mySaveDialog.FileName)
            myStreamWriter.WriteLine("<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>")

            myStreamWriter.WriteLine("<kml xmlns=" & Chr(34) & "http://www.opengis.net/kml/2.2" & Chr(34) & ">")
            myStreamWriter.WriteLine("<Document>")
            ' The file name is escaped because characters such as "&" or "<" in it would otherwise
            ' break the XML.
            myStreamWriter.WriteLine("    <name>" & Security.SecurityElement.Escape(fileName) & "</name>")
            ' Every Placemark points at this one style through its styleUrl "#brarario_10e_style",
            ' so the id here and the reference at the styleUrl line must match.
            myStreamWriter.WriteLine("    <Style id=" & Chr(34) & "brarario_10e_style" & Chr(34) & ">")
            myStreamWriter.WriteLine("        <BalloonStyle>")
            ' $[description] is KML's balloon substitution, so each balloon shows its Placemark's
            ' own description HTML.
            myStreamWriter.WriteLine("            <text><![CDATA[")
            myStreamWriter.WriteLine("              $[description]")
            myStreamWriter.WriteLine("            ]]></text>")
            myStreamWriter.WriteLine("        </BalloonStyle>")
            myStreamWriter.WriteLine("        <IconStyle>")
            ' KML colours are in aabbggrr order, so the icon and line are opaque red and the
            ' polygon colour is opaque blue, with fill switched off.
            myStreamWriter.WriteLine("            <color>ff0000ff</color>")
            myStreamWriter.WriteLine("            <scale>0.5</scale>")
            myStreamWriter.WriteLine("            <Icon>")
            myStreamWriter.WriteLine("                <href>http://maps.google.com/mapfiles/kml/shapes/placemark_square.png</href>")
            myStreamWriter.WriteLine("            </Icon>")
            ' Fraction units of 0.5 and 0.5 anchor the square icon at its centre on the point.
            myStreamWriter.WriteLine("            <hotSpot x=" & Chr(34) & "0.5" & Chr(34) & " y=" & Chr(34) & "0.5" & Chr(34) & " xunits=" & Chr(34) & "fraction" & Chr(34) & " yunits=" & Chr(34) & "fraction" & Chr(34) & "/>")
            myStreamWriter.WriteLine("        </IconStyle>")
            myStreamWriter.WriteLine("        <LineStyle>")
            myStreamWriter.WriteLine("            <color>ff0000ff</color>")
            myStreamWriter.WriteLine("            <width>1</width>")
            myStreamWriter.WriteLine("        </LineStyle>")
            myStreamWriter.WriteLine("        <PolyStyle>")
            myStreamWriter.WriteLine("            <color>ffff0000</color>")
            myStreamWriter.WriteLine("            <fill>0</fill>")
            myStreamWriter.WriteLine("        </PolyStyle>")
            myStreamWriter.WriteLine("    </Style>")

            Dim photo1_name As String
            Dim destinationFile As String
            Dim Image1 As System.Drawing.Image
            Dim reduced_image1 As Image
            Dim size1 As Size
            Dim i As Int32

            ' Only rows 0 to sorok-1 are written, so the spare slot left at index sorok by
            ' Bttn_Hozzaad_Click never reaches the file.
            For i = 0 To sorok - 1
                style_brarario10e_url = "            <styleUrl>#brarario_10e_style</styleUrl>"
                ' A row with an empty point name produces no Placemark at all, not even
                ' coordinates.
                If (Len(pointname(i)) <> 0) Then
                    myStreamWriter.WriteLine("    <Placemark>")
                    myStreamWriter.WriteLine("        <name>" & Security.SecurityElement.Escape(pointname(i)) & "</name>")
                    myStreamWriter.WriteLine("        <visibility>1</visibility>")
                    ' The description is wrapped in CDATA so its HTML tags pass through as text.
                    ' Labels come from the language tables indexed by language_ID.
                    myStreamWriter.WriteLine("        <description><![CDATA[<B>" & varname_pointID(language_ID) & "</B> : <font color=" & Chr(34) & "red" & Chr(34) & ">" & pointname(i) & "</font><br>")
                    myStreamWriter.WriteLine("<hr>")
                    myStreamWriter.WriteLine("<table border=" & 0 & " padding=" & 1 & ">")
                    myStreamWriter.WriteLine("<tr><td><B>" & varname_formName(language_ID) & ": " & idx(i) & "</B><BR>")
                    myStreamWriter.WriteLine("<B>" & varname_persList(language_ID) & "</B>: " & personnel(i) & "<BR>")
                    myStreamWriter.WriteLine("<B>" & varname_dateName(language_ID) & "</B>: " & dat_time(i) & "<BR>")
                    myStreamWriter.WriteLine("<B>" & varname_elevName(language_ID) & "</B>: " & elev(i) & "<BR>")
                    myStreamWriter.WriteLine("<B>" & varname_typeName(language_ID) & "</B>: " & ocrtype(i) & "<BR>")
                    myStreamWriter.WriteLine("<B>" & varname_impName(language_ID) & "</B>: " & importance(i) & "<BR>")
                    myStreamWriter.WriteLine("<B>" & varname_locName(language_ID) & "</B>: " & loc(i) & "<BR>")
                    myStreamWriter.WriteLine("</td>")

                    ' A photo that is no longer at its recorded path gets no thumbnail.
                    If (Len(photo1_url(i)) = 0) OrElse Not File.Exists(photo1_url(i)) Then
                        myStreamWriter.WriteLine("<td></td></tr>")
                    Else

                        ' Image.FromFile keeps the photo file open until Dispose is called after
                        ' the thumbnail line is written.
                        Image1 = Image.FromFile(photo1_url(i))

                        ' The 256x192 box is the limit for the thumbnail. ResizeImage keeps the
                        ' aspect ratio, so only one side may reach it.
                        size1 = New Size(256, 192)
                        reduced_image1 = ResizeImage(Image1, size1, True)

                        ' The "reduced" folder is created only on the first photo and is reused
                        ' for every later row and export.
                        If Not (Directory.Exists(Path.Combine(Path.GetDirectoryName(mySaveDialog.FileName), "reduced"))) Then
                            Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(mySaveDialog.FileName), "reduced"))
                        End If

                        ' The thumbnail goes in a "reduced" folder next to the KML file, under the
                        ' photo's file name.
                        photo1_name = Path.GetFileName(photo1_url(i))

                        destinationFile = Path.Combine(Path.GetDirectoryName(mySaveDialog.FileName), "reduced", photo1_name)
                        ' Replace is case-sensitive and acts only on ".jpg". Any other name is
                        ' saved unchanged in the reduced folder. The same expression is used for
                        ' the img src, so the link and the saved file always agree.
                        reduced_image1.Save(Replace(destinationFile, ".jpg", "_reduced.jpg"))

                        myStreamWriter.WriteLine("<td><a href=" & Chr(34) & photo1_url(i) & Chr(34) & "><img width=" & Chr(34) & "256" & Chr(34) & " src=" & Chr(34) & "file:///" & Replace(destinationFile, ".jpg", "_reduced.jpg") & Chr(34) & " /></td></tr>")
                        Image1.Dispose()
                        reduced_image1.Dispose()

                    End If

                    myStreamWriter.WriteLine("</table>")
                    myStreamWriter.WriteLine("<hr>")

                    myStreamWriter.WriteLine("<B>" & varname_litoName(language_ID) & "</B>: " & litho(i) & "<BR>")
                    myStreamWriter.WriteLine("<B>" & varname_stratName(language_ID) & "</B>: " & strat(i) & "<BR>")
                    ' Litho and strat are always written. The fields below appear only when they
                    ' hold text.
                    If (Len(measure(i)) <> 0) Then
                        myStreamWriter.WriteLine("<B>" & varname_measName(language_ID) & "</B>: " & measure(i) & "<BR>")
                    End If
                    If (Len(fossil(i)) <> 0) Then
                        myStreamWriter.WriteLine("<B>" & varname_fossName(language_ID) & "</B>: " & fossil(i) & "<BR>")
                    End If
                    If (Len(photo(i)) <> 0) Then
                        myStreamWriter.WriteLine("<B>" & varname_photoName(language_ID) & "</B>: " & photo(i) & "<BR>")
                    End If
                    If (Len(sample(i)) <> 0) Then
                        myStreamWriter.WriteLine("<B>" & varname_sampName(language_ID) & "</B>: " & sample(i) & "<BR>")
                    End If
                    If (Len(comment(i)) <> 0) Then
                        myStreamWriter.WriteLine("<B>" & varname_noteName(language_ID) & "</B>: " & comment(i) & "<BR>")
                    End If
                    If (Len(aliasz(i)) <> 0) Then
                        myStreamWriter.WriteLine("<B>" & varname_aliasName(language_ID) & "</B>: " & aliasz(i) & "<BR>")
                    End If

                    myStreamWriter.WriteLine("]]></description>")
                    myStreamWriter.WriteLine(style_brarario10e_url)
                    myStreamWriter.WriteLine("            <Point>")
                    myStreamWriter.WriteLine("                <extrude>1</extrude>")
                    myStreamWriter.WriteLine("                <altitudeMode>relativeToGround</altitudeMode>")
                    ' KML coordinates are longitude, latitude, altitude, so easting goes first and
                    ' northing second. The 50 is height relative to the ground, and extrude draws
                    ' a line from the point down to the ground.
                    myStreamWriter.WriteLine("                <coordinates>" & easting(i) & "," & northing(i) & ",50</coordinates>")
                    myStreamWriter.WriteLine("            </Point>")

                    If (Len(photo1_url_original(i)) <> 0) Then
                        ' The element name is a translated label, so it has to be a valid XML name
                        ' in every language. The value is escaped, so "&" stays text; open kml
                        ' decodes it, as it does the name.
                        myStreamWriter.WriteLine("<" & varname_urlName(language_ID) & ">" & Security.SecurityElement.Escape(photo1_url_original(i)) & "</" & varname_urlName(language_ID) & ">")
                    End If

                    myStreamWriter.WriteLine("    </Placemark>")
                End If

            Next
            ' The closing tags are written after the loop, so an export with no named rows still
            ' produces a valid, empty Document.
            myStreamWriter.WriteLine("</Document>")
            myStreamWriter.WriteLine("</kml>")
            myStreamWriter.WriteLine(" ")
            ' Flush and Close push the buffered text to disk and release the file. Without them
            ' the end of the document could be lost.
            myStreamWriter.Flush()
            myStreamWriter.Close()

        End If

    End Sub
    ''' <summary>
    ''' Scales an image into a box. With preserveAspectRatio on, both sides are multiplied by the
    ''' smaller of the two ratios. For example, 800x1200 into 256x192 gives ratios 0.32 and 0.16, so
    ''' the result is 128x192. With it off, the image is stretched to exactly the given size.
    ''' </summary>
    Public Shared Function ResizeImage(image As Image, _
                                       size As Size, _
                                       Optional preserveAspectRatio As Boolean = True) As Image

        Dim newWidth As Integer
        Dim newHeight As Integer

        If (preserveAspectRatio) Then

            Dim originalWidth As Integer = image.Width

            Dim originalHeight As Integer = image.Height

            Dim percentWidth As Single = CSng(size.Width) / CSng(originalWidth)

            Dim percentHeight As Single = CSng(size.Height) / CSng(originalHeight)

            ' Taking the smaller ratio makes sure neither side goes past the box. For 1024x768
            ' both ratios are 0.25, giving exactly 256x192.
            Dim percent As Single = If(percentHeight < percentWidth, percentHeight, percentWidth)

            newWidth = CInt(originalWidth * percent)

            newHeight = CInt(originalHeight * percent)

        Else
            newWidth = size.Width
            newHeight = size.Height
        End If

        ' The returned Bitmap is new and belongs to the caller, which must dispose it; save_kml
        ' does so once it is saved.
        Dim newImage As Image = New Bitmap(newWidth, newHeight)

        Using graphicsHandle As Graphics = Graphics.FromImage(newImage)

            ' HighQualityBicubic keeps the reduced thumbnail smooth instead of blocky.
            graphicsHandle.InterpolationMode = InterpolationMode.HighQualityBicubic
            graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)

        End Using

        Return newImage
    End Function

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Call save_kml()

    End Sub

    Private Sub Bttn_Hozzaad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bttn_Hozzaad.Click
        ' The upper bound sorok gives sorok+1 elements, so submit_point can write the new row at
        ' index sorok. After a refusal, the next click redims to the same size and that slot is
        ' used again.
        ReDim Preserve northing(sorok)
        ReDim Preserve easting(sorok)
        ReDim Preserve elev(sorok)
        ReDim Preserve personnel(sorok)
        ReDim Preserve dat_time(sorok)

        ReDim Preserve ocrtype(sorok)
        ReDim Preserve importance(sorok)
        ReDim Preserve loc(sorok)
        ReDim Preserve litho(sorok)

        ReDim Preserve idx(sorok)
        ReDim Preserve strat(sorok)
        ReDim Preserve measure(sorok)
        ReDim Preserve fossil(sorok)
        ReDim Preserve photo(sorok)
        ReDim Preserve sample(sorok)
        ReDim Preserve comment(sorok)
        ReDim Preserve aliasz(sorok)
        ReDim Preserve photo1_url(sorok)
        ReDim Preserve photo1_url_original(sorok)
        ReDim Preserve pointname(sorok)

        Call megvanemar()

        ' Only a committed new point raises sorok. Overwrites, refusals, an empty code and a
        ' cancelled dialog all leave the count and the form fields as they were.
        If terminatesub = False Then
            sorok = sorok + 1
        Else
            Exit Sub
        End If
        ' The point counter label is refreshed only after a row has been added.
        Label_Pszam.Text = lblname_pointNo(language_ID) & ": " & sorok
        Call clear_egyebek()

    End Sub

    ''' <summary>
    ''' Decides whether the code typed in TxtB_Feltcode becomes a new row, overwrites an existing
    ''' one, or is dropped. It reports the outcome through terminatesub, where False means a new row
    ''' was committed at index sorok.
    ''' </summary>
    Private Sub megvanemar()
        Dim cpsz As String = TxtB_Feltcode.Text
        ' tmpMsgBox stays 0 unless the duplicate dialog is shown, and 0 matches none of the cases
        ' in the Select below.
        Dim tmpMsgBox As MsgBoxResult

        If TxtB_Feltcode.Text <> "" Then

            ' Cmbox_Fcode holds point codes in row order. FindStringExact's index is later used as
            ' a row index, so codes must be added and removed in step with rows.
            If Cmbox_Fcode.FindStringExact(cpsz) = -1 Then

                Cmbox_Fcode.Items.Add(TxtB_Feltcode.Text)
                TxtB_Feltcode.BackColor = System.Drawing.Color.White
                terminatesub = False
                Call submit_point(sorok)
                ' A refused point stores no name, so its code is taken off the list again and the
                ' row count does not grow.
                If pointname(sorok) <> TxtB_Feltcode.Text Then
                    Cmbox_Fcode.Items.Remove(cpsz)
                    terminatesub = True
                End If
            Else
                ' A code already in the list is not added again. The user chooses between
                ' overwriting the existing row, marking the box yellow, or cancelling.
                tmpMsgBox = MsgBox(msgname_doublePoints(language_ID), MsgBoxStyle.YesNoCancel)
            End If
        Else
            terminatesub = True
        End If

        Dim Selected As Int32

        Select Case tmpMsgBox
            Case vbYes
                ' Yes rewrites the row whose code matches. terminatesub is True, so no new row is
                ' counted.
                Selected = Cmbox_Fcode.FindStringExact(cpsz)

                Call submit_point(Selected)
                terminatesub = True
            Case vbNo
                TxtB_Feltcode.BackColor = System.Drawing.Color.Yellow
                terminatesub = True
            Case vbCancel
                terminatesub = True
        End Select
    End Sub

    ''' <summary>
    ''' Builds the kepz list from the semicolon-separated strat text. For "a;b;c", the split at the
    ''' second ";" is of "a;b;", giving "a", "b" and an empty entry. Text after the last ";", here
    ''' "c", is not included.
    ''' </summary>
    Private Sub TxtB_Kepzodm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtB_Kepzodm.TextChanged
        Dim i As Int32
        Dim letter As Char
        Dim word As String = ""
        Dim j As Int32 = 0
        Dim end1 As Boolean = False

        TxtB_Kepzodm.BackColor = System.Drawing.Color.White  ''Clearing TxtB_Kepzodm errors

        For i = 0 To (TxtB_Kepzodm.Text.Length - 1)
            letter = TxtB_Kepzodm.Text.Chars(i)
            word = word + CStr(letter)
            ' The whole box text is passed ByRef. VB copies a ByRef property argument back, so any
            ' forbidden character in the box is replaced with "@".
            Call characters_valid(TxtB_Kepzodm.Text)

            If Asc(letter) = 59 Then ';
                kepz = word.Split(CChar(";"))
                end1 = True
            End If
        Next i

        ' With no ";" at all, the whole text becomes the single strat entry.
        If end1 = False Then
            ReDim kepz(0)
            kepz(0) = TxtB_Kepzodm.Text
        End If

        Call rtgpanels_listupdate()
        ' The strat label is reset to its empty form whenever the strat list is rebuilt.
        Label_rtgstring.Text = "" & varname_stratName(language_ID) & ": "
    End Sub

    ''' <summary>
    ''' Puts every non-empty kepz entry, trimmed, into the strat list and the sample, measurement
    ''' and fossil combo boxes, so all four always hold the same names in the same order.
    ''' </summary>
    Private Sub rtgpanels_listupdate()
        Dim j As Int32

        ListB_rtg.Items.Clear()
        Cmbox_Sampkepz.Items.Clear()
        Cmbox_merkepz.Items.Clear()
        Cmbox_foskepz.Items.Clear()

        For j = 0 To kepz.GetLength(0) - 1
            If kepz(j) <> "" Then
                ListB_rtg.Items.Add(Trim(kepz(j)))
                Cmbox_Sampkepz.Items.Add(Trim(kepz(j)))
                Cmbox_merkepz.Items.Add(Trim(kepz(j)))
                Cmbox_foskepz.Items.Add(Trim(kepz(j)))
            End If
        Next j

    End Sub

    ''' <summary>
    ''' Replaces every character outside the allowed set with "@" and shows one message per
    ''' offending position. Because text is ByRef, the caller's variable or property receives the
    ''' cleaned text.
    ''' </summary>
    Public Function characters_valid(ByRef text As String) As String
        Dim j As Int32
        Dim letter As Char

        ' The loop bound is set once. Each replacement swaps one character for one "@", so the
        ' length never changes and Chars(j) stays in range.
        For j = 0 To text.Length - 1
            letter = text.Chars(j)
            'Only one of these should run
            '1
            If Asc(letter) >= 123 And Asc(letter) <= 126 Then
                text = text.Replace(CStr(letter), "@")
                MsgBox(msgname_the(language_ID) & letter & msgname_invalidChar1(language_ID))
                '2
            ElseIf Asc(letter) = 92 Then
                text = text.Replace(CStr(letter), "@")
                MsgBox(msgname_the(language_ID) & letter & msgname_invalidChar1(language_ID))
                '3
            ElseIf Asc(letter) >= 60 And Asc(letter) <= 62 Then
                text = text.Replace(CStr(letter), "@")
                MsgBox(msgname_the(language_ID) & letter & msgname_invalidChar1(language_ID))
                '4
            ElseIf Asc(letter) = 47 Then
                text = text.Replace(CStr(letter), "@")
                MsgBox(msgname_the(language_ID) & letter & msgname_invalidChar1(language_ID))
                '5
            ElseIf Asc(letter) = 35 Then
                text = text.Replace(CStr(letter), "@")
                MsgBox(msgname_the(language_ID) & letter & msgname_invalidChar1(language_ID))
                '6
            ElseIf Asc(letter) = 35 Then
                text = text.Replace(CStr(letter), "@")
                MsgBox(msgname_the(language_ID) & letter & msgname_invalidChar1(language_ID))
                '7  ''Forbidden symbols
            ElseIf Asc(letter) >= 9 And Asc(letter) <= 15 Then
                text = text.Replace(CStr(letter), "@")
                MsgBox(msgname_invalidChar2(language_ID))
            End If
        Next j
        Return text
    End Function

    ''' <summary>
    ''' A looser filter for free-text fields: only &lt;, = and &gt; and the control codes 9 to 15
    ''' are replaced with "@".
    ''' </summary>
    Public Function characters_valid_litho(ByRef text As String) As String
        Dim j As Int32
        Dim letter As Char

        For j = 0 To text.Length - 1
            letter = text.Chars(j)
            'Only one of these should run
            '1
            If Asc(letter) > 59 And Asc(letter) < 63 Then
                text = text.Replace(CStr(letter), "@")
                MsgBox(msgname_the(language_ID) & letter & msgname_invalidChar1(language_ID))
                '7  ''Forbidden symbols
            ElseIf Asc(letter) >= 9 And Asc(letter) <= 15 Then
                text = text.Replace(CStr(letter), "@")
                MsgBox(msgname_invalidChar2(language_ID))
            End If
        Next j
        Return text
    End Function

    ''' <summary>
    ''' Passing the Text property ByRef writes the filtered text back into the box.
    ''' </summary>
    Private Sub TxtB_Feltcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtB_Feltcode.TextChanged
        Call characters_valid(TxtB_Feltcode.Text)
    End Sub

    Private Sub TxtB_Leirok_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtB_Leirok.TextChanged
        Call characters_valid_litho(TxtB_Leirok.Text)
    End Sub

    Private Sub TxtB_Helyzet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtB_Helyzet.TextChanged
        Call characters_valid_litho(TxtB_Helyzet.Text)
    End Sub

    Private Sub TxtB_Lito_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtB_Lito.TextChanged
        Call characters_valid_litho(TxtB_Lito.Text)
    End Sub

    Private Sub TxtB_Megj_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtB_Megj.TextChanged
        Call characters_valid_litho(TxtB_Megj.Text)
    End Sub

    Private Sub TxtB_Alias_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtB_Alias.TextChanged
        Call characters_valid_litho(TxtB_Alias.Text)
    End Sub

    ''' <summary>
    ''' Fills ListB_rtgref with every strat name except the one selected, so a strat cannot be
    ''' related to itself.
    ''' </summary>
    Private Sub ListB_rtg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListB_rtg.SelectedIndexChanged
        Dim j As Int32
        Label_rtgselected.Text = lblname_selform(language_ID) & " (" & ListB_rtg.SelectedItem & ")"
        ListB_rtgref.Items.Clear()

        For j = 0 To ListB_rtg.Items.Count - 1
            If ListB_rtg.SelectedIndex <> j Then
                ListB_rtgref.Items.Add(ListB_rtg.Items(j))
            End If
        Next j

        ' With at least one other strat, the first reference and the first relation type are
        ' preselected. Otherwise the relation type is cleared.
        If ListB_rtg.Items.Count > 1 Then
            ListB_rtgref.SelectedIndex = 0
            Cmbox_Rtgreftipus.SelectedIndex = 0
        Else
            Cmbox_Rtgreftipus.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Returns the strat panel labels and reference list to their empty state without touching kepz
    ''' or ListB_rtg.
    ''' </summary>
    Private Sub clear_stratPanel()
        Label_rtgstring.Text = varname_stratName(language_ID) & ":"
        Label_rtgselected.Text = lblname_selform(language_ID) & " ()"

        ListB_rtgref.Items.Clear()
        Cmbox_Rtgreftipus.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Clicking the strat tab clears any half-finished relation choice.
    ''' </summary>
    Private Sub TabPage_Rtg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage_Rtg.Click
        Call clear_stratPanel()
    End Sub

End Class
