<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cb_Mittwoch = New System.Windows.Forms.CheckBox()
        Me.cb_Sonntag = New System.Windows.Forms.CheckBox()
        Me.cb_Samstag = New System.Windows.Forms.CheckBox()
        Me.cb_Freitag = New System.Windows.Forms.CheckBox()
        Me.cb_Donnerstag = New System.Windows.Forms.CheckBox()
        Me.cb_Dienstag = New System.Windows.Forms.CheckBox()
        Me.cb_Montag = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(53, 132)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Start"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(134, 132)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Stop"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(131, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "DateTime"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(50, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Comic Sans MS", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(46, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 38)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "00:00"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(116, 17)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Täglich Neustarten"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(134, 12)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(108, 17)
        Me.CheckBox2.TabIndex = 8
        Me.CheckBox2.Text = "Gezielter neustart"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(59, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Uhr"
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Location = New System.Drawing.Point(12, 35)
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(41, 20)
        Me.MaskedTextBox1.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Comic Sans MS", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(143, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 38)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Uhr"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(199, 198)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "Abbruch"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cb_Mittwoch
        '
        Me.cb_Mittwoch.AutoSize = True
        Me.cb_Mittwoch.Checked = My.MySettings.Default.cb_Mittwoch
        Me.cb_Mittwoch.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "cb_Mittwoch", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cb_Mittwoch.Location = New System.Drawing.Point(84, 61)
        Me.cb_Mittwoch.Name = "cb_Mittwoch"
        Me.cb_Mittwoch.Size = New System.Drawing.Size(37, 17)
        Me.cb_Mittwoch.TabIndex = 19
        Me.cb_Mittwoch.Text = "Mi"
        Me.cb_Mittwoch.UseVisualStyleBackColor = True
        '
        'cb_Sonntag
        '
        Me.cb_Sonntag.AutoSize = True
        Me.cb_Sonntag.Checked = My.MySettings.Default.cb_Sonntag
        Me.cb_Sonntag.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "cb_Sonntag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cb_Sonntag.Location = New System.Drawing.Point(84, 37)
        Me.cb_Sonntag.Name = "cb_Sonntag"
        Me.cb_Sonntag.Size = New System.Drawing.Size(39, 17)
        Me.cb_Sonntag.TabIndex = 18
        Me.cb_Sonntag.Text = "So"
        Me.cb_Sonntag.UseVisualStyleBackColor = True
        '
        'cb_Samstag
        '
        Me.cb_Samstag.AutoSize = True
        Me.cb_Samstag.Checked = My.MySettings.Default.cb_Samstag
        Me.cb_Samstag.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "cb_Samstag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cb_Samstag.Location = New System.Drawing.Point(84, 84)
        Me.cb_Samstag.Name = "cb_Samstag"
        Me.cb_Samstag.Size = New System.Drawing.Size(39, 17)
        Me.cb_Samstag.TabIndex = 17
        Me.cb_Samstag.Text = "Sa"
        Me.cb_Samstag.UseVisualStyleBackColor = True
        '
        'cb_Freitag
        '
        Me.cb_Freitag.AutoSize = True
        Me.cb_Freitag.Checked = My.MySettings.Default.cb_Freitag
        Me.cb_Freitag.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "cb_Freitag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cb_Freitag.Location = New System.Drawing.Point(50, 84)
        Me.cb_Freitag.Name = "cb_Freitag"
        Me.cb_Freitag.Size = New System.Drawing.Size(35, 17)
        Me.cb_Freitag.TabIndex = 16
        Me.cb_Freitag.Text = "Fr"
        Me.cb_Freitag.UseVisualStyleBackColor = True
        '
        'cb_Donnerstag
        '
        Me.cb_Donnerstag.AutoSize = True
        Me.cb_Donnerstag.Checked = My.MySettings.Default.cb_Donnerstag
        Me.cb_Donnerstag.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "cb_Donnerstag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cb_Donnerstag.Location = New System.Drawing.Point(12, 84)
        Me.cb_Donnerstag.Name = "cb_Donnerstag"
        Me.cb_Donnerstag.Size = New System.Drawing.Size(40, 17)
        Me.cb_Donnerstag.TabIndex = 15
        Me.cb_Donnerstag.Text = "Do"
        Me.cb_Donnerstag.UseVisualStyleBackColor = True
        '
        'cb_Dienstag
        '
        Me.cb_Dienstag.AutoSize = True
        Me.cb_Dienstag.Checked = My.MySettings.Default.cb_Dienstag
        Me.cb_Dienstag.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "cb_Dienstag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cb_Dienstag.Location = New System.Drawing.Point(50, 61)
        Me.cb_Dienstag.Name = "cb_Dienstag"
        Me.cb_Dienstag.Size = New System.Drawing.Size(36, 17)
        Me.cb_Dienstag.TabIndex = 14
        Me.cb_Dienstag.Text = "Di"
        Me.cb_Dienstag.UseVisualStyleBackColor = True
        '
        'cb_Montag
        '
        Me.cb_Montag.AutoSize = True
        Me.cb_Montag.Checked = My.MySettings.Default.cb_Montag
        Me.cb_Montag.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "cb_Montag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cb_Montag.Location = New System.Drawing.Point(12, 61)
        Me.cb_Montag.Name = "cb_Montag"
        Me.cb_Montag.Size = New System.Drawing.Size(41, 17)
        Me.cb_Montag.TabIndex = 13
        Me.cb_Montag.Text = "Mo"
        Me.cb_Montag.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Checked = False
        Me.DateTimePicker1.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DateTimerPicker1Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(134, 35)
        Me.DateTimePicker1.MinDate = New Date(2018, 4, 12, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(131, 20)
        Me.DateTimePicker1.TabIndex = 5
        Me.DateTimePicker1.Value = My.MySettings.Default.DateTimerPicker1Value
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(-3, 207)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(25, 13)
        Me.LinkLabel1.TabIndex = 20
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Log"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(273, 220)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.cb_Mittwoch)
        Me.Controls.Add(Me.cb_Sonntag)
        Me.Controls.Add(Me.cb_Samstag)
        Me.Controls.Add(Me.cb_Freitag)
        Me.Controls.Add(Me.cb_Donnerstag)
        Me.Controls.Add(Me.cb_Dienstag)
        Me.Controls.Add(Me.cb_Montag)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.MaskedTextBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Restart Tool by Max Muster"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents cb_Montag As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Dienstag As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Donnerstag As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Freitag As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Samstag As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Sonntag As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Mittwoch As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As LinkLabel
End Class
