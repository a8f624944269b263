Imports Geonucleus.My

Public Class HelpTests
    Inherits FormTest

    <Fact>
    Public Sub HelpOpensInTheChosenLanguage()
        ' With Hungarian as the default, the help menu opens Form2, and Form3 once English has
        ' been chosen.
        F.GeonucleusToolStripMenuItem.PerformClick()
        Assert.True(MyProject.Forms.Form2.Visible)
        Assert.Contains("Feltárás kód", MyProject.Forms.Form2.TextBox1.Text)

        F.EnglishToolStripMenuItem.PerformClick()
        F.GeonucleusToolStripMenuItem.PerformClick()
        Assert.True(MyProject.Forms.Form3.Visible)
        Assert.Contains("Outcrop ID", MyProject.Forms.Form3.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndOkClosesIt()
        F.AboutToolStripMenuItem.PerformClick()
        Dim about = MyProject.Forms.AboutBox1
        Assert.True(about.Visible)
        Assert.Equal("Version 1.0", about.Label_Version.Text)
        Assert.Equal("Field notebook for geological outcrop points", about.Label_Description.Text)
        Assert.Equal("Geonucleus", about.Label_Title.Text)
        about.OK_Button.PerformClick()
        ' OK disposes the about box instead of only hiding it.
        Assert.True(about.IsDisposed)
    End Sub
End Class
