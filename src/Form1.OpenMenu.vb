' Clicking the Open menu item does nothing itself but call Open_kml, passing no arguments.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click



        Open_kml()


    End Sub


End Class
