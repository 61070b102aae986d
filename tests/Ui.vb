Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Form1 as the program runs it: shown, with its timers ticking in its message loop.
Module Ui
    Function PumpUntil(done As Func(Of Boolean)) As Boolean
        Dim deadline = Date.Now.AddSeconds(10)
        Do Until done() OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ' Waits for the next Timer_UpdateUI tick, which rewrites the DST-date label.
    Sub WaitForUiTick(form As Form1)
        form.l_DST_start.Text = ""
        Assert.True(PumpUntil(Function() form.l_DST_start.Text <> ""))
    End Sub

    Function ShowForm(ParamArray offsets() As Integer) As Form1
        Dim form As New Form1
        form.Show()
        For i = 0 To 5
            Bars(form)(i).Value = If(i < offsets.Length, offsets(i), 0)
        Next
        WaitForUiTick(form)
        Return form
    End Function

    Function Bars(form As Form1) As ScrollBar()
        Return {form.o_year, form.o_month, form.o_day, form.o_hour, form.o_minute, form.o_second}
    End Function

    ' The weekday text worked out by hand: "Tuesday #3 out of 5".
    Function Weekdays(d As Date) As String
        Dim gone = (d.Day - 1) \ 7 + 1
        Return d.ToString("dddd") & " #" & gone & " out of " & (gone + (Date.DaysInMonth(d.Year, d.Month) - d.Day) \ 7)
    End Function

    ' The labels show the moment at the tick, which fell between before and after; returns it.
    Function AssertShows(dateLabel As Label, timeLabel As Label, weekdayLabel As Label, before As Date, after As Date) As Date
        Dim shown = Date.ParseExact(dateLabel.Text & " " & timeLabel.Text, "yy-MM-dd HH:mm:ss", Nothing)
        AssertWithin(shown, before, after)
        Assert.Equal(Weekdays(shown), weekdayLabel.Text)
        Return shown
    End Function

    ' A time shown to the second, taken between before and after.
    Sub AssertWithin(shown As Date, before As Date, after As Date)
        Assert.InRange(shown, before.AddTicks(-(before.Ticks Mod TimeSpan.TicksPerSecond)), after)
    End Sub

    Function ReadLog(from As Long) As String
        Using log As New FileStream(Environment.GetEnvironmentVariable("SERIAL_DEVICE_LOG"), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            log.Seek(from, SeekOrigin.Begin)
            Return New StreamReader(log).ReadToEnd()
        End Using
    End Function

    Function LogLength() As Long
        Return New FileInfo(Environment.GetEnvironmentVariable("SERIAL_DEVICE_LOG")).Length
    End Function
End Module
