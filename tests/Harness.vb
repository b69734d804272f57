<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the program as its message loop would: every step runs on one thread, which holds the
' program's default form instances (My.Forms) and pumps their timers.
Module Harness

    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly uiThread As Threading.Thread = StartUiThread()

    Private Function StartUiThread() As Threading.Thread
        Dim thread As New Threading.Thread(Sub()
                                               For Each steps In work.GetConsumingEnumerable()
                                                   steps()
                                               Next
                                           End Sub) With {.IsBackground = True}
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    ' Runs the steps on the UI thread and throws on what they throw.
    Sub OnUi(steps As Action)
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using done As New Threading.ManualResetEventSlim
            work.Add(Sub()
                         Try
                             steps()
                         Catch ex As Exception
                             failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        failure?.Throw()
    End Sub

    ReadOnly Property Forms As Remote_Sensor_Logger.My.MyProject.MyForms
        Get
            Return Remote_Sensor_Logger.My.MyProject.Forms
        End Get
    End Property

    ReadOnly Property Settings As Remote_Sensor_Logger.My.MySettings
        Get
            Return Remote_Sensor_Logger.My.MySettings.Default
        End Get
    End Property

    ReadOnly Property ErrorLog As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Gallavex", "SkyAlert", "skyalertremote_error.txt")

    ' Starts the program afresh with these saved settings: new forms, and the main one shown.
    Function Start(Optional port As String = "", Optional dataPath As String = "") As Remote_Sensor_Logger.Form1
        Forms.Form1.Close_App()
        Forms.Form1 = Nothing
        Forms.Form2 = Nothing
        Forms.Form3 = Nothing
        Forms.Form4 = Nothing
        Settings.Reset()
        Settings.ComPort = port
        Settings.remotelogdata = dataPath
        Forms.Form1.Show()
        Application.DoEvents()
        Return Forms.Form1
    End Function

    ' Starts the program with a sensor stand-in, answering with these lines, as its saved port and
    ' with a data file beside it, and runs the steps on the UI thread.
    Sub WithSensor(reading As String(), steps As Action(Of Remote_Sensor_Logger.Form1, Sensor))
        Using sensor As New Sensor(reading)
            OnUi(Sub() steps(Start(sensor.Port, sensor.DataFile), sensor))
        End Using
    End Sub

    ' Pumps the UI thread's messages until done, or False after the given time.
    Function WaitFor(done As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim deadline = Date.Now.AddSeconds(seconds)
        Do Until done()
            If Date.Now > deadline Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ' Runs the steps while a timer answers each modal window they open: a message box with the
    ' given answer, the save dialog with fileName typed in, or cancelled when there is none.
    ' Returns each window's caption and message.
    Function Answering(steps As Action, Optional fileName As String = Nothing, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim seen As New List(Of String)
        Using closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick,
                Sub()
                    For Each window In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                        Dim message = window.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        seen.Add(window.Text & If(message Is Nothing, "", ": " & message.GetValue(window)))
                        If message IsNot Nothing Then
                            window.DialogResult = answer
                        ElseIf fileName Is Nothing Then
                            window.DialogResult = DialogResult.Cancel
                        Else
                            Dim controls = All(window)
                            controls.OfType(Of ComboBox)().First(Function(c) c.Text = Forms.Form1.SaveFileDialog1.FileName).Text = fileName
                            controls.OfType(Of Button)().First(Function(b) b.Text.Contains("Save")).PerformClick()
                        End If
                    Next
                End Sub
            closer.Start()
            steps()
        End Using
        Return seen
    End Function

    Private Function All(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) All(c).Prepend(c))
    End Function

End Module

' The sensor stand-in (stubs/sensor.py) on a port of its own in a folder of its own.
Class Sensor
    Implements IDisposable

    ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ReadOnly Property Port As String = Path.Combine(folder, "tty")
    ReadOnly Property DataFile As String = Path.Combine(folder, "remotedata.txt")
    ReadOnly readingFile As String = Path.Combine(folder, "reading.txt")
    ReadOnly process As Process

    ' No lines leave the sensor silent.
    Sub New(ParamArray reading As String())
        Answer(reading)
        process = Process.Start(New ProcessStartInfo("python3", $"""{Path.Combine(AppContext.BaseDirectory, "sensor.py")}"" ""{Port}"" ""{readingFile}""") With {.UseShellExecute = False})
        Dim deadline = Date.Now.AddSeconds(10)
        Do Until File.Exists(Port) OrElse Date.Now > deadline
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Sub Answer(ParamArray reading As String())
        File.WriteAllLines(readingFile, reading)
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        process.Kill()
        process.WaitForExit()
        Directory.Delete(folder, True)
    End Sub

End Class
