Imports System.Reflection

''' <summary>
''' Answers the program's own modal dialogs as a user would: a file dialog gets the path typed into
''' its file-name box and its Open or Save button clicked; a message box, or a file dialog given
''' "Cancel", gets the named button clicked. The answers are given in order, one per dialog. A
''' dialog that comes up with no answer left is noted in Unexpected and cancelled after a second,
''' so that a test fails instead of waiting for ever.
''' </summary>
Public Class ModalAnswers
    Implements IDisposable

    Private ReadOnly answers As New Queue(Of String)
    Private ReadOnly timer As New Timer With {.Interval = 50}
    Private waited As Integer
    ''' <summary>The text of every message box that was answered.</summary>
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Unexpected As New List(Of String)

    Public Sub New()
        AddHandler timer.Tick, AddressOf AnswerDialog
        timer.Start()
    End Sub

    Public Sub Expect(answerList As String())
        For Each answer In answerList
            answers.Enqueue(answer)
        Next
    End Sub

    Public ReadOnly Property Pending As Integer
        Get
            Return answers.Count
        End Get
    End Property

    Private Sub AnswerDialog(sender As Object, e As EventArgs)
        For Each dialog As Form In Application.OpenForms
            If Not dialog.Modal OrElse Not dialog.Visible Then Continue For
            Dim buttons = Controls(Of Button)(dialog)
            Dim fileName = Controls(Of ComboBox)(dialog).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim message = If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog)))
            If answers.Count = 0 Then
                waited += 1
                If waited < 20 Then Return
                waited = 0
                Unexpected.Add(message)
                Dim cancel = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Cancel")
                If cancel Is Nothing Then cancel = buttons.First()
                cancel.PerformClick()
                Return
            End If
            Dim named = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = answers.Peek())
            If named Is Nothing AndAlso fileName IsNot Nothing Then
                fileName.Text = answers.Dequeue()
                named = buttons.First(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save")
            ElseIf named IsNot Nothing Then
                answers.Dequeue()
                If fileName Is Nothing Then Messages.Add(message)
            Else
                Return
            End If
            named.PerformClick()
            Return
        Next
    End Sub

    Private Shared Function Controls(Of T As Control)(parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(DirectCast(child, T))
            found.AddRange(Controls(Of T)(child))
        Next
        Return found
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
