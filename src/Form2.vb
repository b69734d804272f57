''' <summary>
''' Settings dialog that saves user settings and passes path choice, connection and timer start to
''' Form1. Save &amp; exit enables Form1's timer only once Form1.remotelogdata holds a chosen path;
''' otherwise it asks for a path through Form1's save dialog. The unit radio buttons keep each other
''' in step, and the hover tooltip shows the current path.
''' </summary>
Public Class Form2

    Private Sub btnSaveExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveExit.Click

        'save settings
        My.Settings.Save()

        'start reading data
        If Form1.remotelogdata <> "" And Form1.remotelogdata <> "remotelog.txt" Then

            ' The numeric control counts seconds while Interval takes milliseconds, so a value of
            ' 5 gives 5000.
            Form1.Timer_Main.Interval = IntervalNmUpDn.Value * 1000
            Form1.Timer_Main.Enabled = True


        Else
            MessageBox.Show("Please choose a valid data path", "DalvaZo Remote")
            'ALLOWS NEW FILE TO BE CREATED
            Form1.Save_Dialog()

        End If


        ' In both branches the form is hidden rather than closed, so its controls keep their
        ' values.
        Me.Visible = False

    End Sub

    Private Sub btnSaveDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDialog.Click

        Form1.Save_Dialog()

    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click

        Form1.Connect()

    End Sub

    Private Sub RadioButtonCelsius_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonCelsius.CheckedChanged
        'Determine unit used

        If RadioButtonCelsius.Checked = False Then
            ' Unchecking one unit checks the other, so one stays selected.
            RadioButtonFarenheit.Checked = True
        End If

    End Sub

    Private Sub RadioButtonFarenheit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonFarenheit.CheckedChanged
        'Determine unit used


        If RadioButtonFarenheit.Checked = False Then
            RadioButtonCelsius.Checked = True
        End If

    End Sub

    Private Sub ComPortCombo_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComPortCombo.DropDown
        btnConnect.Enabled = True

    End Sub

    Private Sub btnSaveDialog_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDialog.MouseHover

        Try

            If Form1.remotelogdata <> "" Then

                ToolTip1.Show(Form1.remotelogdata, btnSaveDialog)

            Else
                ToolTip1.Show("Remote file path", btnSaveDialog)

            End If


        Catch ex As Exception


        End Try

    End Sub
End Class
