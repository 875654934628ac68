Imports System.Reflection

''' <summary>
''' Answers the modal dialogs a test's code opens (message boxes, input boxes, the program's own
''' dialogs): a timer on the test's thread, which keeps ticking inside ShowDialog's loop, hands
''' each new modal form to the next answer in order, or clicks OK (else closes it) when none is
''' left. Seen holds each dialog's caption and message.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Handled As New HashSet(Of Form)
    Private WithEvents Ticker As New Timer With {.Interval = 50}
    Public ReadOnly Seen As New List(Of String)

    Public Sub New(ParamArray answers As Action(Of Form)())
        For Each a In answers
            Me.Answers.Enqueue(a)
        Next
        Ticker.Start()
    End Sub

    ''' <summary>Clicks the button whose text (without its accelerator) is text.</summary>
    Public Shared Function Click(text As String) As Action(Of Form)
        Return Sub(f) FindButton(f, text).PerformClick()
    End Function

    ''' <summary>Types value into the dialog's first text box, then clicks OK.</summary>
    Public Shared Function Enter(value As String) As Action(Of Form)
        Return Sub(f)
                   AllControls(f).OfType(Of TextBox)().First().Text = value
                   FindButton(f, "OK").PerformClick()
               End Sub
    End Function

    Public Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Private Shared Function FindButton(f As Form, text As String) As Button
        Return AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "").Trim() = text)
    End Function

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible OrElse Handled.Contains(f) Then Continue For
            Handled.Add(f)
            Dim message = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Seen.Add(f.Text & ": " & If(message IsNot Nothing, CStr(message.GetValue(f)), ""))
            If Answers.Count > 0 Then
                Answers.Dequeue()(f)
            ElseIf AllControls(f).OfType(Of Button)().Any(Function(b) b.Text.Replace("&", "").Trim() = "OK") Then
                FindButton(f, "OK").PerformClick()
            Else
                f.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Stop()
        Ticker.Dispose()
    End Sub
End Class
