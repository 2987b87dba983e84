''' <summary>
''' Tests drive Form2's password change and the notificator's fade-in, title drag and close picture
''' through their own controls. Raise calls a control's protected On... method by reflection, so
''' handlers run without real input. Each password test first sets Global.My.Settings.Haslo, because
''' the saved value outlives a test. Refused changes run inside a MessageBoxCloser, which closes the
''' message box and keeps its text.
''' </summary>
Friend Module ControlEvents
    ' Raises a control's event the way Windows Forms does, through its protected On... method.
    Sub Raise(control As Control, eventMethod As String, e As EventArgs)
        ' If no non-public instance method has that name, GetMethod returns Nothing and Invoke
        ' throws.
        GetType(Control).GetMethod(eventMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub
End Module

Public Class Form2Tests
    Private Shared Function ShowForm2(oldPassword As String, newPassword As String, repeat As String) As Mouse_lock.Form2
        Dim dialog As New Mouse_lock.Form2()
        dialog.Show()
        dialog.TextBox1.Text = oldPassword
        dialog.TextBox2.Text = newPassword
        dialog.TextBox3.Text = repeat
        Return dialog
    End Function

    <Fact>
    Public Sub FirstPasswordIsSavedAndThenAskedForAsTheOldOne()
        Global.My.Settings.Haslo = ""
        Dim first = ShowForm2("", "abc", "abc")
        first.Button1.PerformClick()
        ' Reload rereads the stored settings, so the check below passes only if Form2 saved the
        ' value.
        Global.My.Settings.Reload()
        Assert.Equal("abc", Global.My.Settings.Haslo)
        Assert.True(first.IsDisposed)

        Dim second = ShowForm2("abc", "xyz", "xyz")
        ' Pressing Enter in the repeat box is the second way to confirm, next to Button1.
        Raise(second.TextBox3, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Global.My.Settings.Reload()
        Assert.Equal("xyz", Global.My.Settings.Haslo)
        Assert.True(second.IsDisposed)
    End Sub

    <Theory>
    <InlineData("wrong", "new", "new", "The old password is wrong")>
    <InlineData("abc", "new", "other", "The password doesn't match")>
    Public Sub RefusedChangeShowsWhyAndKeepsThePassword(oldPassword As String, newPassword As String, repeat As String, message As String)
        Global.My.Settings.Haslo = "abc"
        Dim dialog = ShowForm2(oldPassword, newPassword, repeat)
        ' The closer's timer runs while PerformClick waits on the modal box, so the click returns.
        Using closer As New MessageBoxCloser()
            dialog.Button1.PerformClick()
            Assert.Equal({message}, closer.Messages)
        End Using
        Assert.Equal("abc", Global.My.Settings.Haslo)
        Assert.False(dialog.IsDisposed)
        dialog.Close()
    End Sub
End Class

Public Class NotificatorTests
    <Fact>
    Public Sub FadesInToFullOpacityThenStopsItsTimer()
        Dim notice As New NorvoVel.notificator()
        notice.Opacity = 0
        notice.Show()
        Dim seen As New List(Of Double)
        Dim deadline = DateTime.Now.AddSeconds(10)
        ' Pumps messages until the timer turns itself off or ten seconds pass, noting each new
        ' opacity.
        While notice.Timer1.Enabled AndAlso DateTime.Now < deadline
            Application.DoEvents()
            If seen.Count = 0 OrElse seen.Last() <> notice.Opacity Then seen.Add(notice.Opacity)
        End While
        Assert.False(notice.Timer1.Enabled)
        Assert.Equal(1.0, notice.Opacity)
        Assert.InRange(seen.Count, 10, 21)
        notice.Close()
    End Sub

    <Fact>
    Public Sub TitleDragMovesTheNoticeByTheOffset()
        Dim notice As New NorvoVel.notificator()
        notice.Show()
        Dim start = notice.Location
        Raise(notice.Label2, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
        ' Pressed at (10, 5) and moved to (40, 25), which gives the expected shift of 30 by 20.
        Raise(notice.Label2, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 25, 0))
        Raise(notice.Label2, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 40, 25, 0))
        ' After MouseUp, a move with no button pressed must leave the notice where it is.
        Raise(notice.Label2, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 90, 90, 0))
        Assert.Equal(New Point(start.X + 30, start.Y + 20), notice.Location)
        notice.Close()
    End Sub

    <Fact>
    Public Sub ClosePictureClosesTheNotice()
        Dim notice As New NorvoVel.notificator()
        notice.Show()
        Raise(notice.PictureBox2, "OnClick", EventArgs.Empty)
        Assert.True(notice.IsDisposed)
    End Sub
End Class
