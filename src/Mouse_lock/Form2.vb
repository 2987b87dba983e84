Namespace Mouse_lock
''' <summary>
''' Changes the stored password; clicking Button1 and pressing Enter in TextBox3 run the same check
''' and save.
''' </summary>
Public Class Form2
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The old password must match the saved setting before the two new entries are compared.
        If TextBox1.Text = My.Settings.Haslo Then
            If TextBox2.Text = TextBox3.Text Then
                My.Settings.Haslo = TextBox3.Text
                ' Save keeps the new value for later runs; the form closes only on success, so a
                ' failed attempt stays open for retry.
                My.Settings.Save()
                Me.Close()
            Else
                MsgBox("The password doesn't match")
            End If
        Else
            MsgBox("The old password is wrong")
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        ' Other keys pass through, so only Enter submits.
        If e.KeyCode = Keys.Enter Then
            If TextBox1.Text = My.Settings.Haslo Then
                If TextBox2.Text = TextBox3.Text Then
                    My.Settings.Haslo = TextBox3.Text
                    My.Settings.Save()
                    Me.Close()
                Else
                    MsgBox("The password doesn't match")
                End If
            Else
                MsgBox("The old password is wrong")
            End If
        End If
    End Sub

End Class
End Namespace
