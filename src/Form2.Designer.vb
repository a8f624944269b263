<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.TextBox1.Text = "Geonucleus 1.0 - terepi jegyzőkönyv geológiai feltárásokhoz" & vbCrLf & vbCrLf & _
            "Főablak" & vbCrLf & _
            "A Feltárás kód, Leírók, Dátum, Latitude (szélesség), Longitude (hosszúság), Magasság (tszf m), Feltárás jellege, Feltárás jelentőssége, Feltárás helyzete, Litológiai megfigyelések és Képződmények mezők egy pontot írnak le. A képződményeket ; jellel válaszd el (például Mészkő;Márga;). A Hozzáad/Frissít gomb rögzíti a pontot; létező kódnál rákérdez a felülírásra. A felső listában választott pont adatai visszakerülnek a mezőkbe." & vbCrLf & vbCrLf & _
            "Fülek" & vbCrLf & _
            "Rétegsor: képződmény, a kapcsolat típusa, majd Rögzít - így épül a rétegsor." & vbCrLf & _
            "Mérések: dőlésirány (0-360 vagy É, D, K, NY), dőlésszög (-90 és 90 között), mért objektum és képződmény, majd Felvesz. A kijelölt mérés jellemzői (méret, megfigyelések, geometria, vetőkarc, megjegyzés) OK-val rögzülnek." & vbCrLf & _
            "Fosszíliák: név vagy választás a listából, képződmény, Felvesz; a jellemzők OK-val." & vbCrLf & _
            "Fotók: képfájlok felvétele vagy kép URL-ről; a Töröl a kijelöltet veszi ki." & vbCrLf & _
            "Minták: minta azonosító, mintavétel célja, képződmény, majd Felvesz." & vbCrLf & _
            "Megjegyzés: megjegyzés és alias." & vbCrLf & vbCrLf & _
            "Menük" & vbCrLf & _
            "File: open kml, save kml, import (gpx file, text tab), export (text tab, AscII report, kml (Global Mapper), database tabs: Measures, Fossils, Samples), exit." & vbCrLf & _
            "Edit: clear - a mezők ürítése, delete all - minden pont törlése, delete selected - a kiválasztott pont törlése." & vbCrLf & _
            "Tools: language - English vagy Hungarian." & vbCrLf & _
            "Help: Geonucleus - ez az ablak, About - a program adatai."
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 460)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Form2"
        Me.Text = "Geonucleus - súgó"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
