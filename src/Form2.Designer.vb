<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnConnect = New System.Windows.Forms.Button
        Me.lblComResult = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.IntervalNmUpDn = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSaveDialog = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComPortCombo = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButtonFarenheit = New System.Windows.Forms.RadioButton
        Me.RadioButtonCelsius = New System.Windows.Forms.RadioButton
        Me.btnSaveExit = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.IntervalNmUpDn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnConnect
        '
        Me.btnConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.Location = New System.Drawing.Point(129, 37)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(64, 23)
        Me.btnConnect.TabIndex = 24
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'lblComResult
        '
        Me.lblComResult.AutoSize = True
        Me.lblComResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComResult.ForeColor = System.Drawing.Color.Blue
        Me.lblComResult.Location = New System.Drawing.Point(201, 41)
        Me.lblComResult.Name = "lblComResult"
        Me.lblComResult.Size = New System.Drawing.Size(0, 13)
        Me.lblComResult.TabIndex = 23
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(9, 41)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 13)
        Me.Label36.TabIndex = 21
        Me.Label36.Text = "Com Port:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.IntervalNmUpDn)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnSaveDialog)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ComPortCombo)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.btnConnect)
        Me.GroupBox1.Controls.Add(Me.lblComResult)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(302, 138)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Program Settings"
        '
        'IntervalNmUpDn
        '
        Me.IntervalNmUpDn.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "IntervalUpdate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.IntervalNmUpDn.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.IntervalNmUpDn.Location = New System.Drawing.Point(129, 94)
        Me.IntervalNmUpDn.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.IntervalNmUpDn.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.IntervalNmUpDn.Name = "IntervalNmUpDn"
        Me.IntervalNmUpDn.Size = New System.Drawing.Size(64, 20)
        Me.IntervalNmUpDn.TabIndex = 34
        Me.IntervalNmUpDn.Value = My.MySettings.Default.IntervalUpdate
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(200, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "seconds"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Update Interval:"
        '
        'btnSaveDialog
        '
        Me.btnSaveDialog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDialog.Location = New System.Drawing.Point(129, 65)
        Me.btnSaveDialog.Name = "btnSaveDialog"
        Me.btnSaveDialog.Size = New System.Drawing.Size(64, 23)
        Me.btnSaveDialog.TabIndex = 27
        Me.btnSaveDialog.Text = "Save to..."
        Me.btnSaveDialog.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = " Data File Path:"
        '
        'ComPortCombo
        '
        Me.ComPortCombo.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ComPort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComPortCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComPortCombo.FormattingEnabled = True
        Me.ComPortCombo.Location = New System.Drawing.Point(63, 37)
        Me.ComPortCombo.Name = "ComPortCombo"
        Me.ComPortCombo.Size = New System.Drawing.Size(62, 21)
        Me.ComPortCombo.TabIndex = 22
        Me.ComPortCombo.Text = My.MySettings.Default.ComPort
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Temperature Scale:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButtonFarenheit)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.RadioButtonCelsius)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(14, 156)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(302, 78)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Locally Displayed Readings"
        '
        'RadioButtonFarenheit
        '
        Me.RadioButtonFarenheit.AutoSize = True
        Me.RadioButtonFarenheit.Checked = My.MySettings.Default.RBFarenheit
        Me.RadioButtonFarenheit.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "RBFarenheit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonFarenheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonFarenheit.Location = New System.Drawing.Point(135, 49)
        Me.RadioButtonFarenheit.Name = "RadioButtonFarenheit"
        Me.RadioButtonFarenheit.Size = New System.Drawing.Size(69, 17)
        Me.RadioButtonFarenheit.TabIndex = 30
        Me.RadioButtonFarenheit.Text = "Farenheit"
        Me.RadioButtonFarenheit.UseVisualStyleBackColor = True
        '
        'RadioButtonCelsius
        '
        Me.RadioButtonCelsius.AutoSize = True
        Me.RadioButtonCelsius.Checked = My.MySettings.Default.RBCelsius
        Me.RadioButtonCelsius.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "RBCelsius", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonCelsius.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCelsius.Location = New System.Drawing.Point(135, 26)
        Me.RadioButtonCelsius.Name = "RadioButtonCelsius"
        Me.RadioButtonCelsius.Size = New System.Drawing.Size(58, 17)
        Me.RadioButtonCelsius.TabIndex = 29
        Me.RadioButtonCelsius.TabStop = True
        Me.RadioButtonCelsius.Text = "Celsius"
        Me.RadioButtonCelsius.UseVisualStyleBackColor = True
        '
        'btnSaveExit
        '
        Me.btnSaveExit.Location = New System.Drawing.Point(240, 242)
        Me.btnSaveExit.Name = "btnSaveExit"
        Me.btnSaveExit.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveExit.TabIndex = 28
        Me.btnSaveExit.Text = "Save/Exit"
        Me.btnSaveExit.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(331, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSaveExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.IntervalNmUpDn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents lblComResult As System.Windows.Forms.Label
    Friend WithEvents ComPortCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonFarenheit As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCelsius As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSaveDialog As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveExit As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents IntervalNmUpDn As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
