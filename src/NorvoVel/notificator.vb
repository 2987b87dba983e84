' Fades a notification window in on Timer1, lets the user drag it by Label2 and closes it from
' PictureBox2; once fully opaque it plays message.wav from the application folder.
Namespace NorvoVel
Public Class notificator
    ''' <summary>
    ''' True only between MouseDown and MouseUp on Label2, so mouse moves drag the window only while
    ''' the button is held.
    ''' </summary>
    Dim isclick As Boolean
    Dim MouseDownX As Integer
    Dim MouseDownY As Integer

    Private Sub Label2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
        isclick = True
        MouseDownX = e.X
        MouseDownY = e.Y
    End Sub

    Private Sub Label2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
        If isclick = True Then
            Dim p As New Point
            ' e.X is relative to Label2, which moves with the form, so the offset from the press
            ' point is the shift: pressed at 10, now 15, so the form moves 5 pixels right.
            p.X = Me.Location.X + (e.X - MouseDownX)
            p.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = p
        End If
    End Sub

    Private Sub Label2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseUp
        isclick = False
    End Sub

    Private Sub notificator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pixels painted in the back color are shown as see-through.
        Me.TransparencyKey = Me.BackColor
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.Close()
    End Sub
    Public Function App_Path() As [String]
        Return AppDomain.CurrentDomain.BaseDirectory
    End Function
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Adds 0.05 per tick, so about 20 ticks take opacity from 0 to 1.
        Me.Opacity += 50 / 1000
        If Me.Opacity = 1 Then
            Try
                ' A missing or unplayable sound file is ignored so the popup still shows.
                My.Computer.Audio.Play(App_Path() & "message.wav")
            Catch ex As Exception
            End Try
            ' Stopping the timer makes the sound play once.
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
End Class
End Namespace
