' Closes each message box that a test's action opens, so that no run waits for a click, and keeps
' the messages. Mono draws a message box as a form of its own that holds its text in msgbox_text.
Friend Class MessageBoxCloser
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private WithEvents Ticker As New Timer With {.Interval = 100}

    Public Sub New()
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If box.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                box.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
