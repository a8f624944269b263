<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "Geonucleus 1.0 - field notebook for geological outcrops" & vbCrLf & vbCrLf & _
            "Main window" & vbCrLf & _
            "Outcrop ID, Observers, Date, Latitude, Longitude, Elevation (asl m), Type of outcrop, Importance, Location, Lithological description and Formations describe one point. Separate the formations with ; (for example Limestone;Marl;). Add/Update point stores the point; an existing ID asks whether to overwrite it. Choosing a point in the list at the top fills the fields with its values again." & vbCrLf & vbCrLf & _
            "Tabs" & vbCrLf & _
            "Stratigraphy: a formation, the contact type, then Submit - this builds the sequence." & vbCrLf & _
            "Measurements: dip direction (0-360 or N, S, E, W), dip (-90 to 90), object of measurement and formation, then Add. The details of the selected measurement (size, observations, geometry, pitches, note) are stored with OK." & vbCrLf & _
            "Fossils: a name or a pick from the list, the formation, Add; the details with OK." & vbCrLf & _
            "Photos: add image files or an image from a URL; Delete removes the selected one." & vbCrLf & _
            "Samples: sample ID, what it was collected for, the formation, then Add." & vbCrLf & _
            "Notes: a note and an alias." & vbCrLf & vbCrLf & _
            "Menus" & vbCrLf & _
            "File: open kml, save kml, import (gpx file, text tab), export (text tab, AscII report, kml (Global Mapper), database tabs: Measures, Fossils, Samples), exit." & vbCrLf & _
            "Edit: clear - empties the fields, delete all - deletes every point, delete selected - deletes the chosen point." & vbCrLf & _
            "Tools: language - English or Hungarian." & vbCrLf & _
            "Help: Geonucleus - this window, About - the program's details."
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 460)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Form3"
        Me.Text = "Geonucleus - help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
