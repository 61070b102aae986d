Imports System.IO.Ports

Public Class Form1
    Dim NZST As Date
    Dim NZDT As Date 'WARNING,, UTC-time .. NOT DST=wall=clock time!  !
    ''' <summary>
    ''' Both timers are WinForms timers on the UI thread, so the send tick reads these after the UI
    ''' tick writes them, with no locking.
    ''' </summary>
    Public MyUTC As Date = Date.Now
    Public MyLocal As Date = Date.Now

    '-----------------------------------------------------------------------------------------------------------
    '1s tick updates
    Private Sub Timer_UpdateUI_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_UpdateUI.Tick
        'update clock
        l_UTCdate.Text = Now.ToUniversalTime.ToString("yy-MM-dd")
        l_UTCtime.Text = Now.ToUniversalTime.ToString("HH:mm:ss")
        l_UTC_weekdays.Text = GetWeekdays(Now.ToUniversalTime)

        l_NZSTdate.Text = Now.ToString("yy-MM-dd")
        l_NZSTtime.Text = Now.ToString("HH:mm:ss")
        l_Local_weekdays.Text = GetWeekdays(Now)

        l_TZ_Offset.Text = TimeZoneInfo.Local.BaseUtcOffset.ToString
        l_InDST.Text = TimeZoneInfo.Local.IsDaylightSavingTime(Date.Now)
        ' This relies on the Boolean-to-string result being exactly "True".
        If l_InDST.Text = "True" Then
            l_InDST.ForeColor = Color.Red
            l_Local_weekdays.ForeColor = Color.Red
        Else
            l_InDST.ForeColor = Color.Black
            l_Local_weekdays.ForeColor = Color.Black
        End If

        'update Bias
        l_year.Text = o_year.Value
        l_month.Text = o_month.Value
        l_day.Text = o_day.Value
        l_hour.Text = o_hour.Value
        l_minute.Text = o_minute.Value
        l_second.Text = o_second.Value

        ' Years and months go first and clamp to the month end, so Jan 31 plus one month gives Feb
        ' 28 or 29. The result must stay within years 1 to 9999 or AddYears throws.
        MyUTC = Now.ToUniversalTime
        MyUTC = MyUTC.AddYears(o_year.Value)
        MyUTC = MyUTC.AddMonths(o_month.Value)
        MyUTC = MyUTC.AddDays(o_day.Value)
        MyUTC = MyUTC.AddHours(o_hour.Value)
        MyUTC = MyUTC.AddMinutes(o_minute.Value)
        MyUTC = MyUTC.AddSeconds(o_second.Value)

        l_MyUTC_Date.Text = MyUTC.ToString("yy-MM-dd")
        l_MyUTC_time.Text = MyUTC.ToString("HH:mm:ss")
        l_MyUTC_weekdays.Text = GetWeekdays(MyUTC)

        ' Only the base offset is added, so MyLocal stays in standard time even inside DST.
        MyLocal = MyUTC.Add(TimeSpan.Parse(l_TZ_Offset.Text))
        l_MyLocal_date.Text = MyLocal.ToString("yy-MM-dd")
        l_MyLocal_time.Text = MyLocal.ToString("HH:mm:ss")
        l_MyLocal_weekdays.Text = GetWeekdays(MyLocal)

        ' The string round trip drops the Utc Kind that MyLocal keeps from ToUniversalTime, so the
        ' value is judged as local wall-clock time and not converted from UTC again.
        l_MyLocal_InDST.Text = TimeZoneInfo.Local.IsDaylightSavingTime(DateTime.Parse(MyLocal.ToString))
        If l_MyLocal_InDST.Text = "True" Then
            l_MyLocal_InDST.ForeColor = Color.Red
            l_MyLocal_weekdays.ForeColor = Color.Red
        Else
            l_MyLocal_InDST.ForeColor = Color.Black
            l_MyLocal_weekdays.ForeColor = Color.Black
        End If


        'Update Labels of DST dates
        Dim local_year As Integer = CInt(MyLocal.ToString("yyyy"))
        ' Mod binds tighter than minus, so this gives 24 to 30. For 2024: 2024*5\4 = 2530,
        ' (5+2530) Mod 7 = 1, and 30-1 gives the 29th.
        Dim dst_start As Integer = 30 - (5 + ((local_year * 5) \ 4)) Mod 7
        ' This gives 1 to 7. For 2024: 2+12144-506 = 11640, 11640 Mod 7 = 6, and 1+6 gives the
        ' 7th.
        Dim dst_end As Integer = 1 + (2 + (6 * local_year) - (local_year \ 4)) Mod 7
        l_DST_start.Text = "NZ DST Start @ 02:00:" & local_year & ": Last Sunday in September is " & dst_start
        l_DST_end.Text = "NZ DST End @ 03:00:" & local_year & ": 1st Sunday in April is " & dst_end

    End Sub

    'Populates the ComboBox_ComPort and selects the last item in the dropdown list
    Public Sub UpdateComPortNames()
        Dim port_count As Integer
        'Clear Comboboxes
        ComboBox_ComPort_Name.Items.Clear()
        'Populate the Combobox   
        For Each comport_name As String In SerialPort.GetPortNames
            ComboBox_ComPort_Name.Items.Add(comport_name)
        Next
        'show the most recent COM port always
        port_count = ComboBox_ComPort_Name.Items.Count
        If port_count > 0 Then
            ComboBox_ComPort_Name.SelectedIndex = port_count - 1       '0 means select the 1st item
        End If
    End Sub

    'Tries to open the COM port
    Public Sub OpenComPort()
        Try
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
                ' This pause comes before reopening the same port.
                System.Threading.Thread.Sleep(500)
            End If
            ' If no port is listed, this throws, and the Catch leaves the port closed until the
            ' next send tick retries.
            SerialPort1.PortName = CStr(ComboBox_ComPort_Name.SelectedItem)
            With SerialPort1
                .BaudRate = CInt(ComboBox_BaudRate.SelectedItem)
                .DataBits = 8
                .Parity = Parity.None
                .StopBits = StopBits.One
                .Handshake = Handshake.None
                .DtrEnable = True
                .RtsEnable = False
                .WriteTimeout = 500
                .Open()
                .DiscardInBuffer()
            End With

        Catch ex As Exception
            'Do NOT print any messages here because if the ComPort Name starup value doesn't
            'print then this will appear BEFORE the Form is able to finish printing on screen.
            'THus the print messages are delayed and will confuse people.
        End Try

    End Sub

    Private Sub ComboBox_ComPort_Name_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_ComPort_Name.SelectionChangeCommitted
        OpenComPort()
    End Sub

    'Send String at 1/sec
    Private Sub Timer_SendNMEA_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_SendNMEA.Tick
        Dim my_sim_utc As Date
        Dim GPRMC_string As String = "COM Port Not Open"

        If SerialPort1.IsOpen Then
            my_sim_utc = Now
            ' If neither item matches, the unshifted local Now is sent.
            Select Case ComboBox_NMEA.SelectedItem
                Case "My UTC"
                    my_sim_utc = MyUTC
                Case "My Local"
                    my_sim_utc = MyLocal

            End Select


            'Note , include Knots, True, T-Mag  etc
            GPRMC_string = "$GPRMC,"
            GPRMC_string = GPRMC_string & my_sim_utc.ToString("HH")
            GPRMC_string = GPRMC_string & my_sim_utc.ToString("mm")
            GPRMC_string = GPRMC_string & my_sim_utc.ToString("ss") & ".000,"
            GPRMC_string = GPRMC_string & "A,3938.4040,S,17649.9308,E,1.11,222.22,"
            GPRMC_string = GPRMC_string & my_sim_utc.ToString("dd")
            GPRMC_string = GPRMC_string & my_sim_utc.ToString("MM")
            GPRMC_string = GPRMC_string & my_sim_utc.ToString("yy") & ",,,A"
            ' The checksum is the XOR of every character between "$" and "*", as two hex digits.
            Dim checksum As Integer = 0
            For Each c As Char In GPRMC_string.Substring(1)
                checksum = checksum Xor AscW(c)
            Next
            GPRMC_string = GPRMC_string & "*" & checksum.ToString("X2")


            'string must end in "\r" carriage return else the cheapo GPS receiver will not "action" the string
            Try
                SerialPort1.WriteLine(GPRMC_string & vbCr)
            Catch ex As Exception
                ' A failed write (device unplugged, write timeout) shows its error and reopens the
                ' port; if that fails, the port stays closed and the next tick rescans and retries.
                GPRMC_string = ex.Message
                OpenComPort()
            End Try
        Else
            ' While the port is closed, it rescans and retries once a second, and picks the last
            ' port listed.
            UpdateComPortNames()
            OpenComPort()
        End If

        l_NMEA.Text = GPRMC_string

    End Sub


    Private Sub ComboBox_BaudRate_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_BaudRate.SelectionChangeCommitted
        OpenComPort()

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the selection in code does not raise SelectionChangeCommitted, so the port is
        ' first opened by the send timer.
        ComboBox_BaudRate.SelectedItem = "4800"
        ComboBox_NMEA.SelectedItem = "My UTC"

    End Sub


    ''' <summary>
    ''' This gives the weekday name and which occurrence of it in the month this is. For Sunday
    ''' 2024-09-29 it gives "#5 out of 5".
    ''' </summary>
    Public Function GetWeekdays(ByVal TheDate As DateTime)

        Dim SelectedMonth As Integer = CInt(TheDate.ToString("MM"))
        Dim YearNumber As Integer = CInt(TheDate.ToString("yyyy"))
        Dim StartDate As New DateTime(YearNumber, SelectedMonth, 1)
        Dim EndDate As DateTime = StartDate.AddMonths(1)

        Dim WeekdaysCount As Integer = 0
        Dim WeekdaysGone As Integer = 0
        Dim TheDay As DayOfWeek = TheDate.DayOfWeek

        While StartDate < EndDate

            If StartDate.DayOfWeek = TheDay Then
                WeekdaysCount += 1

                ' StartDate is midnight, so the day itself is counted.
                If StartDate <= TheDate Then
                    WeekdaysGone += 1
                End If
            End If

            StartDate = StartDate.AddDays(1)
        End While

        Return TheDate.ToString("dddd") & " #" & WeekdaysGone & " out of " & WeekdaysCount
    End Function

    Private Sub Button_reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_reset.Click
        o_year.Value = 0
        o_month.Value = 0
        o_day.Value = 0
        o_hour.Value = 0
        o_minute.Value = 0
        o_second.Value = 0


    End Sub
End Class
