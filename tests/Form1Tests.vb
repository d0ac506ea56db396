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
        File.Delete(shutDownLog)
        File.Delete(Path.Combine(documents, "RestartLogFile.txt"))
        ' The daily time is the current minute, with a few seconds left in it; no weekday is checked.
        While DateTime.Now.Second >= 55
            Threading.Thread.Sleep(100)
        End While
        My.Settings.restarttime_daily = DateTime.Now.ToString("HH:mm")
        For days As Integer = 0 To 6
            My.Settings("cb_" & DateTime.Now.AddDays(days).ToString("dddd")) = False
        Next
        form = New Form1()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Sub Pump(seconds As Double, Optional done As Func(Of Boolean) = Nothing)
        Dim until As DateTime = DateTime.Now.AddSeconds(seconds)
        While DateTime.Now < until AndAlso (done Is Nothing OrElse Not done())
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
    End Sub

    Private Function Asked() As String
        Pump(5, Function() File.Exists(shutDownLog))
        Return If(File.Exists(shutDownLog), File.ReadAllText(shutDownLog).Trim(), "")
    End Function

    Private Sub AssertRestarted()
        Assert.Equal("/r /t 60", Asked())
        Assert.EndsWith("Neustart durchgeführt", File.ReadAllLines(Path.Combine(documents, "RestartLogFile.txt")).Last())
        Assert.Equal("Neustart initiert", form.Label3.Text)
        Assert.False(form.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub DailyRestartFiresAtTheSetTime()
        AssertRestarted()
    End Sub

End Class
