Imports System.IO
Imports System.Text.RegularExpressions

' One test a job of the program, run inside stubs/serial-device with TZ=Pacific/Auckland.
Public Class JobTests
    ''' <summary>
    ''' Offsets for year, month, day, hour, minute and second, in the order of the form's six scroll
    ''' bars; ShowForm sets the bars from it and Shift applies it to expected times.
    ''' </summary>
    ReadOnly Offsets As Integer() = {1, 6, 3, 2, 4, 5}

    ''' <summary>
    ''' Adds the offsets in the order year, month, day, hour, minute, second; for example 2024-01-01
    ''' 00:00:00 becomes 2025-07-04 02:04:05.
    ''' </summary>
    Function Shift(utc As Date) As Date
        Return utc.AddYears(Offsets(0)).AddMonths(Offsets(1)).AddDays(Offsets(2)).AddHours(Offsets(3)).AddMinutes(Offsets(4)).AddSeconds(Offsets(5))
    End Function

    ''' <summary>
    ''' The DST label must read Boolean.ToString ("True" or "False"), and both it and the weekday
    ''' label turn red in DST and black outside it.
    ''' </summary>
    Shared Sub AssertDstShown(inDst As Boolean, dstLabel As Label, weekdayLabel As Label)
        Assert.Equal(inDst.ToString, dstLabel.Text)
        Dim colour = If(inDst, Color.Red, Color.Black)
        Assert.Equal(colour, dstLabel.ForeColor)
        Assert.Equal(colour, weekdayLabel.ForeColor)
    End Sub

    <Fact>
    Public Sub StartOpensTheWindowAndSendsSentences()
        ' The built program, four folders up from the test output, is started under mono as its
        ' own process.
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "bin", "Debug", "net48", "WindowsApplication1.exe")
        ' The log length is taken before the start, so ReadLog sees only what this run writes.
        Dim from = LogLength()
        Using program = Process.Start("mono", """" & exe & """")
            Try
                ' PumpUntil gives up after ten seconds; the program must still be running after
                ' the sentence arrives.
                Assert.True(PumpUntil(Function() ReadLog(from).Contains("$GPRMC,")))
                Assert.False(program.HasExited)
            Finally
                ' A running program is killed so it does not outlive the test and hold the device.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ClocksShowUtcLocalAndDst()
        Using form = ShowForm()
            Dim before = Date.Now
            WaitForUiTick(form)
            Dim after = Date.Now
            ' The UTC labels must show a moment between the two readings, taken as UTC.
            AssertShows(form.l_UTCdate, form.l_UTCtime, form.l_UTC_weekdays, before.ToUniversalTime, after.ToUniversalTime)
            AssertShows(form.l_NZSTdate, form.l_NZSTtime, form.l_Local_weekdays, before, after)
            ' Pacific/Auckland's standard offset is 12 hours, so the shown offset is fixed
            ' whatever the season.
            Assert.Equal("12:00:00", form.l_TZ_Offset.Text)
            ' Any offset other than 12 hours, such as 13 in summer, counts as DST.
            Dim inDst = TimeZoneInfo.Local.GetUtcOffset(after) <> TimeSpan.FromHours(12)
            AssertDstShown(inDst, form.l_InDST, form.l_Local_weekdays)
        End Using
    End Sub

    <Fact>
    Public Sub OffsetsShiftMyUtcAndMyLocal()
        Using form = ShowForm(Offsets)
            Dim before = Date.UtcNow
            WaitForUiTick(form)
            Dim after = Date.UtcNow
            ' Each bar's value is shown as text in its own label, in the same year-to-second order
            ' as Offsets.
            Assert.Equal(Offsets.Select(Function(o) o.ToString), {form.l_year.Text, form.l_month.Text, form.l_day.Text, form.l_hour.Text, form.l_minute.Text, form.l_second.Text})
            AssertShows(form.l_MyUTC_Date, form.l_MyUTC_time, form.l_MyUTC_weekdays, Shift(before), Shift(after))
            ' My Local is My UTC plus a fixed 12 hours, the returned shown time is kept for the
            ' DST check.
            Dim myLocal = AssertShows(form.l_MyLocal_date, form.l_MyLocal_time, form.l_MyLocal_weekdays, Shift(before).AddHours(12), Shift(after).AddHours(12))
            ' DST is judged at the shifted local moment, not at the real present time.
            AssertDstShown(TimeZoneInfo.Local.IsDaylightSavingTime(myLocal), form.l_MyLocal_InDST, form.l_MyLocal_weekdays)
        End Using
    End Sub

    <Fact>
    Public Sub ResetAndEscBringTheOffsetsBackToZero()
        Using form = ShowForm(Offsets)
            form.Button_reset.PerformClick()
            Assert.All(Bars(form), Sub(bar) Assert.Equal(0, bar.Value))
            For Each bar In Bars(form)
                bar.Value = 3
            Next
            ' Esc, as the form's dialog-key handling takes it.
            GetType(Form).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {Keys.Escape})
            ' Esc is sent through the protected ProcessDialogKey by reflection; it must zero every
            ' bar without closing the form.
            Assert.All(Bars(form), Sub(bar) Assert.Equal(0, bar.Value))
            Assert.True(form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OffsetsAreSavedOnExitAndRestoredAtTheNextStart()
        ' Settings persist across tests, so the Finally block resets them.
        Dim settings = WindowsApplication1.My.MySettings.Default
        Dim app = WindowsApplication1.My.MyProject.Application
        Dim boundSetting As Integer
        ' The timer ticks inside app.Run's message loop after the form is up, and it stops itself
        ' first so it acts only once.
        Dim moveAndClose As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler moveAndClose.Tick, Sub()
                                          moveAndClose.Stop()
                                          Dim form = WindowsApplication1.My.MyProject.Forms.Form1
                                          form.o_hour.Value = 7
                                          ' Read at once after the bar moves, the setting shows
                                          ' that the bar is bound to it.
                                          boundSetting = settings.o_hour
                                          form.Close()
                                      End Sub
        Try
            ' Run returns only once the closed form ends the application.
            app.Run(New String() {})
            Assert.Equal(7, boundSetting)
            ' Reload rereads the stored settings, so the 7 must have been saved on exit.
            settings.Reload()
            Using form = New Form1
                form.Show()
                Assert.Equal(7, form.o_hour.Value)
            End Using
        Finally
            settings.Reset()
        End Try
    End Sub

    <Fact>
    Public Sub NzDstDatesFollowMyLocalYear()
        Using form = ShowForm()
            ' The first two characters of the yy-MM-dd date are the two-digit year.
            Dim thisYear = CInt(form.l_MyLocal_date.Text.Substring(0, 2))
            ' 2024 is a leap year; 2023 and 2025 stand around it.
            For Each target In {2023, 2024, 2025}
                ' The year offset is chosen to land My Local on the target; with thisYear 25 and
                ' target 2023 it is -2.
                form.o_year.Value = target - 2000 - thisYear
                WaitForUiTick(form)
                Assert.StartsWith((target - 2000).ToString, form.l_MyLocal_date.Text)
                ' Stepping back from 30 September finds its last Sunday; in 2024 the 30th is a
                ' Monday, giving 29.
                Dim startDay = New Date(target, 9, 30)
                Do Until startDay.DayOfWeek = DayOfWeek.Sunday
                    startDay = startDay.AddDays(-1)
                Loop
                ' Stepping forward from 1 April finds its first Sunday; in 2024 the 1st is a
                ' Monday, giving 7.
                Dim endDay = New Date(target, 4, 1)
                Do Until endDay.DayOfWeek = DayOfWeek.Sunday
                    endDay = endDay.AddDays(1)
                Loop
                Assert.Equal("NZ DST Start @ 02:00:" & target & ": Last Sunday in September is " & startDay.Day, form.l_DST_start.Text)
                Assert.Equal("NZ DST End @ 03:00:" & target & ": 1st Sunday in April is " & endDay.Day, form.l_DST_end.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub PortIsListedOpenedAndReopenedWhenChosen()
        Using form = ShowForm()
            ' While no port is open, the send timer lists the ports and opens the last.
            Assert.True(PumpUntil(Function() form.SerialPort1.IsOpen))
            ' The serial-device stub offers only /dev/ttyS0.
            Assert.Equal({"/dev/ttyS0"}, form.ComboBox_ComPort_Name.Items.Cast(Of String))
            Assert.Equal("/dev/ttyS0", form.ComboBox_ComPort_Name.SelectedItem)
            With form.SerialPort1
                ' The port must open at 4800 baud, 8 data bits, no parity, one stop bit, no
                ' handshake, with DTR on.
                Assert.Equal({"/dev/ttyS0", "4800", "8", "None", "One", "None", "True"}, {.PortName, .BaudRate.ToString, .DataBits.ToString, .Parity.ToString, .StopBits.ToString, .Handshake.ToString, .DtrEnable.ToString})
            End With
            form.SerialPort1.Close()
            ' Choosing the port by hand after it was closed must open it again.
            Choose(form.ComboBox_ComPort_Name, "/dev/ttyS0")
            Assert.True(form.SerialPort1.IsOpen)
        End Using
    End Sub

    <Fact>
    Public Sub ChosenBaudRateReopensThePortAtThatRate()
        Using form = ShowForm()
            Assert.True(PumpUntil(Function() form.SerialPort1.IsOpen))
            Choose(form.ComboBox_BaudRate, "9600")
            Assert.True(form.SerialPort1.IsOpen)
            ' stty reports the device's actual speed, so the rate must have reached the device and
            ' not only the property.
            Assert.Contains("speed 9600 baud", Stty())
        End Using
    End Sub

    <Fact>
    Public Sub SentenceAtMyUtcOrMyLocalReachesTheDevice()
        Using form = ShowForm(Offsets)
            ' The first send tick finds no port open and says so; it opens the port for the next.
            Assert.True(PumpUntil(Function() form.l_NMEA.Text <> "NMEA String"))
            Assert.Equal("COM Port Not Open", form.l_NMEA.Text)
            For Each choice In {"My UTC", "My Local"}
                form.ComboBox_NMEA.SelectedItem = choice
                Dim hours = If(choice = "My UTC", 0, 12)
                Dim from = LogLength()
                ' Clearing the label makes the wait below see only a sentence sent after this
                ' point.
                form.l_NMEA.Text = ""
                ' Allows for a sentence whose time was taken up to a second before this point.
                Dim before = Shift(Date.UtcNow).AddHours(hours).AddSeconds(-1)
                ' The log ends with the sentence that the label shows, then CR and WriteLine's LF.
                Assert.True(PumpUntil(Function() form.l_NMEA.Text.StartsWith("$") AndAlso ReadLog(from).EndsWith(form.l_NMEA.Text & vbCr & vbLf)))
                Dim after = Shift(Date.UtcNow).AddHours(hours)
                ' Group 1 is the text between "$" and "*", group 2 the hhmmss time, group 3 the
                ' ddmmyy date and group 4 the checksum; position, speed and course are fixed.
                Dim fields = Regex.Match(form.l_NMEA.Text, "^\$(GPRMC,(\d{6})\.000,A,3938\.4040,S,17649\.9308,E,1\.11,222\.22,(\d{6}),,,A)\*([0-9A-F]{2})$")
                Assert.True(fields.Success, form.l_NMEA.Text)
                ' The checksum: the XOR of the characters between "$" and "*".
                Assert.Equal(fields.Groups(1).Value.Aggregate(0, Function(sum, c) sum Xor AscW(c)).ToString("X2"), fields.Groups(4).Value)
                ' The date and time groups are joined to match the two-digit-year pattern.
                Dim sent = Date.ParseExact(fields.Groups(3).Value & fields.Groups(2).Value, "ddMMyyHHmmss", Nothing)
                AssertWithin(sent, before, after)
            Next
            ' A pulled device: the port's stream is gone while the port still counts as open. The
            ' failed write shows its error, and the reopened port takes the next sentence.
            form.SerialPort1.BaseStream.Close()
            form.l_NMEA.Text = ""
            Assert.True(PumpUntil(Function() form.l_NMEA.Text <> ""))
            ' After the stream is closed, the label shows an error text and not a sentence.
            Assert.False(form.l_NMEA.Text.StartsWith("$"), form.l_NMEA.Text)
            Dim again = LogLength()
            Assert.True(PumpUntil(Function() ReadLog(again).Contains("$GPRMC,")))
        End Using
    End Sub

    ' A choice in a list as a person makes it: the selection, then SelectionChangeCommitted.
    Shared Sub Choose(list As ComboBox, item As String)
        list.SelectedItem = item
        ' OnSelectionChangeCommitted is protected and is not raised by setting SelectedItem from
        ' code, so it is invoked by reflection.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    Shared Function Stty() As String
        ' Output redirection needs UseShellExecute off; stty -F prints the device's current
        ' settings, speed included.
        Dim info As New ProcessStartInfo("stty", "-F /dev/ttyS0") With {.RedirectStandardOutput = True, .UseShellExecute = False}
        Using command = Process.Start(info)
            Return command.StandardOutput.ReadToEnd()
        End Using
    End Function
End Class
