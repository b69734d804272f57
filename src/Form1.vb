' Polls a weather sensor over a serial port, saves each reading to a text file and shows it as
' labels and bar widths on this form. Connect opens the port and checks for a reply, then
' Timer_Main calls RequestData on each tick. RequestData sends "send", GetData reads the reply
' line by line, WriteFile saves it and calls scaleChange to turn it into display units, and
' PopulateBars then sizes the bars. The readings live in public fields shared by all these
' methods, so they run in that order. The shared retryCount and errorCount decide when ResetPort
' reopens the port and when WriteErrorLog records a failure.
Imports System
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.ComponentModel

Public Class Form1


    Public connected As Boolean
    Public Ambient_Temp As Double
    Public Sky_Temp As Double
    Public Moisture As Double
    Public Light As Double
    Public Humidity As Double
    Public Wind_Speed As Double
    ''' <summary>
    ''' One port object is used for the life of the form; ResetPort closes and reopens it rather
    ''' than creating a new one.
    ''' </summary>
    Public myPort As New SerialPort
    ''' <summary>
    ''' Full path of the output file; an empty value makes RequestData stop polling and ask for a
    ''' path.
    ''' </summary>
    Public remotelogdata As String
    Public dataHeader As String
    ''' <summary>
    ''' Counts RequestData failures only; the third one in a row is logged and the count starts
    ''' again.
    ''' </summary>
    Public errorCount As Integer
    Public windSpeedZeroAdjust, TMP_Therm_ADunits, windSpeedVolts, ZeroWind_ADunits As Double
    Public zerowindvolts, differential, previousWindSpeed As Double
    Public dampness As Boolean
    Public powerCheck As Integer
    Public firmwareVersion As String
    Public emptyString As String
    ''' <summary>
    ''' Shared by Connect, GetData and WriteFile, so failures in any of them count toward the same
    ''' limit of three.
    ''' </summary>
    Public retryCount As Integer
    Public softwareVersion As String
    Public extendedData As Boolean
    ''' <summary>
    ''' Dampness percent from 0 to 100, set in scaleChange and read by PopulateBars.
    ''' </summary>
    Public DampnessChart As Double
    Public errormessage As String
    Public SubRoutineName As String
    ''' <summary>
    ''' Holds at most the first three characters of firmwareVersion; it decides whether a barometer
    ''' line is read and written.
    ''' </summary>
    Public fwv As String
    ''' <summary>
    ''' Pressure in inches of mercury, rounded to two places, set only when the firmware reports at
    ''' least 1.9.
    ''' </summary>
    Public baro As Double

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        softwareVersion = "1.31"
        Form2.Visible = True
        Form2.Visible = False
        ' A stored path is kept only when it is not empty, so remotelogdata stays Nothing until
        ' the user picks a file.
        If My.Settings.remotelogdata <> "" Then

            remotelogdata = My.Settings.remotelogdata

        End If

        ' May connect at once and start polling if a port was saved in the settings.
        FindPorts()

        Dim timeReadable As String = Date.Now.ToString("h:mm tt  MM/dd/yyyy")

        Me.lblTimeofDay.Text = timeReadable

    End Sub

    Sub FindPorts()

        Try
            ' Get a list of serial port names and add to combo box
            Dim s As String
            For Each s In System.IO.Ports.SerialPort.GetPortNames()
                Form2.ComPortCombo.Items.Add(s)
            Next
            ' Only a saved port name triggers an automatic connect; otherwise the user must choose
            ' a port in Form2.
            If My.Settings.ComPort <> "" Then
                Form2.ComPortCombo.Text = My.Settings.ComPort
                Connect()

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the port named in Form2 at 9600 baud, 8 data bits, no parity and one stop bit, then
    ''' checks for a sensor reply. If opening fails, the second Try still runs, and its write fails
    ''' into the catch, which shows "Not Connected" again.
    ''' </summary>
    Public Sub Connect()

        Dim rawdata As String

        Try

            With myPort
                .PortName = Form2.ComPortCombo.Text
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One
                .Open()
                .WriteTimeout = 500
                .ReadTimeout = 500
                .DiscardInBuffer()
                .DiscardOutBuffer()


            End With
        Catch ex As Exception
            Form2.lblComResult.Text = "Not Connected"
            Write_Label.Text = "Not Connected"
        End Try

        Try
            myPort.WriteLine("send")
            ' Reads up to the first "a"; the reply counts as a sensor only if that text contains
            ' "D". If no reply comes within the 500 ms timeout, control goes to the catch.
            rawdata = myPort.ReadTo("a")

            If rawdata.Contains("D") Then


                Form2.lblComResult.Text = "Connected"
                Form2.btnConnect.Enabled = False
                ' Polling starts only once an output path exists; the interval in Form2 is in
                ' seconds, so 5 gives 5000 ms.
                If remotelogdata <> "" Then

                    Timer_Main.Interval = Form2.IntervalNmUpDn.Value * 1000
                    Timer_Main.Enabled = True

                End If


                Write_Label.Text = "Waiting for data..."
                System.Threading.Thread.Sleep(800)

                ' Takes one reading at once instead of waiting for the first timer tick.
                RequestData()
            End If

        Catch ex As Exception

            retryCount = retryCount + 1

            If retryCount < 3 Then

            End If
            retryCount = 0
            Form2.lblComResult.Text = "Not Connected"
            Write_Label.Text = "Not Connected"
        End Try

    End Sub

    Private Sub TimerConnect_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerConnect.Tick
        TimerConnect.Enabled = False
    End Sub

    Private Sub Timer_Main_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Main.Tick
        RequestData()

    End Sub
    ''' <summary>
    ''' Sends the request for one reading, and its Finally always hands over to GetData, even after
    ''' the Exit Sub in the path check.
    ''' </summary>
    Public Sub RequestData()
        Dim timeReadable As String = Date.Now.ToString("h:mm tt  MM/dd/yyyy")

        lblTimeofDay.Text = timeReadable

        Try


            ' Stops polling and asks for a file when no path is set, or when the path is the bare
            ' default name while the timer is running.
            If remotelogdata = "" Or (remotelogdata = "remotedata.txt" And Timer_Main.Enabled = True) Then
                Timer_Main.Enabled = False
                MessageBox.Show("Please select a path to save the data to in the " & """" & "File" & """" & " menu.", "Remote Logger")
                Save_Dialog()
                Exit Sub
            End If

            If myPort.IsOpen = False Then myPort.Open()
            ' Old bytes are dropped before the request, so the next line read is the header of the
            ' new reply.
            myPort.DiscardInBuffer()
            myPort.DiscardOutBuffer()
            myPort.WriteTimeout = 500
            myPort.ReadTimeout = 500
            myPort.WriteLine("send")


        Catch ex As Exception
            errorCount = errorCount + 1
            If errorCount >= 3 Then
                errorCount = 0
                SubRoutineName = "Reset Port."
                errormessage = ex.Message
                WriteErrorLog()

            End If

        Finally
            ' GetData runs here even when the request failed, so its own retry logic also handles
            ' a dead port.
            GetData()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the reply in a fixed order: a header, then ambient temperature, sky temperature,
    ''' moisture, light, humidity and wind speed. An extra power line follows when the header
    ''' contains "-", and a barometer line follows when the firmware is 1.9 or later. Val turns any
    ''' line that is not a number into 0.
    ''' </summary>
    Public Sub GetData()

        Try
            dataHeader = myPort.ReadLine                ' Data header
            Ambient_Temp = Val(myPort.ReadLine)         ' Ambient temp
            Sky_Temp = Val(myPort.ReadLine)            ' Sky temp
            Moisture = Val(myPort.ReadLine)            ' Moisture
            Light = Val(myPort.ReadLine)               ' Light
            Humidity = Val(myPort.ReadLine)            ' Humidity
            Wind_Speed = Val(myPort.ReadLine)          ' wind speed

            If dataHeader.Contains("-") Then
                powerCheck = Val(myPort.ReadLine)       ' power check
                extendedData = True
                ' Takes the text after the last "-" and drops its final character, so a tail of
                ' "abcd" gives "abcd".Count = 4 and a firmware string of "abc".
                Dim firmwareVersionCount As Int32 = dataHeader.Substring(dataHeader.LastIndexOf("-") + 1).Count
                firmwareVersion = dataHeader.Substring((dataHeader.LastIndexOf("-") + 1), firmwareVersionCount - 1) ' software firmware version
                Form3.lbl_Firmwareversion.Text = "Firmware version " & firmwareVersion

                If firmwareVersion.Length > 3 Then

                    fwv = firmwareVersion.Substring(0, 3)
                Else
                    fwv = firmwareVersion
                End If

                ' Val("1.9") = 1.9, so "1.9" and later versions read one more line, while "1.8"
                ' does not.
                If Val(fwv) >= 1.9 Then
                    baro = Val(myPort.ReadLine)      ' baro
                    ' Converts pascals to inches of mercury, for example 101325 / 3386.388 =
                    ' 29.92.
                    baro = Math.Round(baro / 3386.388, 2)
                End If

            Else
                Form3.lbl_Firmwareversion.Text = "Firmware version 1.4"
            End If


            If Humidity > 100 Then Humidity = 100
            ' A whole reading clears the count, so only errors in a row reach the port reset.
            retryCount = 0


            ' WriteFile also runs scaleChange, which turns the raw wind value into mph and sets
            ' DampnessChart, so it must come before PopulateBars.
            WriteFile()

            PopulateBars()

        Catch ex As Exception

            retryCount = retryCount + 1

            ' The first two failures retry; the third logs the error, resets the port and clears
            ' the count.
            If retryCount < 3 Then
                Write_Label.Text = "Error reading data, retrying..."
                ' Retries recurse up to three times, each asking the sensor again, so the reply is
                ' read from its header. retryCount is shared with Connect and WriteFile, so their
                ' failures count toward this limit as well.
                Try
                    myPort.DiscardInBuffer()
                    myPort.WriteLine("send")
                Catch sendError As Exception
                End Try
                GetData()
                Exit Sub
            Else
                SubRoutineName = "Reset Port"
                errormessage = ex.Message
                WriteErrorLog()
                ResetPort()

                retryCount = 0
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Stops polling, closes the port, waits two seconds and opens it again. Its Finally restarts
    ''' the timer even when opening fails, so polling goes on and later failures lead back here.
    ''' </summary>
    Public Sub ResetPort()
        ' Resets port.  Closes and then reopens.

        Try
            Timer_Main.Enabled = False
            Write_Label.Text = "Resetting port..."
            Write_Label.Refresh()

            If myPort.IsOpen Then
                myPort.DiscardInBuffer()
                myPort.DiscardOutBuffer()
                myPort.Close()
            End If

            connected = False
            SubRoutineName = "Reset Port."
            errormessage = "Port reset successfully."
            WriteErrorLog()
            System.Threading.Thread.Sleep(2000)
            myPort.Open()

        Catch ex As Exception
            SubRoutineName = "Reset Port"
            errormessage = ex.Message
            WriteErrorLog()

        Finally

            Timer_Main.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Sets bar widths in pixels from 2 up to 140. Temperatures of -17 or below give the minimum
    ''' width of 2.
    ''' </summary>
    Public Sub PopulateBars()
        ' sets strength of signal bars based on data
        Try


            If Form2.RadioButtonFarenheit.Checked = True Then                               ' if temp scale is in farenheit then

                ' In Fahrenheit the width is the temperature in degrees, so 25 °C gives 77 px.
                PBarAmbient.Width = CInt((Ambient_Temp * 1.8) + 32)

                If Ambient_Temp < -17 Then
                    PBarAmbient.Width = 2
                Else
                    PBarAmbient.Width = CInt((Ambient_Temp * 1.8) + 32)
                End If
                If (Ambient_Temp * 1.8) + 32 > 140 Then                                     ' 140 is the max width of the bar so we don't want to 
                    PBarAmbient.Width = 140                                                 ' exceed it
                End If

                If Sky_Temp < -17 Then
                    PBarSky.Width = 2
                Else
                    PBarSky.Width = CInt((Sky_Temp * 1.8) + 32)
                End If
                If (Sky_Temp * 1.8) + 32 > 140 Then
                    PBarSky.Width = 140
                End If

                ' Dew point is estimated as ambient minus (100 - humidity) / 5, so 20 °C at 60 %
                ' gives 12 °C, or about 54 px in Fahrenheit.
                If (Ambient_Temp - (100 - Humidity) / 5) < -17 Then
                    PBarDew.Width = 2
                Else
                    PBarDew.Width = CInt(((Ambient_Temp - (100 - Humidity) / 5) * 1.8) + 32)
                End If

                If Ambient_Temp - (100 - Humidity) / 5 + 18 > 140 Then
                    PBarDew.Width = 140
                End If

            Else                                                                            ' if temp scale is Celcius then

                If Ambient_Temp < -17 Then
                    PBarAmbient.Width = 2
                Else
                    ' In Celsius the width is the temperature plus 50.4, so 25 °C gives 75 px.
                    PBarAmbient.Width = CInt(Ambient_Temp + 50.4)
                End If
                If (Ambient_Temp + 50.4 > 140) Then
                    PBarAmbient.Width = 140
                End If

                If Sky_Temp < -17 Then
                    PBarSky.Width = 2
                Else
                    PBarSky.Width = CInt(Sky_Temp + 50.4)
                End If

                If Sky_Temp + 50.4 > 140 Then
                    PBarSky.Width = 140
                End If

                If (Ambient_Temp - (100 - Humidity) / 5) < -17 Then
                    PBarDew.Width = 2
                Else
                    PBarDew.Width = CInt(Ambient_Temp - (100 - Humidity) / 5 + 50.4)
                End If

                If Ambient_Temp - (100 - Humidity) / 5 + 50.4 > 140 Then
                    PBarDew.Width = 140
                End If

            End If
            ' DampnessChart is a percent, and times 1.4 it maps 100 % onto the full 140 px.
            PBarMoisture.Width = CInt(DampnessChart * 1.4)

            If DampnessChart <= 3 Then PBarMoisture.Width = 2
            If DampnessChart * 1.4 > 140 Then PBarMoisture.Width = 140

            PBarHumidity.Width = CInt(Humidity * 1.4)

            If Humidity = 0 Then PBarHumidity.Width = 2
            If Humidity * 1.4 > 140 Then PBarHumidity.Width = 140

            ' Brightness is Light / 8 as a percent, so a Light value of 400 gives 50 % and a width
            ' of 70 px.
            PBarBrightness.Width = CInt(Math.Round(Light / 8) * 1.4)
            If Math.Round(Light / 8) = 0 Then PBarBrightness.Width = 2
            If Math.Round(Light / 8) * 1.4 > 140 Then PBarBrightness.Width = 140

            ' Wind Speed is in mph here, already converted by scaleChange, and 50 mph fills the
            ' bar.
            PBarWind.Width = CInt(Math.Round(Wind_Speed * 2.8))             ' wind bar
            If Wind_Speed < 1 Then PBarWind.Width = 2                       ' wind bar
            If Wind_Speed * 2.8 > 140 Then PBarWind.Width = 140             ' wind bar


            ' The bar is one pixel per inch of mercury, so 29.92 gives 30 px.
            PBarBaro.Width = CInt(Math.Round(baro))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the output file on each call with one reading, one value per line. The wind value
    ''' written is the raw reading, because scaleChange converts it only after the file is closed.
    ''' </summary>
    Public Sub WriteFile()
        ' Writes data to file

        TimerLabel.Interval = 750
        TimerLabel.Enabled = True
        Write_Label.Text = "Writing data"
        Try
            ' Opening the file without append replaces its earlier content.
            Dim sw As New IO.StreamWriter(remotelogdata)


            With sw
                .WriteLine("Data")
                .WriteLine(Ambient_Temp.ToString)
                .WriteLine(Sky_Temp.ToString)
                .WriteLine(Moisture.ToString)
                .WriteLine(Light.ToString)
                .WriteLine(Humidity.ToString)
                .WriteLine(Wind_Speed.ToString)
                If extendedData Then
                    .WriteLine(powerCheck.ToString)
                    .WriteLine(firmwareVersion)

                End If
                ' Adds a "0" line and the pressure only when fwv converts to 1.9 or more.
                If fwv >= 1.9 Then
                    .WriteLine("0")
                    .WriteLine(baro.ToString)
                End If

                .Close()
            End With
        Catch ex As Exception
            retryCount = retryCount + 1

            ' A failed write is retried after 300 ms by TimerRetry, and this Exit Sub skips
            ' scaleChange. GetData then runs PopulateBars on the values scaleChange left from the
            ' last pass.
            If retryCount < 3 Then
                Write_Label.Text = "Error writing file, retrying..."
                TimerRetry.Interval = 300
                TimerRetry.Enabled = True
                Exit Sub
            Else
                retryCount = 0
                Write_Label.Text = "Unable to write to " & remotelogdata
            End If
        End Try

        scaleChange()

    End Sub


    Private Sub TimerLabel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLabel.Tick
        TimerLabel.Enabled = False
        Write_Label.Text = "Connected "
    End Sub

    ''' <summary>
    ''' Runs WriteFile again; it shares retryCount, so after three failures in all it stops and
    ''' shows the path it could not write.
    ''' </summary>
    Private Sub TimerRetry_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRetry.Tick
        TimerRetry.Enabled = False
        WriteFile()
    End Sub

    ''' <summary>
    ''' Formats the labels in the chosen scale and works out dampness. It also turns the raw wind
    ''' reading into mph and overwrites Wind_Speed, so it must run once per reading.
    ''' </summary>
    Public Sub scaleChange()
        'This sub converts the scale based on the user's Celcius or Farenheit choice.
        'Also formats the labels to include the F or C after the temp.

        If Form2.RadioButtonFarenheit.Checked = True Then
            Ambient_Label.Text = Math.Round((Ambient_Temp * 1.8) + 32, 1).ToString & " " & Chr(176) & "F"
            Sky_Label.Text = Math.Round((Sky_Temp * 1.8) + 32, 1).ToString & " " & Chr(176) & "F"
            Dew_Label.Text = Math.Round(((Ambient_Temp - (100 - Humidity) / 5) * 1.8) + 32, 1) & " " & Chr(176) & "F"

        Else
            Ambient_Label.Text = Math.Round(Ambient_Temp, 1).ToString & " " & Chr(176) & "C"  ' temp
            Sky_Label.Text = Math.Round(Sky_Temp, 1).ToString & " " & Chr(176) & "C"               ' temp
            Dew_Label.Text = Math.Round((Ambient_Temp - (100 - Humidity) / 5), 1) & " " & Chr(176) & "C"

        End If

        ' Per spreadsheet

        DampnessChart = Math.Round(((((1000 / Moisture)) - 1) * 100))

        If DampnessChart < 1 Then DampnessChart = 0
        If DampnessChart >= 100 Then DampnessChart = 100

        Moisture_Label.Text = DampnessChart & " %"                                  ' Dampness

        ' Brightness is shown as Light / 8 percent, capped at 100.
        If Math.Round(Light / 8) > 100 Then                                         ' Brightness
            Light_Label.Text = "100 %"
        Else
            Light_Label.Text = Math.Round(Light / 8) & " %"
        End If

        Humidity_Label.Text = Math.Round(Humidity).ToString & " %"                  ' Humidity
        Baro_Label.Text = baro.ToString

        'ventilation issue:

        windSpeedZeroAdjust = 0.01
        ' The expected zero-wind level depends on the ambient temperature. At 20 °C this gives 0.2
        ' * (8431 - sqrt(35704800)), about 491 A/D units.
        TMP_Therm_ADunits = 0.2 * (8431.0 - Math.Sqrt(25704800.0 + (5000.0 * (Ambient_Temp * 100.0))))
        ' Scales the raw reading to 5 V over 1024 steps, so 500 gives about 2.441 V.
        windSpeedVolts = Wind_Speed * (5.0 / (2.0 ^ 10))
        ' At 491 units this gives about 429 units, which becomes 2.086 V after the 0.01
        ' adjustment.
        ZeroWind_ADunits = (-0.0006 * (TMP_Therm_ADunits * TMP_Therm_ADunits) + 1.0727 * TMP_Therm_ADunits + 47.172)
        zerowindvolts = ZeroWind_ADunits * (5.0 / (2.0 ^ 10)) - windSpeedZeroAdjust
        ' With 2.441 V against 2.086 V, (0.355 / 0.23) ^ 2.7265 is about 3.28. A reading below the
        ' zero level gives a negative base, and the non-integer power turns it into NaN.
        Wind_Speed = ((windSpeedVolts - zerowindvolts) / 0.23) ^ 2.7265

        ' Calibration:

        If Wind_Speed <> 0 Then

            ' Takes 30 % off at 24 °C or below and 60 % above, so 3.28 at 20 °C becomes about 2.29
            ' mph.
            If Ambient_Temp <= 24 Then
                differential = Wind_Speed * 0.3
            End If
            If Ambient_Temp > 24 Then
                differential = Wind_Speed * 0.6
            End If

            Wind_Speed = Wind_Speed - differential


        End If

        ' removes invalid values and negatives
        If Double.IsNaN(Wind_Speed) = True Or Wind_Speed <= 0 Then
            Wind_Speed = 0
        End If

        ' if dampness and wind speed > 9 has more than doubled, set wind speed = previous wind speed,
        ' or 0 if the previous wind speed was 20 or more
        If dampness = True And Wind_Speed > 9 And Wind_Speed > previousWindSpeed * 2 Then
            If previousWindSpeed < 20 Then
                Wind_Speed = previousWindSpeed
            Else
                Wind_Speed = 0
            End If
        End If

        ' Saved before the cap below, so the next reading is checked against the uncapped speed.
        previousWindSpeed = Wind_Speed

        ' Readings above 40 are shown as 39, while exactly 40 stays 40.
        If Wind_Speed > 40 Then Wind_Speed = 39
        Wind_Label.Text = Math.Round(Wind_Speed, 1).ToString & " " & "mph"                 ' wind speed




    End Sub

    ''' <summary>
    ''' Shows the save dialog and restarts polling afterwards whether or not a file was picked. Only
    ''' FileOk changes the path and the saved setting.
    ''' </summary>
    Public Sub Save_Dialog()

        SaveFileDialog1.Title = "Choose a location to save the remotedata.txt file."

        If My.Settings.remotelogdata <> "" Then

            SaveFileDialog1.FileName = My.Settings.remotelogdata
        Else
            SaveFileDialog1.FileName = "remotedata.txt"
        End If

        SaveFileDialog1.DefaultExt = ".txt"
        SaveFileDialog1.Filter = "Text files (*.txt)|*.txt"

        SaveFileDialog1.ShowDialog()

        ' start collecting data again

        Timer_Main.Interval = Form2.IntervalNmUpDn.Value * 1000
        Timer_Main.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs only when the user confirms a file; the path takes effect on the next RequestData.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        remotelogdata = SaveFileDialog1.FileName
        My.Settings.remotelogdata = remotelogdata
    End Sub

    Private Sub UpdateMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateMenuItem.Click
        InstallUpdateSyncWithInfo()
    End Sub

    ''' <summary>
    ''' Checks for a network-deployed update. If one is found, it asks the user when the update is
    ''' optional, or tells them when it is required, then installs it and restarts. Download and
    ''' other failures show Form4 instead, and a copy that is not network-deployed does nothing.
    ''' </summary>
    Private Sub InstallUpdateSyncWithInfo()
        Try
            Dim info As System.Deployment.Application.UpdateCheckInfo = Nothing

            If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
                Dim ad As System.Deployment.Application.ApplicationDeployment = System.Deployment.Application.ApplicationDeployment.CurrentDeployment

                Try
                    info = ad.CheckForDetailedUpdate()

                Catch dde As System.Deployment.Application.DeploymentDownloadException
                    ' This exception can be thrown if the .application manifest doesn't contain the new version, but the .xml manifest does. 
                    ' You will want to install the update permanently which is done by either the CurrentVersion property setter or by navigating to 
                    ' an URL that forces the .xml to be installed on the machine (vs. using HTTP cache).
                    MessageBox.Show("The new version of the application cannot be downloaded at this time. " + vbLf + vbLf + "Please check your network connection, or try again later. Error: " + dde.Message)
                    Exit Sub

                Catch ioe As InvalidOperationException
                    MessageBox.Show("This application cannot be updated. It is likely not a ClickOnce application. Error: " + ioe.Message)
                    Exit Sub
                End Try

                ' info is set here because each catch above leaves the sub.
                If info.UpdateAvailable Then
                    Dim doUpdate As Boolean = True

                    If Not info.IsUpdateRequired Then
                        Dim dr As DialogResult = MessageBox.Show("An update is available. Would you like to update the application now?", "Update Available", MessageBoxButtons.OKCancel)

                        If Not (System.Windows.Forms.DialogResult.OK = dr) Then
                            doUpdate = False
                        End If
                    Else
                        ' Display a message that the app MUST reboot. Display the minimum required version.
                        MessageBox.Show("This application has detected a mandatory update from your current " & "version to version " & info.MinimumRequiredVersion.ToString() & ". The application will now install the update and restart.", "Update Available", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    If doUpdate Then


                        Try
                            ad.Update()
                            MessageBox.Show("The application has been upgraded, and will now restart.")
                            Application.Restart()

                        Catch dde As System.Deployment.Application.DeploymentDownloadException
                            Form4.Visible = True
                            Exit Sub
                        End Try
                    End If
                End If
                ' Checked again after the update step, so the up-to-date message appears only when
                ' no update was found.
                If Not info.UpdateAvailable Then
                    MessageBox.Show("Installed version is up to date.", "SkyAlertRemote")
                End If
            End If
        Catch ex As Exception
            Form4.Visible = True
            Exit Sub
        End Try
    End Sub

    Private Sub SettingsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsMenuItem.Click
        Form2.Visible = True
        ' Polling pauses while the settings are open; it is turned back on by Connect or
        ' Save_Dialog.
        Timer_Main.Enabled = False
    End Sub

    Private Sub ContentsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsMenuItem.Click
        Try
            System.Diagnostics.Process.Start("http://gallavex.example/skyalertremoteusersguide.html")
        Catch ex As System.ComponentModel.Win32Exception
            If ex.ErrorCode = -2147467259 Then
                MessageBox.Show(ex.Message)
            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        Form3.Visible = True
    End Sub

    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click

        Try
            myPort.Close()
        Catch
        Finally
        End Try
        ' Close_App runs here and again from FormClosing when Application.Exit closes the form;
        ' its catch swallows any error from the second close.
        Close_App()
        Application.Exit()

    End Sub
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Close_App()
    End Sub

    Public Sub Close_App()
        Try
            myPort.Close()
        Catch
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Appends one timestamped line with errormessage and SubRoutineName to a text file in a folder
    ''' under My Documents, creating the folder as needed. Callers must set both fields first.
    ''' </summary>
    Public Sub WriteErrorLog()
        ' Occassionally we encounter errors running the code.  This subroutine will act as an error log at runtime
        ' to help track our problems.
        Try
            Dim timeNow As Date = Date.Now
            Dim structuredTime As String = timeNow.ToString("h:mm:ss tt")
            Dim errorFile As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & _
            "\Gallavex\SkyAlert\skyalertremote_error.txt"
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyAlert")


            If My.Computer.FileSystem.FileExists(errorFile) Then
                Dim count As Int32 = (IO.File.ReadAllLines(errorFile).Count)

                ' Once the file has more than 150 lines it is deleted, so the next line starts a
                ' new log.
                If count > 150 Then
                    My.Computer.FileSystem.DeleteFile(errorFile)
                End If

            End If
            ' The last argument appends, so each call adds one line ending in CR LF.
            My.Computer.FileSystem.WriteAllText(errorFile, errormessage & " " & SubRoutineName & " on " & structuredTime & " at " & timeNow.ToString("MM-dd-yyyy") & vbCrLf, True)

        Catch ex As Exception

        End Try
    End Sub

End Class
