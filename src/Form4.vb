''' <summary>
''' Opens the address of the program's zip archive in the default browser when the link is clicked,
''' then hides the form.
''' </summary>
Public Class Form4


    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Try
            System.Diagnostics.Process.Start("http://northwindlabs.example/SkyAlert/SkyAlertRemote/SkyAlertRemote.zip")
        Catch ex As System.ComponentModel.Win32Exception
            ' A Win32Exception with any other error code is swallowed without a message.
            If ex.ErrorCode = -2147467259 Then
                MessageBox.Show(ex.Message)    'Error can show here
            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)    'Error can show here
        End Try
        ' The form is hidden even when the launch failed.
        Me.Visible = False
    End Sub
End Class
