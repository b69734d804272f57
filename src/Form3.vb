''' <summary>
''' Shows an always-on-top about box filled from version values kept on Form1, and opens the product
''' web page in the default browser when the link is clicked.
''' </summary>
Public Class Form3


    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TopMost = True
        lblVersion.Text = "SkyAlert Remote version " & Form1.softwareVersion
        ' An empty firmware version leaves that label showing its designer text.
        If Form1.firmwareVersion <> "" Then
            lbl_Firmwareversion.Text = "Firmware version " & Form1.firmwareVersion
        End If
        lbl_copyright.Text = Chr(169) & " Northwind Labs 2015"
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://northwindlabs.example")
        Catch ex As System.ComponentModel.Win32Exception
            ' A Win32Exception with any other error code is dropped without a message.
            If ex.ErrorCode = -2147467259 Then
                MessageBox.Show(ex.Message)    'Error can show here
            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)    'Error can show here
        End Try
    End Sub
End Class
