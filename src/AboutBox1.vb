''' <summary>
''' Fills its labels from the application's assembly information when loaded, and closes when OK is
''' clicked.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label_Title.Text = My.Application.Info.Title
        Label_Version.Text = "Version " & My.Application.Info.Version.ToString(2)
        Label_Description.Text = My.Application.Info.Description
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
