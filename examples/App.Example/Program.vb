' Does what a host program does with the App.dll dialogs: asks for the password change, then
' shows the notice, starting transparent so that it fades in.
Module Program
    <STAThread>
    Sub Main()
        Application.EnableVisualStyles()
        Using passwordDialog As New Mouse_lock.Form2()
            passwordDialog.ShowDialog()
        End Using
        Dim notice As New NorvoVel.notificator()
        notice.Opacity = 0
        Application.Run(notice)
    End Sub
End Module
