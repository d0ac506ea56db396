' Schedules a Windows restart from a form, either daily at an HH:mm time (optionally limited to
' chosen weekdays) or once at a date and time picked in DateTimePicker1. Form1_Load restores the
' saved daily time and starts watching at once through Button1, and startrestart locks the inputs
' and starts Timer1, whose ticks compare the current time with the chosen one. On a match the tick
' clicks Button2, whose stoprestart stops the timer and unlocks the inputs, and then
' neustartcommands starts the delayed restart and appends a log line in the user's Documents
' folder. Button3 stops watching and aborts a pending shutdown, and closing the form saves the
' daily time.
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Shared by neustartcommands, which writes the log, and LinkLabel1, which opens it, so both
    ''' use the same file.
    ''' </summary>
    Private mydocpath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

    Sub neustartcommands()
        ' "/r /t 60" asks Windows to restart after 60 seconds, which leaves time for Button3 to
        ' cancel it with "/a".
        Process.Start("ShutDown", "/r /t 60")
        ' The True argument appends, so each restart adds one line instead of replacing the file.
        Using w As StreamWriter = New StreamWriter(mydocpath + "\RestartLogFile.txt", True)
            w.WriteLine(DateTime.Now.ToString("yyyy-MM-dd @ HH:mm: ") + "Neustart durchgeführt")
        End Using
    End Sub

    ''' <summary>
    ''' The timer is stopped first so that a tick that triggers the restart leaves it stopped; every
    ''' path that does not trigger starts it again before returning.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Timer1.Stop()

        ' Label1 gets the current minute and date in the same "HH:mm dd.MM.yy" pattern that the
        ' once mode compares with DateTimePicker1, and Label3 gets only "HH:mm" for the daily
        ' mode.
        Label1.Text = DateTime.Now.ToString("HH:mm dd.MM.yy")
        Label2.Text = DateTime.Now.ToString("HH:mm") + " Neustartvorgang gestartet..."
        Label3.Text = DateTime.Now.ToString("HH:mm")

        Select Case True

            ' Select Case True runs the first Case whose expression is True, so the daily mode
            ' runs when CheckBox1 is checked and the once mode runs otherwise.
            Case CheckBox1.Checked

                ' CheckBox1.Checked is True here, so this runs the first weekday case whose
                ' condition holds. "dddd" gives the day name of the current culture, so a case
                ' matches only where that name is the German one. If the day matches but the time
                ' does not, control falls through to the no-weekday check and the timer restart.
                Select Case CheckBox1.Checked
                    Case cb_Montag.Checked = True And DateTime.Now.ToString("dddd") = "Montag"

                        ' Example: with "06:00" entered, a tick at 06:00 sets Label3 to "06:00"
                        ' and the texts match, so the restart fires within that minute.
                        If MaskedTextBox1.Text = Label3.Text Then

                            Label3.Text = "Neustart initiert"
                            ' Button2 runs stoprestart before the shutdown command, and Exit Sub
                            ' skips Timer1.Start, so one match schedules the restart only once.
                            Button2.PerformClick()
                            neustartcommands()

                            Exit Sub

                        End If

                    Case cb_Dienstag.Checked = True And DateTime.Now.ToString("dddd") = "Dienstag"

                        If MaskedTextBox1.Text = Label3.Text Then

                            Label3.Text = "Neustart initiert"
                            Button2.PerformClick()
                            neustartcommands()

                            Exit Sub

                        End If

                    Case cb_Mittwoch.Checked = True And DateTime.Now.ToString("dddd") = "Mittwoch"

                        If MaskedTextBox1.Text = Label3.Text Then

                            Label3.Text = "Neustart initiert"
                            Button2.PerformClick()
                            neustartcommands()

                            Exit Sub

                        End If

                    Case cb_Donnerstag.Checked = True And DateTime.Now.ToString("dddd") = "Donnerstag"

                        If MaskedTextBox1.Text = Label3.Text Then

                            Label3.Text = "Neustart initiert"
                            Button2.PerformClick()
                            neustartcommands()

                            Exit Sub

                        End If

                    Case cb_Freitag.Checked = True And DateTime.Now.ToString("dddd") = "Freitag"

                        If MaskedTextBox1.Text = Label3.Text Then

                            Label3.Text = "Neustart initiert"
                            Button2.PerformClick()
                            neustartcommands()

                            Exit Sub

                        End If

                    Case cb_Samstag.Checked = True And DateTime.Now.ToString("dddd") = "Samstag"

                        If MaskedTextBox1.Text = Label3.Text Then

                            Label3.Text = "Neustart initiert"
                            Button2.PerformClick()
                            neustartcommands()

                            Exit Sub

                        End If

                    Case cb_Sonntag.Checked = True And DateTime.Now.ToString("dddd") = "Sonntag"

                        If MaskedTextBox1.Text = Label3.Text Then

                            Label3.Text = "Neustart initiert"
                            Button2.PerformClick()
                            neustartcommands()

                            Exit Sub

                        End If


                End Select

                ' With no weekday ticked, the daily time applies to every day.
                If cb_Montag.Checked = False And cb_Dienstag.Checked = False And cb_Mittwoch.Checked = False And cb_Donnerstag.Checked = False And cb_Freitag.Checked = False And cb_Samstag.Checked = False And cb_Sonntag.Checked = False Then

                    If MaskedTextBox1.Text = Label3.Text Then

                        Label3.Text = "Neustart initiert"
                        Button2.PerformClick()
                        neustartcommands()

                        Exit Sub

                    End If

                End If

                ' Starting the timer again keeps polling until the next matching minute.
                Timer1.Start()

            Case Else

                If CheckBox2.Checked Then

                    ' Both sides use the "HH:mm dd.MM.yy" pattern, so seconds are ignored and the
                    ' match lasts through the chosen minute of the chosen day.
                    If DateTimePicker1.Value.ToString("HH:mm dd.MM.yy") = Label1.Text Then

                        Label3.Text = "Neustart initiert"
                        Button2.PerformClick()
                        neustartcommands()

                        Exit Sub

                    End If

                End If

                Timer1.Start()

        End Select

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "Restart Tool by Max Muster v" + Application.ProductVersion

        ' Restores the time that Form1_Closed saved.
        MaskedTextBox1.Text = My.Settings.restarttime_daily
        CheckBox1.Checked = True
        CheckBox2.Checked = False
        MaskedTextBox1.Enabled = True
        DateTimePicker1.Enabled = False

        ' Setting MinDate to the current moment keeps the picker from choosing a time that has
        ' already passed.
        DateTimePicker1.MinDate = DateTime.Now
        DateTimePicker1.Format = DateTimePickerFormat.Custom
        DateTimePicker1.CustomFormat = "HH:mm dd.MM.yy"

        ' Watching starts as soon as the form loads. If the saved time is empty, startrestart
        ' shows its message and stays stopped.
        Button1.PerformClick()

    End Sub

    Private Sub DateTimePicker1_TextChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.TextChanged
        ' Every tick overwrites Label1 with the formatted current time, so this text shows only
        ' until the next tick.
        Label1.Text = DateTimePicker1.Value
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        ' The two check boxes work as exclusive mode switches: checking one unchecks the other and
        ' enables only its own input. Unchecking a box changes nothing.
        If CheckBox1.Checked = True Then

            CheckBox1.Enabled = True
            CheckBox1.Checked = True
            MaskedTextBox1.Enabled = True
            CheckBox2.Enabled = True
            CheckBox2.Checked = False
            DateTimePicker1.Enabled = False

        End If

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

        If CheckBox2.Checked = True Then

            CheckBox1.Enabled = True
            CheckBox1.Checked = False
            MaskedTextBox1.Enabled = False
            CheckBox2.Enabled = True
            CheckBox2.Checked = True
            DateTimePicker1.Enabled = True

        End If


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        startrestart()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        stoprestart()

    End Sub

    Private Sub startrestart()

        ' The empty-time check applies only to the daily mode, because the once mode takes its
        ' value from the picker.
        If CheckBox2.Checked = False And MaskedTextBox1.Text = "" Then

            Button2.PerformClick()
            MsgBox("Uhrzeit darf nicht leer sein")

        Else

            Label2.Text = DateTime.Now.ToString("HH:mm") + " Neustartvorgang gestartet..."
            ' Locking the inputs while watching keeps the compared values fixed until stoprestart
            ' unlocks them.
            Button1.Enabled = False
            Button2.Enabled = True
            CheckBox1.Enabled = False
            CheckBox2.Enabled = False
            MaskedTextBox1.Enabled = False
            DateTimePicker1.Enabled = False
            Timer1.Start()

        End If

    End Sub

    Private Sub stoprestart()
        Label2.Text = DateTime.Now.ToString("HH:mm") + " Neustartvorgang beendet..."
        Button2.Enabled = False
        Button1.Enabled = True
        CheckBox1.Enabled = True
        CheckBox2.Enabled = True
        MaskedTextBox1.Enabled = True
        DateTimePicker1.Enabled = True
        Timer1.Stop()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Button2.PerformClick()
        ' "/a" aborts a pending shutdown, such as the 60-second restart that neustartcommands
        ' scheduled.
        Process.Start("ShutDown", "/a")

    End Sub

    Private Sub Form1_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed

        ' Only the daily time is saved. The mode, the weekday boxes and the picker value start
        ' from their defaults on the next run.
        My.Settings.restarttime_daily = MaskedTextBox1.Text
        My.Settings.Save()

    End Sub

    Private Sub MaskedTextBox1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MaskedTextBox1.Validating

        Dim trimmedTextBoxValue As String = MaskedTextBox1.Text.Replace(":", "").Trim()

        ' An empty value passes validation here and is rejected later by startrestart in the daily mode.
        If trimmedTextBoxValue = String.Empty Then
            Exit Sub
        End If

        ' Example: "7:30" becomes "730" with length 3, so validation is cancelled and focus stays
        ' in the box.
        If trimmedTextBoxValue.Length < 4 Then
            e.Cancel = True
            Exit Sub
        End If

        ' An attempt to test the first two numbers
        Dim hours As Integer
        ' Example: "09:30" becomes "0930", which gives hours 9 and minutes 30 and is written back
        ' as "09:30".
        If Not Integer.TryParse(trimmedTextBoxValue.Substring(0, 2), hours) Then
            e.Cancel = True
        Else ' If it IS a number, then we're here
            ' Is it within our acceptable range?
            If hours < 0 OrElse hours > 23 Then
                MsgBox("Wir haben nur 24 Stunden! Wähle 00 bis 23")
                e.Cancel = True
            Else

                ' Let's try the next Integer.TryParse
                Dim minutes As Integer
                If Not Integer.TryParse(trimmedTextBoxValue.Substring(2, 2), minutes) Then
                    e.Cancel = True
                Else ' If it IS a number, then we're here
                    ' Is it within our acceptable range?
                    If minutes < 0 OrElse minutes > 59 Then
                        MsgBox("Wir haben nur 59 Minuten! Wähle 00 bis 59")
                        e.Cancel = True
                    Else
                        ' We did it! MaskedTextBox1 now contains valid numbers for HH and MM,
                        ' written as "HH:mm" like the time that Timer1_Tick compares it with
                        MaskedTextBox1.Text = hours.ToString("00") + ":" + minutes.ToString("00")
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' The log file exists only after the first logged restart; until then there is nothing to open.
        If File.Exists(mydocpath + "\RestartLogFile.txt") Then
            ' Process.Start with a file path opens the log in the program registered for .txt
            ' files.
            Process.Start(mydocpath + "\RestartLogFile.txt")
        End If

    End Sub

End Class
