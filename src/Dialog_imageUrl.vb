Public Class Dialog_imageUrl
    Public urlimg As Image
    Public rootfolder As Environment.SpecialFolder



    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' An address that cannot be read as an image is reported, and the dialog stays open.
        urlimg = download_image()
        If urlimg Is Nothing Then Exit Sub


        ' Title is the text after the last "/" of the address without its query, fragment and
        ' closing "/", so "a/b/cat.jpg?s=1" gives "cat.jpg" and "a/b/" gives "b"; with no "/" the
        ' whole text is used.
        Dim title As String = TextBox1.Text.Split("?"c, "#"c)(0).TrimEnd("/"c)
        title = title.Substring(title.LastIndexOf("/") + 1)

        Dim path As String = TextBox1.Text

        If Form1.openedfile = True Then
            If IO.Directory.Exists(IO.Path.Combine(Form1.filepath, "download")) = False Then
                IO.Directory.CreateDirectory(IO.Path.Combine(Form1.filepath, "download"))
            End If
            path = IO.Path.Combine(Form1.filepath, "download", title)

            urlimg.Save(path)
        Else
            Dim fbd As FolderBrowserDialog = New FolderBrowserDialog()
            fbd.ShowNewFolderButton = True


            If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then

                path = IO.Path.Combine(fbd.SelectedPath, title)
                urlimg.Save(path)
                ' This is the dialog's root folder, not the folder the user picked.
                rootfolder = fbd.RootFolder
            End If

        End If

        Form1.ListB_photos.Items.Add(title)
        ' Both lists grow together so an index in one matches the other. If the folder dialog was
        ' cancelled, path is still the typed address.
        Form1.ListB_photoUrl.Items.Add(path)
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button_testImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_testImage.Click
        ' Blank or whitespace-only text skips the download and leaves the preview unchanged.
        ' An address that cannot be read as an image is reported, and the preview stays as it was.
        If TextBox1.Text.Trim <> "" Then
            Dim preview As Image = PictureBox1.Image
            Dim downloaded As Image = download_image()
            If downloaded IsNot Nothing Then
                PictureBox1.Image = downloaded
                If preview IsNot Nothing Then preview.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Downloads the address in TextBox1 as an image. An address that cannot be read as one is
    ''' reported and gives Nothing. Image.FromStream checks the data as it reads it, also under
    ''' Mono, where New Bitmap takes any data and fails only when the image is used.
    ''' </summary>
    Private Function download_image() As Image
        Dim bytes As Byte()
        Dim myWebClient As Net.WebClient = New Net.WebClient()
        Try
            bytes = myWebClient.DownloadData(TextBox1.Text)
            Dim memStream As IO.MemoryStream = New IO.MemoryStream(bytes)
            Return Image.FromStream(memStream)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        Finally
            myWebClient.Dispose()
        End Try
    End Function

    Private Sub Dialog_imageUrl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
