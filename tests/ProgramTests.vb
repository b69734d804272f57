Public Class ProgramTests

    ''' <summary>
    ''' A firmware 1.95 reply as the sensor sends it line by line: ambient 20, sky -5, moisture
    ''' count 500, light count 400, humidity 60, wind count 512, a further field, and pressure
    ''' 101325, which the labels are expected to show as 29.92.
    ''' </summary>
    Private Shared ReadOnly Reading As String() = {"Data-1.95", "20", "-5", "500", "400", "60", "512", "1", "101325"}

    ''' <summary>
    ''' Label texts in the order of the expected arrays below: ambient, sky, moisture, light, dew,
    ''' humidity, wind, barometer.
    ''' </summary>
    Private Shared Function Labels(main As Remote_Sensor_Logger.Form1) As String()
        Return {main.Ambient_Label.Text, main.Sky_Label.Text, main.Moisture_Label.Text, main.Light_Label.Text, main.Dew_Label.Text, main.Humidity_Label.Text, main.Wind_Label.Text, main.Baro_Label.Text}
    End Function

    <Fact>
    Public Sub StartConnectsToTheSavedPortAndShowsTheReading()
        WithSensor(Reading, Sub(main, sensor)
                 ' The moisture count 500 is expected as 100 % and the light count 400 as 50 %,
                 ' while 20 °C at 60 % humidity gives a dew point of 12 °C.
                 Assert.Equal({"20 °C", "-5 °C", "100 %", "50 %", "12 °C", "60 %", "3.5 mph", "29.92"}, Labels(main))
                 Assert.Equal("Connected", Forms.Form2.lblComResult.Text)
                 Assert.True(main.Timer_Main.Enabled)
                 ' The clock label uses two spaces between time and date, and a two-minute window
                 ' leaves room for a minute rollover between the poll and this check.
                 Dim shown = Date.ParseExact(main.lblTimeofDay.Text, "h:mm tt  MM/dd/yyyy", Globalization.CultureInfo.CurrentCulture)
                 Assert.InRange(Date.Now - shown, TimeSpan.Zero, TimeSpan.FromMinutes(2))
             End Sub)
    End Sub

    <Fact>
    Public Sub SettingsListsThePortsFoundAndPausesPolling()
        WithSensor(Reading, Sub(main, sensor)
                 ' Opening Settings must stop polling so the port is not read while it is being
                 ' reconfigured.
                 main.SettingsMenuItem.PerformClick()
                 Assert.True(Forms.Form2.Visible)
                 Assert.Equal(IO.Ports.SerialPort.GetPortNames(), Forms.Form2.ComPortCombo.Items.Cast(Of String)())
                 Assert.False(main.Timer_Main.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub ConnectTakesTheFirstReadingOrSaysNotConnected()
        Using sensor As New Sensor(Reading), silent As New Sensor()
            OnUi(Sub()
                     Dim main = Start(dataPath:=sensor.DataFile)
                     main.SettingsMenuItem.PerformClick()
                     ' Choosing the silent port must leave polling stopped and report Not
                     ' Connected on both forms.
                     Forms.Form2.ComPortCombo.Text = silent.Port
                     Forms.Form2.btnConnect.PerformClick()
                     Assert.Equal("Not Connected", Forms.Form2.lblComResult.Text)
                     Assert.Equal("Not Connected", main.Write_Label.Text)
                     Assert.False(main.Timer_Main.Enabled)

                     ' Start is called again so the second connection begins from fresh forms and
                     ' settings rather than from the failed state.
                     main = Start(dataPath:=sensor.DataFile)
                     main.SettingsMenuItem.PerformClick()
                     Forms.Form2.IntervalNmUpDn.Value = 30
                     Forms.Form2.ComPortCombo.Text = sensor.Port
                     Forms.Form2.btnConnect.PerformClick()
                     Assert.Equal("Connected", Forms.Form2.lblComResult.Text)
                     Assert.False(Forms.Form2.btnConnect.Enabled)
                     ' The interval spinner is in seconds and the timer in milliseconds, so 30
                     ' becomes 30000.
                     Assert.Equal(30000, main.Timer_Main.Interval)
                     Assert.True(main.Timer_Main.Enabled)
                     Assert.Equal("20 °C", main.Ambient_Label.Text)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SaveToKeepsTheChosenDataPath()
        OnUi(Sub()
                 Dim chosen = Path.Combine(Path.GetTempPath(), "chosen.txt")
                 Start().SettingsMenuItem.PerformClick()
                 ' The save dialog is answered by typing the chosen path, and that path must reach
                 ' both the form field and the saved settings.
                 Answering(Sub() Forms.Form2.btnSaveDialog.PerformClick(), chosen)
                 Assert.Equal(chosen, Forms.Form1.remotelogdata)
                 Assert.Equal(chosen, Settings.remotelogdata)
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveExitPollsAtTheChosenIntervalOrAsksForADataPath()
        WithSensor(Reading, Sub(main, sensor)
                 main.SettingsMenuItem.PerformClick()
                 Forms.Form2.IntervalNmUpDn.Value = 30
                 Forms.Form2.btnSaveExit.PerformClick()
                 Assert.False(Forms.Form2.Visible)
                 Assert.Equal(30000, main.Timer_Main.Interval)
                 Assert.True(main.Timer_Main.Enabled)

                 ' With no data path saved, Save & Exit first shows a message box and then opens
                 ' the save dialog, which Answering cancels because no file name is passed.
                 Start().SettingsMenuItem.PerformClick()
                 Dim seen = Answering(Sub() Forms.Form2.btnSaveExit.PerformClick())
                 Assert.EndsWith("Please choose a valid data path", seen(0))
                 Assert.Equal("Choose a location to save the remotedata.txt file.", seen(1))
             End Sub)
    End Sub

    ' Each reply form of the sensor's firmware, as the data file gets it and the labels show it.
    <Theory>
    <InlineData("Data|20|-5|500|400|120|512", "Data|20|-5|500|400|100|512", "Firmware version 1.4", "0")>
    <InlineData("Data-1.85|20|-5|500|400|60|512|1", "Data|20|-5|500|400|60|512|1|1.85", "Firmware version 1.85", "0")>
    <InlineData("Data-1.95|20|-5|500|400|60|512|1|101325", "Data|20|-5|500|400|60|512|1|1.95|0|29.92", "Firmware version 1.95", "29.92")>
    Public Sub APollWritesTheDataFileAndShowsTheReading(reply As String, dataFile As String, firmware As String, pressure As String)
        WithSensor(reply.Split("|"c), Sub(main, sensor)
                 ' The expected file contents show the rules: humidity above 100 is written as
                 ' 100, firmware 1.85 and later append their version, and 1.95 also appends a 0
                 ' and the pressure in inches.
                 Assert.Equal(dataFile.Split("|"c), File.ReadAllLines(sensor.DataFile))
                 Assert.Equal(firmware, Forms.Form3.lbl_Firmwareversion.Text)
                 Assert.Equal(pressure, main.Baro_Label.Text)
                 Assert.Equal(main.Humidity_Label.Text, If(reply.Contains("120"), "100 %", "60 %"))
             End Sub)
    End Sub

    <Fact>
    Public Sub AnUnwritableDataFileIsRetriedThenReported()
        Using sensor As New Sensor(Reading)
            OnUi(Sub()
                     ' The data path is nested under the data file's own path, so each write there
                     ' fails and the retry and report path runs.
                     Dim unwritable = Path.Combine(sensor.DataFile, "remotedata.txt")
                     Dim main = Start(sensor.Port, unwritable)
                     Assert.Equal("Error writing file, retrying...", main.Write_Label.Text)
                     ' The retry happens on later timer ticks, so messages are pumped until the
                     ' label reports the final failure.
                     Assert.True(WaitFor(Function() main.Write_Label.Text.StartsWith("Unable")))
                     Assert.Equal("Unable to write to " & unwritable, main.Write_Label.Text)
                 End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Sets the raw readings and runs the same two display steps a poll ends with; the defaults are
    ''' chosen to sit mid-range so only the named value is under test.
    ''' </summary>
    Private Shared Sub Show(main As Remote_Sensor_Logger.Form1, ambient As Double, Optional sky As Double = 0, Optional moisture As Double = 500, Optional light As Double = 400, Optional humidity As Double = 60, Optional wind As Double = 512)
        main.Ambient_Temp = ambient
        main.Sky_Temp = sky
        main.Moisture = moisture
        main.Light = light
        main.Humidity = humidity
        main.Wind_Speed = wind
        main.scaleChange()
        main.PopulateBars()
    End Sub

    ''' <summary>
    ''' Bar widths run from 2 to 140 pixels, the bounds the expected arrays below depend on.
    ''' </summary>
    Private Shared Function Bars(main As Remote_Sensor_Logger.Form1) As Integer()
        Return {main.PBarAmbient.Width, main.PBarSky.Width, main.PBarDew.Width}
    End Function

    <Fact>
    Public Sub TemperaturesShowInTheChosenScaleWithBarsFrom2To140()
        OnUi(Sub()
                 Dim main = Start()
                 Show(main, 20, -5)
                 Assert.Equal({"20 °C", "-5 °C", "12 °C"}, {main.Ambient_Label.Text, main.Sky_Label.Text, main.Dew_Label.Text})
                 ' In Celsius the expected widths are the temperature plus 50, for example 20
                 ' gives 70, -5 gives 45 and the 12 °C dew point gives 62.
                 Assert.Equal({70, 45, 62}, Bars(main))
                 Show(main, 100, 100, humidity:=100)
                 Assert.Equal({140, 140, 140}, Bars(main))
                 Show(main, -20, -20, humidity:=50)
                 ' Readings far outside the scale clamp to the 2-pixel floor rather than going
                 ' negative.
                 Assert.Equal({2, 2, 2}, Bars(main))

                 Forms.Form2.RadioButtonFarenheit.Checked = True
                 Show(main, 20, -5)
                 Assert.Equal({"68 °F", "23 °F", "53.6 °F"}, {main.Ambient_Label.Text, main.Sky_Label.Text, main.Dew_Label.Text})
                 ' In Fahrenheit the expected width equals the rounded temperature, so 53.6 °F
                 ' gives 54.
                 Assert.Equal({68, 23, 54}, Bars(main))
                 Show(main, 70, 70, humidity:=100)
                 ' Only the ambient and sky bars are checked here, because 70 °F at full humidity
                 ' gives a 70 °F dew point and so a 70-pixel bar rather than the cap.
                 Assert.Equal({140, 140}, Bars(main).Take(2))
                 Show(main, -20, -20, humidity:=50)
                 Assert.Equal({2, 2, 2}, Bars(main))
             End Sub)
    End Sub

    <Fact>
    Public Sub DampnessBrightnessAndHumidityStayWithinTheirBounds()
        OnUi(Sub()
                 Dim main = Start()
                 ' A moisture count of 2000 and zero light and humidity all sit at or past the low
                 ' end, so each shows 0 % and the 2-pixel floor.
                 Show(main, 20, moisture:=2000, light:=0, humidity:=0)
                 Assert.Equal({"0 %", "0 %", "0 %"}, {main.Moisture_Label.Text, main.Light_Label.Text, main.Humidity_Label.Text})
                 Assert.Equal({2, 2, 2}, {main.PBarMoisture.Width, main.PBarBrightness.Width, main.PBarHumidity.Width})
                 Show(main, 20, moisture:=600, light:=400, humidity:=50)
                 Assert.Equal({"67 %", "50 %", "50 %"}, {main.Moisture_Label.Text, main.Light_Label.Text, main.Humidity_Label.Text})
                 ' Widths are the percentage times 1.4, so 67 % gives 94 and 50 % gives 70.
                 Assert.Equal({94, 70, 70}, {main.PBarMoisture.Width, main.PBarBrightness.Width, main.PBarHumidity.Width})
                 ' A moisture count of 400 and a light count of 1000 reach the high end of their
                 ' scales, so both show 100 % and 140 pixels.
                 Show(main, 20, moisture:=400, light:=1000, humidity:=100)
                 Assert.Equal({"100 %", "100 %", "100 %"}, {main.Moisture_Label.Text, main.Light_Label.Text, main.Humidity_Label.Text})
                 Assert.Equal({140, 140, 140}, {main.PBarMoisture.Width, main.PBarBrightness.Width, main.PBarHumidity.Width})
             End Sub)
    End Sub

    ' The wind AD count to mph: calibrated by 30% up to 24 C and by 60% above, no reading below
    ' zero wind, and held at 39 above 40 mph.
    <Theory>
    <InlineData(20, 512, "3.5 mph", 10)>
    <InlineData(30, 512, "6.1 mph", 17)>
    <InlineData(20, 0, "0 mph", 2)>
    <InlineData(20, 1023, "39 mph", 109)>
    Public Sub WindSpeedFollowsTheCalibration(ambient As Double, count As Double, shown As String, bar As Integer)
        OnUi(Sub()
                 Dim main = Start()
                 Show(main, ambient, wind:=count)
                 Assert.Equal(shown, main.Wind_Label.Text)
                 ' The expected wind bars are the speed times 2.8 with a 2-pixel floor, so 3.5 mph
                 ' gives 10, 6.1 gives 17 and 39 gives 109.
                 Assert.Equal(bar, main.PBarWind.Width)
             End Sub)
    End Sub

    <Fact>
    Public Sub FarenheitChosenInSettingsIsKeptAndShownAtTheNextReading()
        WithSensor(Reading, Sub(main, sensor)
                 main.SettingsMenuItem.PerformClick()
                 ' PerformClick is used rather than setting Checked so the radio button's click
                 ' handling runs, which is what stores the choice in settings.
                 Forms.Form2.RadioButtonFarenheit.PerformClick()
                 Forms.Form2.btnSaveExit.PerformClick()
                 Assert.True(Settings.RBFarenheit)
                 Assert.False(Settings.RBCelsius)
                 ' A short interval makes the next poll arrive quickly, and WaitFor pumps messages
                 ' until it is shown in Fahrenheit.
                 main.Timer_Main.Interval = 100
                 Assert.True(WaitFor(Function() main.Ambient_Label.Text = "68 °F"))
                 Assert.Equal({"68 °F", "23 °F", "53.6 °F"}, {main.Ambient_Label.Text, main.Sky_Label.Text, main.Dew_Label.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub ASilentSensorIsRetriedLoggedAndResetThenPollingResumes()
        WithSensor(Reading, Sub(main, sensor)
                 ' The log is removed first so that its absence after the first request shows the
                 ' retry logged nothing.
                 File.Delete(ErrorLog)
                 ' A reply cut short is asked for again, and the whole one taken.
                 sensor.Answer(Reading.Take(3).ToArray())
                 ' The full reply, with ambient changed to 22, is written from a pool thread after
                 ' a delay while RequestData blocks the UI thread, so 22 °C proves a second
                 ' request was made and its answer used.
                 Task.Delay(250).ContinueWith(Sub(t) sensor.Answer(Reading.Select(Function(line) If(line = "20", "22", line)).ToArray()))
                 main.RequestData()
                 Assert.Equal("22 °C", main.Ambient_Label.Text)
                 Assert.False(File.Exists(ErrorLog))

                 ' With no lines the sensor stays silent, which forces the port reset and two log
                 ' entries.
                 sensor.Answer()
                 main.RequestData()
                 Assert.Equal("Resetting port...", main.Write_Label.Text)
                 Dim log = File.ReadAllLines(ErrorLog)
                 Assert.Matches(" Reset Port on ", log(0))
                 Assert.StartsWith("Port reset successfully. Reset Port. on ", log(1))
                 Assert.True(main.myPort.IsOpen)
                 Assert.True(main.Timer_Main.Enabled)

                 sensor.Answer(Reading.Select(Function(line) If(line = "20", "21", line)).ToArray())
                 main.Timer_Main.Interval = 100
                 Assert.True(WaitFor(Function() main.Ambient_Label.Text = "21 °C"))
             End Sub)
    End Sub

    <Fact>
    Public Sub TheErrorLogTakesEachEntryAndStartsAfreshPast150Lines()
        OnUi(Sub()
                 Dim main = Start()
                 File.Delete(ErrorLog)
                 ' The log folder is removed only when empty, so WriteErrorLog must recreate it
                 ' before writing.
                 If Not Directory.EnumerateFileSystemEntries(Path.GetDirectoryName(ErrorLog)).Any() Then Directory.Delete(Path.GetDirectoryName(ErrorLog))
                 main.errormessage = "The operation has timed out."
                 main.SubRoutineName = "Reset Port"
                 main.WriteErrorLog()
                 Assert.Matches("^The operation has timed out\. Reset Port on \d{1,2}:\d\d:\d\d [AP]M at \d\d-\d\d-\d{4}$", File.ReadAllLines(ErrorLog).Single())

                 ' At exactly 150 earlier lines the next entry is still appended, giving 151; only
                 ' beyond 150 is the file started afresh with the single new entry.
                 File.WriteAllLines(ErrorLog, Enumerable.Repeat("earlier", 150))
                 main.WriteErrorLog()
                 Assert.Equal(151, File.ReadAllLines(ErrorLog).Length)
                 main.WriteErrorLog()
                 Assert.Single(File.ReadAllLines(ErrorLog))
             End Sub)
    End Sub

    <Fact>
    Public Sub HelpContentsOpensTheGuideOrSaysWhyNot()
        OnUi(Sub()
                 Dim main = Start()
                 ' Mono hands no URL to a browser, so here the program says why.
                 Assert.Single(Answering(Sub() main.ContentsMenuItem.PerformClick()))
             End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersions()
        OnUi(Sub()
                 Dim main = Start()
                 main.AboutMenuItem.PerformClick()
                 Assert.True(Forms.Form3.Visible)
                 Assert.Equal("SkyAlert Remote version 1.31", Forms.Form3.lblVersion.Text)
                 Assert.Equal("Firmware version N/A", Forms.Form3.lbl_Firmwareversion.Text)
             End Sub)
    End Sub

    ' The update location's lines: the newest version, then the minimum required one.
    <Theory>
    <InlineData(Nothing, Nothing, False)>
    <InlineData("1.31", "SkyAlertRemote: Installed version is up to date.", False)>
    <InlineData("9.0", "Update Available: An update is available.", True)>
    <InlineData("9.0|2.0", "Update Available: This application has detected a mandatory update from your current version to version 2.0.", True)>
    <InlineData("", ": The new version of the application cannot be downloaded at this time.", False)>
    Public Sub CheckForUpdatesFollowsTheUpdateLocation(location As String, message As String, offersDownload As Boolean)
        Dim updateFile = Path.GetTempFileName()
        ' An empty location deletes the temporary file so the update check fails to read it and
        ' reports that the update cannot be downloaded.
        If location = "" Then File.Delete(updateFile) Else File.WriteAllLines(updateFile, location.Split("|"c))
        ' Nothing unsets the variable, so the program is not network-deployed and the check shows
        ' no message at all.
        Environment.SetEnvironmentVariable("CLICKONCE_UPDATE_FILE", If(location Is Nothing, Nothing, updateFile))
        Try
            OnUi(Sub()
                     Dim main = Start()
                     Dim seen = Answering(Sub() main.UpdateMenuItem.PerformClick())
                     Assert.Equal(If(message Is Nothing, 0, 1), seen.Count)
                     If message IsNot Nothing Then Assert.StartsWith(message, seen(0))
                     Assert.Equal(offersDownload, Forms.Form4.Visible)
                     If offersDownload Then
                         Dim link = Forms.Form4.LinkLabel1
                         ' LinkLabel exposes no public click, so its protected OnLinkClicked is
                         ' invoked by reflection; the download fails because Update always throws,
                         ' and the offer window must still close.
                         Answering(Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))}))
                         Assert.False(Forms.Form4.Visible)
                     End If
                 End Sub)
        Finally
            ' The variable is cleared even on failure so later tests do not see a network-deployed
            ' program.
            Environment.SetEnvironmentVariable("CLICKONCE_UPDATE_FILE", Nothing)
            File.Delete(updateFile)
        End Try
    End Sub

    <Fact>
    Public Sub ExitClosesThePortAndTheWindow()
        WithSensor(Reading, Sub(main, sensor)
                 ' Exit must close the serial port as well as hide the main window.
                 main.ExitMenuItem.PerformClick()
                 Assert.False(main.myPort.IsOpen)
                 Assert.False(main.Visible)
             End Sub)
    End Sub

End Class
