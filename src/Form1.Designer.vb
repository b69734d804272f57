<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Ambient_Label = New System.Windows.Forms.Label
        Me.Sky_Label = New System.Windows.Forms.Label
        Me.Moisture_Label = New System.Windows.Forms.Label
        Me.Light_Label = New System.Windows.Forms.Label
        Me.Humidity_Label = New System.Windows.Forms.Label
        Me.Wind_Label = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ContentsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Dew_Label = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Timer_Main = New System.Windows.Forms.Timer(Me.components)
        Me.Write_Label = New System.Windows.Forms.Label
        Me.TimerLabel = New System.Windows.Forms.Timer(Me.components)
        Me.lblTimeofDay = New System.Windows.Forms.Label
        Me.TimerRetry = New System.Windows.Forms.Timer(Me.components)
        Me.TimerConnect = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PBarWind = New System.Windows.Forms.Label
        Me.PBarHumidity = New System.Windows.Forms.Label
        Me.PBarDew = New System.Windows.Forms.Label
        Me.PBarBrightness = New System.Windows.Forms.Label
        Me.PBarMoisture = New System.Windows.Forms.Label
        Me.PBarSky = New System.Windows.Forms.Label
        Me.PBarAmbient = New System.Windows.Forms.Label
        Me.PBarBaro = New System.Windows.Forms.Label
        Me.Baro_Label = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ambient Temp:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(12, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Sky Temp:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(12, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Dampness:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Silver
        Me.Label5.Location = New System.Drawing.Point(12, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Brightness:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(12, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Humidity:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(12, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Wind Speed:"
        '
        'Ambient_Label
        '
        Me.Ambient_Label.AutoSize = True
        Me.Ambient_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ambient_Label.ForeColor = System.Drawing.Color.LimeGreen
        Me.Ambient_Label.Location = New System.Drawing.Point(251, 8)
        Me.Ambient_Label.Name = "Ambient_Label"
        Me.Ambient_Label.Size = New System.Drawing.Size(23, 13)
        Me.Ambient_Label.TabIndex = 7
        Me.Ambient_Label.Text = "-  -"
        '
        'Sky_Label
        '
        Me.Sky_Label.AutoSize = True
        Me.Sky_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sky_Label.ForeColor = System.Drawing.Color.LimeGreen
        Me.Sky_Label.Location = New System.Drawing.Point(251, 28)
        Me.Sky_Label.Name = "Sky_Label"
        Me.Sky_Label.Size = New System.Drawing.Size(23, 13)
        Me.Sky_Label.TabIndex = 8
        Me.Sky_Label.Text = "-  -"
        '
        'Moisture_Label
        '
        Me.Moisture_Label.AutoSize = True
        Me.Moisture_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Moisture_Label.ForeColor = System.Drawing.Color.LimeGreen
        Me.Moisture_Label.Location = New System.Drawing.Point(251, 48)
        Me.Moisture_Label.Name = "Moisture_Label"
        Me.Moisture_Label.Size = New System.Drawing.Size(23, 13)
        Me.Moisture_Label.TabIndex = 10
        Me.Moisture_Label.Text = "-  -"
        '
        'Light_Label
        '
        Me.Light_Label.AutoSize = True
        Me.Light_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Light_Label.ForeColor = System.Drawing.Color.LimeGreen
        Me.Light_Label.Location = New System.Drawing.Point(251, 68)
        Me.Light_Label.Name = "Light_Label"
        Me.Light_Label.Size = New System.Drawing.Size(23, 13)
        Me.Light_Label.TabIndex = 11
        Me.Light_Label.Text = "-  -"
        '
        'Humidity_Label
        '
        Me.Humidity_Label.AutoSize = True
        Me.Humidity_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Humidity_Label.ForeColor = System.Drawing.Color.LimeGreen
        Me.Humidity_Label.Location = New System.Drawing.Point(251, 108)
        Me.Humidity_Label.Name = "Humidity_Label"
        Me.Humidity_Label.Size = New System.Drawing.Size(23, 13)
        Me.Humidity_Label.TabIndex = 12
        Me.Humidity_Label.Text = "-  -"
        '
        'Wind_Label
        '
        Me.Wind_Label.AutoSize = True
        Me.Wind_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wind_Label.ForeColor = System.Drawing.Color.LimeGreen
        Me.Wind_Label.Location = New System.Drawing.Point(251, 128)
        Me.Wind_Label.Name = "Wind_Label"
        Me.Wind_Label.Size = New System.Drawing.Size(23, 13)
        Me.Wind_Label.TabIndex = 13
        Me.Wind_Label.Text = "-  -"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(327, 24)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "File"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ExitMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(89, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Image = Global.Remote_Sensor_Logger.My.Resources.Resources._011
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitMenuItem.Text = "Exit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Image = CType(resources.GetObject("SettingsMenuItem.Image"), System.Drawing.Image)
        Me.SettingsMenuItem.Name = "SettingsMenuItem"
        Me.SettingsMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SettingsMenuItem.Text = "Settings"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateMenuItem, Me.ToolStripSeparator2, Me.ContentsMenuItem, Me.ToolStripSeparator3, Me.AboutMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'UpdateMenuItem
        '
        Me.UpdateMenuItem.Image = Global.Remote_Sensor_Logger.My.Resources.Resources.Setup2
        Me.UpdateMenuItem.Name = "UpdateMenuItem"
        Me.UpdateMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.UpdateMenuItem.Text = "Check for Updates..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(177, 6)
        '
        'ContentsMenuItem
        '
        Me.ContentsMenuItem.Image = Global.Remote_Sensor_Logger.My.Resources.Resources.whrstart
        Me.ContentsMenuItem.Name = "ContentsMenuItem"
        Me.ContentsMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ContentsMenuItem.Text = "Contents"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(177, 6)
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Image = Global.Remote_Sensor_Logger.My.Resources.Resources.s021
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AboutMenuItem.Text = "About..."
        '
        'Dew_Label
        '
        Me.Dew_Label.AutoSize = True
        Me.Dew_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dew_Label.ForeColor = System.Drawing.Color.LimeGreen
        Me.Dew_Label.Location = New System.Drawing.Point(251, 88)
        Me.Dew_Label.Name = "Dew_Label"
        Me.Dew_Label.Size = New System.Drawing.Size(23, 13)
        Me.Dew_Label.TabIndex = 15
        Me.Dew_Label.Text = "-  -"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Silver
        Me.Label3.Location = New System.Drawing.Point(12, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Dew Point:"
        '
        'Timer_Main
        '
        '
        'Write_Label
        '
        Me.Write_Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Write_Label.ForeColor = System.Drawing.Color.Silver
        Me.Write_Label.Location = New System.Drawing.Point(10, 206)
        Me.Write_Label.Name = "Write_Label"
        Me.Write_Label.Size = New System.Drawing.Size(307, 13)
        Me.Write_Label.TabIndex = 16
        Me.Write_Label.Text = "Paused"
        '
        'TimerLabel
        '
        '
        'lblTimeofDay
        '
        Me.lblTimeofDay.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblTimeofDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeofDay.ForeColor = System.Drawing.Color.Black
        Me.lblTimeofDay.Location = New System.Drawing.Point(160, 6)
        Me.lblTimeofDay.Name = "lblTimeofDay"
        Me.lblTimeofDay.Size = New System.Drawing.Size(164, 13)
        Me.lblTimeofDay.TabIndex = 17
        Me.lblTimeofDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TimerRetry
        '
        '
        'TimerConnect
        '
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PBarBaro)
        Me.Panel1.Controls.Add(Me.Baro_Label)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.PBarWind)
        Me.Panel1.Controls.Add(Me.PBarHumidity)
        Me.Panel1.Controls.Add(Me.PBarDew)
        Me.Panel1.Controls.Add(Me.PBarBrightness)
        Me.Panel1.Controls.Add(Me.PBarMoisture)
        Me.Panel1.Controls.Add(Me.PBarSky)
        Me.Panel1.Controls.Add(Me.PBarAmbient)
        Me.Panel1.Controls.Add(Me.Moisture_Label)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Light_Label)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Sky_Label)
        Me.Panel1.Controls.Add(Me.Humidity_Label)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Ambient_Label)
        Me.Panel1.Controls.Add(Me.Wind_Label)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Dew_Label)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(10, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(307, 169)
        Me.Panel1.TabIndex = 42
        '
        'PBarWind
        '
        Me.PBarWind.BackColor = System.Drawing.Color.LimeGreen
        Me.PBarWind.Location = New System.Drawing.Point(107, 131)
        Me.PBarWind.Name = "PBarWind"
        Me.PBarWind.Size = New System.Drawing.Size(100, 10)
        Me.PBarWind.TabIndex = 48
        '
        'PBarHumidity
        '
        Me.PBarHumidity.BackColor = System.Drawing.Color.LimeGreen
        Me.PBarHumidity.Location = New System.Drawing.Point(107, 111)
        Me.PBarHumidity.Name = "PBarHumidity"
        Me.PBarHumidity.Size = New System.Drawing.Size(100, 10)
        Me.PBarHumidity.TabIndex = 47
        '
        'PBarDew
        '
        Me.PBarDew.BackColor = System.Drawing.Color.LimeGreen
        Me.PBarDew.Location = New System.Drawing.Point(107, 91)
        Me.PBarDew.Name = "PBarDew"
        Me.PBarDew.Size = New System.Drawing.Size(100, 10)
        Me.PBarDew.TabIndex = 46
        '
        'PBarBrightness
        '
        Me.PBarBrightness.BackColor = System.Drawing.Color.LimeGreen
        Me.PBarBrightness.Location = New System.Drawing.Point(107, 71)
        Me.PBarBrightness.Name = "PBarBrightness"
        Me.PBarBrightness.Size = New System.Drawing.Size(100, 10)
        Me.PBarBrightness.TabIndex = 45
        '
        'PBarMoisture
        '
        Me.PBarMoisture.BackColor = System.Drawing.Color.LimeGreen
        Me.PBarMoisture.Location = New System.Drawing.Point(107, 51)
        Me.PBarMoisture.Name = "PBarMoisture"
        Me.PBarMoisture.Size = New System.Drawing.Size(100, 10)
        Me.PBarMoisture.TabIndex = 44
        '
        'PBarSky
        '
        Me.PBarSky.BackColor = System.Drawing.Color.LimeGreen
        Me.PBarSky.Location = New System.Drawing.Point(107, 31)
        Me.PBarSky.Name = "PBarSky"
        Me.PBarSky.Size = New System.Drawing.Size(100, 10)
        Me.PBarSky.TabIndex = 43
        '
        'PBarAmbient
        '
        Me.PBarAmbient.BackColor = System.Drawing.Color.LimeGreen
        Me.PBarAmbient.Location = New System.Drawing.Point(107, 11)
        Me.PBarAmbient.Name = "PBarAmbient"
        Me.PBarAmbient.Size = New System.Drawing.Size(100, 10)
        Me.PBarAmbient.TabIndex = 42
        '
        'PBarBaro
        '
        Me.PBarBaro.BackColor = System.Drawing.Color.LimeGreen
        Me.PBarBaro.Location = New System.Drawing.Point(107, 151)
        Me.PBarBaro.Name = "PBarBaro"
        Me.PBarBaro.Size = New System.Drawing.Size(100, 10)
        Me.PBarBaro.TabIndex = 51
        '
        'Baro_Label
        '
        Me.Baro_Label.AutoSize = True
        Me.Baro_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Baro_Label.ForeColor = System.Drawing.Color.LimeGreen
        Me.Baro_Label.Location = New System.Drawing.Point(251, 148)
        Me.Baro_Label.Name = "Baro_Label"
        Me.Baro_Label.Size = New System.Drawing.Size(23, 13)
        Me.Baro_Label.TabIndex = 50
        Me.Baro_Label.Text = "-  -"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(12, 148)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 13)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "Baro Pressure:"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(327, 222)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTimeofDay)
        Me.Controls.Add(Me.Write_Label)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SkyAlert Remote"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Ambient_Label As System.Windows.Forms.Label
    Friend WithEvents Sky_Label As System.Windows.Forms.Label
    Friend WithEvents Moisture_Label As System.Windows.Forms.Label
    Friend WithEvents Light_Label As System.Windows.Forms.Label
    Friend WithEvents Humidity_Label As System.Windows.Forms.Label
    Friend WithEvents Wind_Label As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer_Main As System.Windows.Forms.Timer
    Friend WithEvents Write_Label As System.Windows.Forms.Label
    Friend WithEvents TimerLabel As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTimeofDay As System.Windows.Forms.Label
    Friend WithEvents ContentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerRetry As System.Windows.Forms.Timer
    Friend WithEvents TimerConnect As System.Windows.Forms.Timer
    Friend WithEvents Dew_Label As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents UpdateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PBarWind As System.Windows.Forms.Label
    Friend WithEvents PBarHumidity As System.Windows.Forms.Label
    Friend WithEvents PBarDew As System.Windows.Forms.Label
    Friend WithEvents PBarBrightness As System.Windows.Forms.Label
    Friend WithEvents PBarMoisture As System.Windows.Forms.Label
    Friend WithEvents PBarSky As System.Windows.Forms.Label
    Friend WithEvents PBarAmbient As System.Windows.Forms.Label
    Friend WithEvents PBarBaro As System.Windows.Forms.Label
    Friend WithEvents Baro_Label As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class
