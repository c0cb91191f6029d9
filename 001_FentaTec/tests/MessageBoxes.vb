Imports System.Reflection

''' <summary>
''' Answers the program's message boxes during a test and records their text. MsgBox and MessageBox.Show
''' are modal: under Mono both open a MessageBox+MessageBoxForm and run its message loop on the test's
''' thread, so a timer started on that thread ticks inside the loop, finds the box and closes it with the
''' next queued answer, or else with its first button (OK, Yes, Abort; Cancel for Retry/Cancel).
''' </summary>
Public Class MessageBoxes
    Implements IDisposable

    ''' <summary>The text of each box, in the order they were shown.</summary>
    Public ReadOnly Texts As New List(Of String)
    ''' <summary>The answers to give the next boxes, in order.</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)

    Private WithEvents Poll As New Timer With {.Interval = 50}

    Public Sub New()
        Poll.Start()
    End Sub

    Private Sub Poll_Tick(sender As Object, e As EventArgs) Handles Poll.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If box.GetType().FullName <> "System.Windows.Forms.MessageBox+MessageBoxForm" Then Continue For
            Texts.Add(CStr(Field(box, "msgbox_text")))
            If Answers.Count > 0 Then
                box.DialogResult = Answers.Dequeue()
            Else
                box.DialogResult = FirstButton(CType(Field(box, "msgbox_buttons"), MessageBoxButtons))
            End If
            box.Close()
        Next
    End Sub

    Private Shared Function Field(box As Form, name As String) As Object
        Return box.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)
    End Function

    Private Shared Function FirstButton(buttons As MessageBoxButtons) As DialogResult
        Select Case buttons
            Case MessageBoxButtons.YesNo, MessageBoxButtons.YesNoCancel
                Return DialogResult.Yes
            Case MessageBoxButtons.AbortRetryIgnore
                Return DialogResult.Abort
            Case MessageBoxButtons.RetryCancel
                Return DialogResult.Cancel
            Case Else
                Return DialogResult.OK
        End Select
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Poll.Stop()
        Poll.Dispose()
    End Sub
End Class
