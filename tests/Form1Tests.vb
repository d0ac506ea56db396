<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test shows Form1 as the program does: its Load starts the daily schedule from My.Settings.
' The timer ticks only while Pump runs the message loop. stubs/ShutDown, first on PATH, logs what
' the program asked for to ShutDown.log in the home folder, which is also the documents folder.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly documents As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    Private ReadOnly shutDownLog As String = Path.Combine(documents, "ShutDown.log")
    Private form As Form1

    Public Sub New()
        ' Both logs are deleted first, so any log found later was written during this test;
        ' File.Delete does nothing when the file is absent.
        File.Delete(shutDownLog)
        File.Delete(Path.Combine(documents, "RestartLogFile.txt"))
        ' The daily time is the current minute, with a few seconds left in it; no weekday is checked.
        While DateTime.Now.Second >= 55
            ' If the clock shows second 57, this waits about three seconds, until second 0 of the
            ' next minute.
            Threading.Thread.Sleep(100)
        End While
        ' HH:mm gives a 24-hour time with leading zeros, such as 09:05.
        My.Settings.restarttime_daily = DateTime.Now.ToString("HH:mm")
        For days As Integer = 0 To 6
            ' Today and the six following days cover all seven weekday settings. The keys use the
            ' current culture's long day names, so each test starts with no weekday chosen.
            My.Settings("cb_" & DateTime.Now.AddDays(days).ToString("dddd")) = False
        Next
        ' Showing the form raises Load, which reads the settings written above.
        form = New Form1()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit builds a new instance for each test, so each test gets its own form, and the form
        ' is released here.
        form.Dispose()
    End Sub

    Private Sub Pump(seconds As Double, Optional done As Func(Of Boolean) = Nothing)
        ' Messages are handled every 50 ms until the deadline or until done returns True.
        ' Pump(2.5) with no condition runs for about 2.5 seconds.
        Dim until As DateTime = DateTime.Now.AddSeconds(seconds)
        While DateTime.Now < until AndAlso (done Is Nothing OrElse Not done())
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
    End Sub

    Private Function Asked() As String
        Pump(5, Function() File.Exists(shutDownLog))
        ' If the stub writes nothing within five seconds, this returns an empty string, so the
        ' assertion shows a mismatch instead of throwing.
        Return If(File.Exists(shutDownLog), File.ReadAllText(shutDownLog).Trim(), "")
    End Function

    Private Sub AssertRestarted()
        Assert.Equal("/r /t 60", Asked())
        ' Only the last line is checked, so earlier lines in the restart log are allowed.
        Assert.EndsWith("Neustart durchgeführt", File.ReadAllLines(Path.Combine(documents, "RestartLogFile.txt")).Last())
        Assert.Equal("Neustart initiert", form.Label3.Text)
        Assert.False(form.Timer1.Enabled)
    End Sub

    <Theory>
    <InlineData("HH:mm")>
    <InlineData("HHmm")>
    Public Sub DailyRestartFiresAtTheSetTime(typed As String)
        form.Button2.PerformClick()
        form.MaskedTextBox1.Text = DateTime.Now.ToString(typed)
        ' Moving the focus from the time box to Button1 runs the time box's validation before the
        ' click. The HHmm case checks that a time typed without a colon also passes.
        form.MaskedTextBox1.Focus()
        form.Button1.Focus()
        form.Button1.PerformClick()
        AssertRestarted()
    End Sub

    <Theory>
    <InlineData(0, True)>
    <InlineData(1, False)>
    Public Sub WeekdayBoxLimitsTheRestartToItsDay(daysAhead As Integer, fires As Boolean)
        ' A box for today must fire, but a box for tomorrow must leave the timer running with no
        ' log after 2.5 seconds.
        CType(form.Controls("cb_" & DateTime.Now.AddDays(daysAhead).ToString("dddd")), CheckBox).Checked = True
        If fires Then
            AssertRestarted()
        Else
            Pump(2.5)
            Assert.False(File.Exists(shutDownLog))
            Assert.True(form.Timer1.Enabled)
            Assert.NotEqual("Neustart initiert", form.Label3.Text)
        End If
    End Sub

    <Fact>
    Public Sub OneTimeRestartFiresAtTheChosenMinute()
        form.Button2.PerformClick()
        form.CheckBox2.Checked = True
        form.MaskedTextBox1.Text = DateTime.Now.AddHours(1).ToString("HH:mm")
        ' The time box is an hour ahead and the picker holds the current minute, so a restart now
        ' shows that the one-time mode follows the picker.
        form.DateTimePicker1.Value = DateTime.Now
        form.Button1.PerformClick()
        AssertRestarted()
    End Sub

    <Fact>
    Public Sub StartLocksTheSettingsAndStopUnlocksThemWithoutRestart()
        Assert.True(form.Timer1.Enabled)
        ' Or evaluates all three operands, so this checks that every settings control is locked
        ' after Load.
        Assert.False(form.CheckBox1.Enabled Or form.CheckBox2.Enabled Or form.MaskedTextBox1.Enabled)
        form.Button2.PerformClick()
        Assert.False(form.Timer1.Enabled)
        Assert.True(form.CheckBox1.Enabled And form.CheckBox2.Enabled And form.MaskedTextBox1.Enabled)
        Pump(2.5)
        Assert.False(File.Exists(shutDownLog))
    End Sub

    <Fact>
    Public Sub AbbruchStopsAndAbortsTheRestart()
        form.Button3.PerformClick()
        Assert.Equal("/a", Asked())
        Assert.False(form.Timer1.Enabled)
    End Sub

    <Theory>
    <InlineData("12", False)>
    <InlineData("ab:cd", False)>
    <InlineData("23:59", True)>
    Public Sub TimeBoxKeepsTheFocusUntilTheTimeIsValid(time As String, passes As Boolean)
        form.Button2.PerformClick()
        form.MaskedTextBox1.Text = time
        form.MaskedTextBox1.Focus()
        form.Button1.Focus()
        ' Focus stays in the time box only for invalid text: "12" and "ab:cd" keep it, and "23:59"
        ' lets it move on.
        Assert.Equal(Not passes, form.ActiveControl Is form.MaskedTextBox1)
    End Sub

    <Fact>
    Public Sub LogLinkOpensNothingBeforeTheFirstRestart()
        ' OnLinkClicked is protected, so reflection calls it to raise LinkClicked. The restart log
        ' was deleted, so the handler must cope with its absence.
        Dim onLinkClicked = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.Null(Record.Exception(Sub() onLinkClicked.Invoke(form.LinkLabel1, {New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0))})))
    End Sub

    <Fact>
    Public Sub ModeBoxesExcludeEachOther()
        form.Button2.PerformClick()
        form.CheckBox2.Checked = True
        ' Checking one mode box clears the other and swaps which input control is enabled.
        Assert.False(form.CheckBox1.Checked Or form.MaskedTextBox1.Enabled)
        Assert.True(form.DateTimePicker1.Enabled)
        form.CheckBox1.Checked = True
        Assert.False(form.CheckBox2.Checked Or form.DateTimePicker1.Enabled)
        Assert.True(form.MaskedTextBox1.Enabled)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedAndShownAgain()
        Dim time As String = DateTime.Now.AddHours(1).ToString("HH:mm")
        Dim chosen As DateTime = DateTime.Today.AddDays(2).AddHours(8)
        form.MaskedTextBox1.Text = time
        form.cb_Freitag.Checked = True
        form.DateTimePicker1.Value = chosen
        ' The settings change as soon as the controls change, before the form is closed.
        Assert.True(My.Settings.cb_Freitag)
        Assert.Equal(chosen, My.Settings.DateTimerPicker1Value)
        form.Close()
        ' Reload drops values that were never saved, so the time read back must have been saved on
        ' close.
        My.Settings.Reload()
        Assert.Equal(time, My.Settings.restarttime_daily)
        form = New Form1()
        form.Show()
        Assert.Equal(time, form.MaskedTextBox1.Text)
        Assert.True(form.cb_Freitag.Checked)
        Assert.Equal(chosen, form.DateTimePicker1.Value)
    End Sub

End Class
