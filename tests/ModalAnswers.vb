Imports System.Reflection

''' <summary>
''' Answers the program's own modal dialogs as a user would: a file dialog gets the path typed into
''' its file-name box and its Open or Save button clicked; a message box, or a file dialog given
''' "Cancel", gets the named button clicked. The answers are given in order, one per dialog.
''' </summary>
Public Class ModalAnswers
    Implements IDisposable

    Private ReadOnly answers As New Queue(Of String)
    Private ReadOnly timer As New Timer With {.Interval = 50}
    ''' <summary>The text of every message box that was answered.</summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ParamArray answerList As String())
        For Each answer In answerList
            answers.Enqueue(answer)
        Next
        AddHandler timer.Tick, AddressOf AnswerDialog
        timer.Start()
    End Sub

    Public ReadOnly Property Pending As Integer
        Get
            Return answers.Count
        End Get
    End Property

    Private Sub AnswerDialog(sender As Object, e As EventArgs)
        If answers.Count = 0 Then Return
        For Each dialog As Form In Application.OpenForms
            If Not dialog.Modal OrElse Not dialog.Visible Then Continue For
            Dim buttons = Controls(Of Button)(dialog)
            Dim named = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = answers.Peek())
            Dim fileName = Controls(Of ComboBox)(dialog).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            If named Is Nothing AndAlso fileName IsNot Nothing Then
                fileName.Text = answers.Dequeue()
                named = buttons.First(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save")
            ElseIf named IsNot Nothing Then
                answers.Dequeue()
                If fileName Is Nothing Then
                    Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    Messages.Add(If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog))))
                End If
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
