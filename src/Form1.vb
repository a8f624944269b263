' Declares part of the main form, a Windows Forms window with controls for fossil details, plane
' notes, language and export menus. It also holds public array fields that other code can read and
' fill. Because the class is partial and inherits Form, these members combine with the rest of
' Form1 into a single form type.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and the
    ''' fields are Friend so code anywhere in the same assembly can reach them.
    ''' </summary>
    Friend WithEvents Button_PitchToList As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Fossils As System.Windows.Forms.GroupBox
    Friend WithEvents Button_FossilUpdate As System.Windows.Forms.Button
    Friend WithEvents ComboBox_FossilCondition As System.Windows.Forms.ComboBox
    Friend WithEvents Label_FossilCondi As System.Windows.Forms.Label
    Friend WithEvents Label_FossilSize As System.Windows.Forms.Label
    Friend WithEvents TextBox_FossilSize As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_FossilUnsure As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_FossilSure As System.Windows.Forms.RadioButton
    Friend WithEvents TextTabImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox_PitchDip As System.Windows.Forms.ComboBox
    Friend WithEvents Label_PlaneNotes As System.Windows.Forms.Label
    Friend WithEvents TextBox_planeNotes As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_fossilNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label_fossilNotes As System.Windows.Forms.Label
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HungarianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bttn_photoUrl_to_list As System.Windows.Forms.Button
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KmlGlobalMapperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeasuresAsTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeasuresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FossilsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SamplesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem


    ''' <summary>
    ''' Declared without bounds, each array is Nothing until it is sized with ReDim or assigned, so
    ''' indexing one before that throws.
    ''' </summary>
    Public pointname() As String
    Public northing() As String
    Public easting() As String
    Public personnel() As String
    ''' <summary>
    ''' Only this array is typed as Date; coordinates, elevation and the other values are kept as
    ''' text, so any arithmetic on them needs conversion first.
    ''' </summary>
    Public dat_time() As Date
    Public elev() As String
    Public ocrtype() As String
    Public importance() As String
    Public loc() As String
    Public litho() As String
    Public idx() As String
    Public strat() As String
    Public measure() As String
    Public fossil() As String
    Public photo() As String
    Public sample() As String
    Public comment() As String
    Public aliasz() As String
    Public photo1_url() As String
    Public photo1_url_original() As String

    Public filepath As String
    ''' <summary>
    ''' A class-level Boolean that starts as False.
    ''' </summary>
    Private terminatesub As Boolean
    ''' <summary>
    ''' Dim at class level makes this field Private, like terminatesub.
    ''' </summary>
    Dim kepz() As String

End Class
