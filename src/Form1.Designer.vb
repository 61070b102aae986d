<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form1 overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.l_MyUTC_Date = New System.Windows.Forms.Label()
        Me.l_MyUTC_time = New System.Windows.Forms.Label()
        Me.l_year = New System.Windows.Forms.Label()
        Me.l_month = New System.Windows.Forms.Label()
        Me.l_day = New System.Windows.Forms.Label()
        Me.l_hour = New System.Windows.Forms.Label()
        Me.l_minute = New System.Windows.Forms.Label()
        Me.l_second = New System.Windows.Forms.Label()
        Me.l_NZSTdate = New System.Windows.Forms.Label()
        Me.l_NZSTtime = New System.Windows.Forms.Label()
        Me.Timer_UpdateUI = New System.Windows.Forms.Timer(Me.components)
        Me.o_second = New System.Windows.Forms.VScrollBar()
        Me.o_month = New System.Windows.Forms.VScrollBar()
        Me.o_day = New System.Windows.Forms.VScrollBar()
        Me.o_hour = New System.Windows.Forms.VScrollBar()
        Me.o_minute = New System.Windows.Forms.VScrollBar()
        Me.o_year = New System.Windows.Forms.VScrollBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.l_UTCdate = New System.Windows.Forms.Label()
        Me.l_UTCtime = New System.Windows.Forms.Label()
        Me.ComboBox_ComPort_Name = New System.Windows.Forms.ComboBox()
        Me.l_NMEA = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer_SendNMEA = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox_BaudRate = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.l_MyLocal_time = New System.Windows.Forms.Label()
        Me.l_MyLocal_date = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.l_TZ_Offset = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.l_InDST = New System.Windows.Forms.Label()
        Me.l_MyLocal_InDST = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox_NMEA = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.l_Local_weekdays = New System.Windows.Forms.Label()
        Me.l_UTC_weekdays = New System.Windows.Forms.Label()
        Me.l_MyUTC_weekdays = New System.Windows.Forms.Label()
        Me.l_MyLocal_weekdays = New System.Windows.Forms.Label()
        Me.Button_reset = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.l_DST_start = New System.Windows.Forms.Label()
        Me.l_DST_end = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'l_MyUTC_Date
        '
        Me.l_MyUTC_Date.AutoSize = True
        Me.l_MyUTC_Date.Location = New System.Drawing.Point(64, 83)
        Me.l_MyUTC_Date.Name = "l_MyUTC_Date"
        Me.l_MyUTC_Date.Size = New System.Drawing.Size(39, 13)
        Me.l_MyUTC_Date.TabIndex = 0
        Me.l_MyUTC_Date.Text = "Label1"
        '
        'l_MyUTC_time
        '
        Me.l_MyUTC_time.AutoSize = True
        Me.l_MyUTC_time.Location = New System.Drawing.Point(115, 83)
        Me.l_MyUTC_time.Name = "l_MyUTC_time"
        Me.l_MyUTC_time.Size = New System.Drawing.Size(39, 13)
        Me.l_MyUTC_time.TabIndex = 1
        Me.l_MyUTC_time.Text = "Label2"
        '
        'l_year
        '
        Me.l_year.AutoSize = True
        Me.l_year.Location = New System.Drawing.Point(201, 120)
        Me.l_year.Name = "l_year"
        Me.l_year.Size = New System.Drawing.Size(13, 13)
        Me.l_year.TabIndex = 8
        Me.l_year.Text = "0"
        '
        'l_month
        '
        Me.l_month.AutoSize = True
        Me.l_month.Location = New System.Drawing.Point(220, 120)
        Me.l_month.Name = "l_month"
        Me.l_month.Size = New System.Drawing.Size(13, 13)
        Me.l_month.TabIndex = 9
        Me.l_month.Text = "0"
        '
        'l_day
        '
        Me.l_day.AutoSize = True
        Me.l_day.Location = New System.Drawing.Point(237, 120)
        Me.l_day.Name = "l_day"
        Me.l_day.Size = New System.Drawing.Size(13, 13)
        Me.l_day.TabIndex = 10
        Me.l_day.Text = "0"
        '
        'l_hour
        '
        Me.l_hour.AutoSize = True
        Me.l_hour.Location = New System.Drawing.Point(286, 120)
        Me.l_hour.Name = "l_hour"
        Me.l_hour.Size = New System.Drawing.Size(13, 13)
        Me.l_hour.TabIndex = 11
        Me.l_hour.Text = "0"
        '
        'l_minute
        '
        Me.l_minute.AutoSize = True
        Me.l_minute.Location = New System.Drawing.Point(305, 120)
        Me.l_minute.Name = "l_minute"
        Me.l_minute.Size = New System.Drawing.Size(13, 13)
        Me.l_minute.TabIndex = 12
        Me.l_minute.Text = "0"
        '
        'l_second
        '
        Me.l_second.AutoSize = True
        Me.l_second.Location = New System.Drawing.Point(322, 120)
        Me.l_second.Name = "l_second"
        Me.l_second.Size = New System.Drawing.Size(13, 13)
        Me.l_second.TabIndex = 13
        Me.l_second.Text = "0"
        '
        'l_NZSTdate
        '
        Me.l_NZSTdate.AutoSize = True
        Me.l_NZSTdate.Location = New System.Drawing.Point(64, 32)
        Me.l_NZSTdate.Name = "l_NZSTdate"
        Me.l_NZSTdate.Size = New System.Drawing.Size(39, 13)
        Me.l_NZSTdate.TabIndex = 14
        Me.l_NZSTdate.Text = "Label1"
        '
        'l_NZSTtime
        '
        Me.l_NZSTtime.AutoSize = True
        Me.l_NZSTtime.Location = New System.Drawing.Point(115, 32)
        Me.l_NZSTtime.Name = "l_NZSTtime"
        Me.l_NZSTtime.Size = New System.Drawing.Size(39, 13)
        Me.l_NZSTtime.TabIndex = 15
        Me.l_NZSTtime.Text = "Label1"
        '
        'Timer_UpdateUI
        '
        Me.Timer_UpdateUI.Enabled = True
        '
        'o_second
        '
        Me.o_second.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "o_second", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.o_second.Location = New System.Drawing.Point(318, 81)
        Me.o_second.Minimum = -100
        Me.o_second.Name = "o_second"
        Me.o_second.Size = New System.Drawing.Size(17, 41)
        Me.o_second.TabIndex = 7
        Me.o_second.Value = My.MySettings.Default.o_second
        '
        'o_month
        '
        Me.o_month.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "o_month", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.o_month.Location = New System.Drawing.Point(216, 81)
        Me.o_month.Minimum = -100
        Me.o_month.Name = "o_month"
        Me.o_month.Size = New System.Drawing.Size(17, 41)
        Me.o_month.TabIndex = 6
        Me.o_month.Value = My.MySettings.Default.o_month
        '
        'o_day
        '
        Me.o_day.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "o_day", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.o_day.Location = New System.Drawing.Point(233, 81)
        Me.o_day.Minimum = -100
        Me.o_day.Name = "o_day"
        Me.o_day.Size = New System.Drawing.Size(17, 41)
        Me.o_day.TabIndex = 5
        Me.o_day.Value = My.MySettings.Default.o_day
        '
        'o_hour
        '
        Me.o_hour.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "o_hour", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.o_hour.Location = New System.Drawing.Point(282, 81)
        Me.o_hour.Minimum = -100
        Me.o_hour.Name = "o_hour"
        Me.o_hour.Size = New System.Drawing.Size(17, 41)
        Me.o_hour.TabIndex = 4
        Me.o_hour.Value = My.MySettings.Default.o_hour
        '
        'o_minute
        '
        Me.o_minute.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "o_minute", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.o_minute.Location = New System.Drawing.Point(301, 81)
        Me.o_minute.Minimum = -100
        Me.o_minute.Name = "o_minute"
        Me.o_minute.Size = New System.Drawing.Size(17, 41)
        Me.o_minute.TabIndex = 3
        Me.o_minute.Value = My.MySettings.Default.o_minute
        '
        'o_year
        '
        Me.o_year.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "o_year", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.o_year.Location = New System.Drawing.Point(197, 81)
        Me.o_year.Maximum = 9999
        Me.o_year.Minimum = -9999
        Me.o_year.Name = "o_year"
        Me.o_year.Size = New System.Drawing.Size(17, 41)
        Me.o_year.TabIndex = 2
        Me.o_year.Value = 9999
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "LocalTime:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "My UTC:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "UTC:"
        '
        'l_UTCdate
        '
        Me.l_UTCdate.AutoSize = True
        Me.l_UTCdate.Location = New System.Drawing.Point(64, 9)
        Me.l_UTCdate.Name = "l_UTCdate"
        Me.l_UTCdate.Size = New System.Drawing.Size(39, 13)
        Me.l_UTCdate.TabIndex = 20
        Me.l_UTCdate.Text = "Label4"
        '
        'l_UTCtime
        '
        Me.l_UTCtime.AutoSize = True
        Me.l_UTCtime.Location = New System.Drawing.Point(115, 9)
        Me.l_UTCtime.Name = "l_UTCtime"
        Me.l_UTCtime.Size = New System.Drawing.Size(39, 13)
        Me.l_UTCtime.TabIndex = 21
        Me.l_UTCtime.Text = "Label5"
        '
        'ComboBox_ComPort_Name
        '
        Me.ComboBox_ComPort_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ComPort_Name.FormattingEnabled = True
        Me.ComboBox_ComPort_Name.Location = New System.Drawing.Point(67, 158)
        Me.ComboBox_ComPort_Name.Name = "ComboBox_ComPort_Name"
        Me.ComboBox_ComPort_Name.Size = New System.Drawing.Size(67, 21)
        Me.ComboBox_ComPort_Name.TabIndex = 100
        Me.ComboBox_ComPort_Name.TabStop = False
        '
        'l_NMEA
        '
        Me.l_NMEA.AutoSize = True
        Me.l_NMEA.Location = New System.Drawing.Point(149, 181)
        Me.l_NMEA.Name = "l_NMEA"
        Me.l_NMEA.Size = New System.Drawing.Size(68, 13)
        Me.l_NMEA.TabIndex = 101
        Me.l_NMEA.Text = "NMEA String"
        '
        'Timer_SendNMEA
        '
        Me.Timer_SendNMEA.Enabled = True
        Me.Timer_SendNMEA.Interval = 1000
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "COM Port:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 181)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "NMEA:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(149, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "BaudRate:"
        '
        'ComboBox_BaudRate
        '
        Me.ComboBox_BaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BaudRate.FormattingEnabled = True
        Me.ComboBox_BaudRate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "57600", "115200"})
        Me.ComboBox_BaudRate.Location = New System.Drawing.Point(213, 158)
        Me.ComboBox_BaudRate.Name = "ComboBox_BaudRate"
        Me.ComboBox_BaudRate.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox_BaudRate.TabIndex = 105
        Me.ComboBox_BaudRate.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 108
        Me.Label8.Text = "My Local:"
        '
        'l_MyLocal_time
        '
        Me.l_MyLocal_time.AutoSize = True
        Me.l_MyLocal_time.Location = New System.Drawing.Point(115, 106)
        Me.l_MyLocal_time.Name = "l_MyLocal_time"
        Me.l_MyLocal_time.Size = New System.Drawing.Size(39, 13)
        Me.l_MyLocal_time.TabIndex = 107
        Me.l_MyLocal_time.Text = "Label2"
        '
        'l_MyLocal_date
        '
        Me.l_MyLocal_date.AutoSize = True
        Me.l_MyLocal_date.Location = New System.Drawing.Point(64, 106)
        Me.l_MyLocal_date.Name = "l_MyLocal_date"
        Me.l_MyLocal_date.Size = New System.Drawing.Size(39, 13)
        Me.l_MyLocal_date.TabIndex = 106
        Me.l_MyLocal_date.Text = "Label1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(195, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 13)
        Me.Label11.TabIndex = 110
        Me.Label11.Text = "UTC TZ Offset:"
        '
        'l_TZ_Offset
        '
        Me.l_TZ_Offset.AutoSize = True
        Me.l_TZ_Offset.Location = New System.Drawing.Point(281, 32)
        Me.l_TZ_Offset.Name = "l_TZ_Offset"
        Me.l_TZ_Offset.Size = New System.Drawing.Size(45, 13)
        Me.l_TZ_Offset.TabIndex = 111
        Me.l_TZ_Offset.Text = "Label12"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(355, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 112
        Me.Label12.Text = "In DST?"
        '
        'l_InDST
        '
        Me.l_InDST.AutoSize = True
        Me.l_InDST.Location = New System.Drawing.Point(403, 31)
        Me.l_InDST.Name = "l_InDST"
        Me.l_InDST.Size = New System.Drawing.Size(45, 13)
        Me.l_InDST.TabIndex = 113
        Me.l_InDST.Text = "Label13"
        '
        'l_MyLocal_InDST
        '
        Me.l_MyLocal_InDST.AutoSize = True
        Me.l_MyLocal_InDST.Location = New System.Drawing.Point(403, 106)
        Me.l_MyLocal_InDST.Name = "l_MyLocal_InDST"
        Me.l_MyLocal_InDST.Size = New System.Drawing.Size(45, 13)
        Me.l_MyLocal_InDST.TabIndex = 115
        Me.l_MyLocal_InDST.Text = "Label13"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(355, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 114
        Me.Label9.Text = "In DST?"
        '
        'ComboBox_NMEA
        '
        Me.ComboBox_NMEA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_NMEA.FormattingEnabled = True
        Me.ComboBox_NMEA.Items.AddRange(New Object() {"My UTC", "My Local"})
        Me.ComboBox_NMEA.Location = New System.Drawing.Point(67, 178)
        Me.ComboBox_NMEA.Name = "ComboBox_NMEA"
        Me.ComboBox_NMEA.Size = New System.Drawing.Size(67, 21)
        Me.ComboBox_NMEA.TabIndex = 116
        Me.ComboBox_NMEA.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(320, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(14, 13)
        Me.Label7.TabIndex = 122
        Me.Label7.Text = "S"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(303, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 121
        Me.Label10.Text = "M"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(284, 73)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 13)
        Me.Label13.TabIndex = 120
        Me.Label13.Text = "H"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(235, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 13)
        Me.Label14.TabIndex = 119
        Me.Label14.Text = "D"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(217, 73)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 118
        Me.Label15.Text = "M"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(199, 73)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(14, 13)
        Me.Label16.TabIndex = 117
        Me.Label16.Text = "Y"
        '
        'l_Local_weekdays
        '
        Me.l_Local_weekdays.AutoSize = True
        Me.l_Local_weekdays.Location = New System.Drawing.Point(474, 32)
        Me.l_Local_weekdays.Name = "l_Local_weekdays"
        Me.l_Local_weekdays.Size = New System.Drawing.Size(45, 13)
        Me.l_Local_weekdays.TabIndex = 123
        Me.l_Local_weekdays.Text = "Label17"
        '
        'l_UTC_weekdays
        '
        Me.l_UTC_weekdays.AutoSize = True
        Me.l_UTC_weekdays.Location = New System.Drawing.Point(474, 9)
        Me.l_UTC_weekdays.Name = "l_UTC_weekdays"
        Me.l_UTC_weekdays.Size = New System.Drawing.Size(45, 13)
        Me.l_UTC_weekdays.TabIndex = 124
        Me.l_UTC_weekdays.Text = "Label18"
        '
        'l_MyUTC_weekdays
        '
        Me.l_MyUTC_weekdays.AutoSize = True
        Me.l_MyUTC_weekdays.Location = New System.Drawing.Point(474, 83)
        Me.l_MyUTC_weekdays.Name = "l_MyUTC_weekdays"
        Me.l_MyUTC_weekdays.Size = New System.Drawing.Size(45, 13)
        Me.l_MyUTC_weekdays.TabIndex = 125
        Me.l_MyUTC_weekdays.Text = "Label19"
        '
        'l_MyLocal_weekdays
        '
        Me.l_MyLocal_weekdays.AutoSize = True
        Me.l_MyLocal_weekdays.Location = New System.Drawing.Point(474, 106)
        Me.l_MyLocal_weekdays.Name = "l_MyLocal_weekdays"
        Me.l_MyLocal_weekdays.Size = New System.Drawing.Size(45, 13)
        Me.l_MyLocal_weekdays.TabIndex = 126
        Me.l_MyLocal_weekdays.Text = "Label20"
        '
        'Button_reset
        '
        Me.Button_reset.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_reset.Location = New System.Drawing.Point(255, 64)
        Me.Button_reset.Name = "Button_reset"
        Me.Button_reset.Size = New System.Drawing.Size(22, 77)
        Me.Button_reset.TabIndex = 127
        Me.Button_reset.Text = "RESET"
        Me.Button_reset.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 53)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(608, 2)
        Me.PictureBox1.TabIndex = 128
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 150)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(608, 2)
        Me.PictureBox2.TabIndex = 129
        Me.PictureBox2.TabStop = False
        '
        'l_DST_start
        '
        Me.l_DST_start.AutoSize = True
        Me.l_DST_start.Location = New System.Drawing.Point(7, 222)
        Me.l_DST_start.Name = "l_DST_start"
        Me.l_DST_start.Size = New System.Drawing.Size(16, 13)
        Me.l_DST_start.TabIndex = 130
        Me.l_DST_start.Text = "..."
        '
        'l_DST_end
        '
        Me.l_DST_end.AutoSize = True
        Me.l_DST_end.Location = New System.Drawing.Point(7, 249)
        Me.l_DST_end.Name = "l_DST_end"
        Me.l_DST_end.Size = New System.Drawing.Size(16, 13)
        Me.l_DST_end.TabIndex = 131
        Me.l_DST_end.Text = "..."
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_reset
        Me.ClientSize = New System.Drawing.Size(606, 294)
        Me.Controls.Add(Me.l_DST_end)
        Me.Controls.Add(Me.l_DST_start)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button_reset)
        Me.Controls.Add(Me.l_MyLocal_weekdays)
        Me.Controls.Add(Me.l_MyUTC_weekdays)
        Me.Controls.Add(Me.l_UTC_weekdays)
        Me.Controls.Add(Me.l_Local_weekdays)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ComboBox_NMEA)
        Me.Controls.Add(Me.l_MyLocal_InDST)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.l_InDST)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.l_TZ_Offset)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.l_MyLocal_time)
        Me.Controls.Add(Me.l_MyLocal_date)
        Me.Controls.Add(Me.ComboBox_BaudRate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.l_NMEA)
        Me.Controls.Add(Me.ComboBox_ComPort_Name)
        Me.Controls.Add(Me.l_UTCtime)
        Me.Controls.Add(Me.l_UTCdate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.l_NZSTtime)
        Me.Controls.Add(Me.l_NZSTdate)
        Me.Controls.Add(Me.l_second)
        Me.Controls.Add(Me.l_minute)
        Me.Controls.Add(Me.l_hour)
        Me.Controls.Add(Me.l_day)
        Me.Controls.Add(Me.l_month)
        Me.Controls.Add(Me.l_year)
        Me.Controls.Add(Me.o_second)
        Me.Controls.Add(Me.o_month)
        Me.Controls.Add(Me.o_day)
        Me.Controls.Add(Me.o_hour)
        Me.Controls.Add(Me.o_minute)
        Me.Controls.Add(Me.o_year)
        Me.Controls.Add(Me.l_MyUTC_time)
        Me.Controls.Add(Me.l_MyUTC_Date)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NMEA $GPRMC & DST Simulator"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents l_MyUTC_Date As System.Windows.Forms.Label
    Friend WithEvents l_MyUTC_time As System.Windows.Forms.Label
    Friend WithEvents o_year As System.Windows.Forms.VScrollBar
    Friend WithEvents o_minute As System.Windows.Forms.VScrollBar
    Friend WithEvents o_hour As System.Windows.Forms.VScrollBar
    Friend WithEvents o_day As System.Windows.Forms.VScrollBar
    Friend WithEvents o_month As System.Windows.Forms.VScrollBar
    Friend WithEvents o_second As System.Windows.Forms.VScrollBar
    Friend WithEvents l_year As System.Windows.Forms.Label
    Friend WithEvents l_month As System.Windows.Forms.Label
    Friend WithEvents l_day As System.Windows.Forms.Label
    Friend WithEvents l_hour As System.Windows.Forms.Label
    Friend WithEvents l_minute As System.Windows.Forms.Label
    Friend WithEvents l_second As System.Windows.Forms.Label
    Friend WithEvents l_NZSTdate As System.Windows.Forms.Label
    Friend WithEvents l_NZSTtime As System.Windows.Forms.Label
    Friend WithEvents Timer_UpdateUI As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents l_UTCdate As System.Windows.Forms.Label
    Friend WithEvents l_UTCtime As System.Windows.Forms.Label
    Friend WithEvents ComboBox_ComPort_Name As System.Windows.Forms.ComboBox
    Friend WithEvents l_NMEA As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Timer_SendNMEA As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_BaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents l_MyLocal_time As System.Windows.Forms.Label
    Friend WithEvents l_MyLocal_date As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents l_TZ_Offset As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents l_InDST As System.Windows.Forms.Label
    Friend WithEvents l_MyLocal_InDST As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_NMEA As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents l_Local_weekdays As System.Windows.Forms.Label
    Friend WithEvents l_UTC_weekdays As System.Windows.Forms.Label
    Friend WithEvents l_MyUTC_weekdays As System.Windows.Forms.Label
    Friend WithEvents l_MyLocal_weekdays As System.Windows.Forms.Label
    Friend WithEvents Button_reset As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents l_DST_start As System.Windows.Forms.Label
    Friend WithEvents l_DST_end As System.Windows.Forms.Label

End Class
