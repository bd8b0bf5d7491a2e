''' <summary>
''' One test for each feature of the main window, driven through its own controls against the
''' controller stand-in.
''' </summary>
Public Class FeatureTests
    Inherits Rig

    ''' <summary>
    ''' Opened without connecting, the port list must offer the controller's port, the brightness
    ''' list holds 256 entries preset to 255 and the work-time list holds 1000 preset to 100, while
    ''' the tabs stay disabled.
    ''' </summary>
    <Fact>
    Public Sub Start_FillsPortAndValueLists()
        Dim window As _f_VinMain = Open()
        Assert.Contains(Port, window.ComboBox1.Items.Cast(Of String))
        Assert.Equal(256, window.c_ch4_luminance.Items.Count)
        Assert.Equal("255", window.c_ch4_luminance.Text)
        Assert.Equal(1000, window.c_ch4_WorkTime.Items.Count)
        Assert.Equal("100", window.c_ch4_WorkTime.Text)
        Assert.Equal(3, window.TabControl1.TabPages.Count)
        Assert.False(window.TabControl1.Enabled)
        Assert.NotNull(window.Icon)
    End Sub

    ''' <summary>
    ''' Both windows share the temporary INI path from Rig, so the new window shows whether port,
    ''' baud rate and last command were written there and read back on start.
    ''' </summary>
    <Fact>
    Public Sub Settings_AreRestoredOnTheNextStart()
        Dim window As _f_VinMain = Connect()
        window.tb_send.Text = "GT,00"
        Click(window.b_send)
        window.Close()
        window = Open()
        Assert.Equal(Port, window.ComboBox1.Text)
        Assert.Equal("9600", window.ComboBox2.Text)
        Assert.Equal("GT,00", window.tb_send.Text)
    End Sub

    <Fact>
    Public Sub Connect_ReadsBrightnessBackAndSecondClickCloses()
        ' This sets channel 2 to 77 in the controller; closing and reopening the port then reads
        ' each channel back as 77 without leading zeros, with channel 3 left at 255.
        Dim window As _f_VinMain = Connect()
        window.tb_send.Text = "SSW,00,2,077"
        Click(window.b_send)
        Click(window.Button1)
        Assert.False(window.SerialPort1.IsOpen)
        Assert.False(window.GroupBox4.Enabled)
        Click(window.Button1)
        Assert.Equal(Color.Green, window.Button1.BackColor)
        Assert.True(window.GroupBox4.Enabled And window.TabControl1.Enabled)
        Assert.Equal("77", window.c_ch2_luminance.Text)
        Assert.Equal(77, window.t_ch2_luminance.Value)
        Assert.Equal("255", window.c_ch3_luminance.Text)
    End Sub

    <Fact>
    Public Sub Brightness_ListAndTrackBarSend()
        Dim window As _f_VinMain = Connect()
        ' A chosen value is padded to three digits, so 42 goes out as 042.
        window.c_ch1_luminance.Text = "42"
        Assert.True(Received("SSW,00,1,042"))
        window.t_ch3_luminance.Value = 7
        ' Setting Value from code raises no Scroll event, so OnScroll is invoked directly; 7 goes
        ' out as 007 and shows as 7 in the list.
        Raise(window.t_ch3_luminance, "OnScroll", EventArgs.Empty)
        Assert.True(Received("SSW,00,3,007"))
        Assert.Equal("7", window.c_ch3_luminance.Text)
    End Sub

    <Fact>
    Public Sub Light_SwitchesOnAndOff()
        ' On sends SLN and gives a green button captioned 关闭; off sends SLF and restores the
        ' window's color and the caption 打开.
        Dim window As _f_VinMain = Connect()
        Click(window.bt_ch2_open)
        Assert.True(Received("SLN,00,2"))
        Assert.Equal(Color.Green, window.bt_ch2_open.BackColor)
        Assert.Equal("关闭", window.bt_ch2_open.Text)
        Click(window.bt_ch2_open)
        Assert.True(Received("SLF,00,2"))
        Assert.Equal(window.BackColor, window.bt_ch2_open.BackColor)
        Assert.Equal("打开", window.bt_ch2_open.Text)
    End Sub

    <Fact>
    Public Sub TriggerTime_IsReadOnTabClickThenSent()
        Dim window As _f_VinMain = Connect()
        ' This change comes before the tab click: no STR is ever sent for it, and the tab click's
        ' readback overwrites it with 100.
        window.c_ch1_WorkTime.Text = "5"
        window.tb_send.Text = "STR,00,4,750"
        Click(window.b_send)
        ' The tab click queries channel 4 with LMD,GTIM and fills its list with the 750 just
        ' stored.
        Click(window.TabControl1)
        Assert.True(Received("LMD,GTIM,00,4,"))
        Assert.Equal("750", window.c_ch4_WorkTime.Text)
        Assert.Equal("100", window.c_ch1_WorkTime.Text)
        window.c_ch2_WorkTime.Text = "5"
        Assert.True(Received("STR,00,2,005"))
        Assert.Equal(0, Times("STR,00,1,005"))
    End Sub

    <Fact>
    Public Sub Trigger_SendsAndLogsTheReply()
        Dim window As _f_VinMain = Connect()
        Click(window.bt_ch3_trigger)
        Assert.True(Received("TRWHP,00,3"))
        ' The reply is logged as read, with its CRLF.
        Assert.Equal("TRWHP,C3,100" & vbCrLf, window.lb_SystemInformation.Items(0))
    End Sub

    <Fact>
    Public Sub CommandWindow_SendsLogsAndClears()
        Dim window As _f_VinMain = Connect()
        window.tb_send.Text = "GT,00"
        Click(window.b_send)
        ' Sent text is logged after > and the reply after <, so each exchange adds two entries.
        Assert.Equal({">GT,00", "<GT,25" & vbCrLf}, window.lb_receive.Items.Cast(Of String))
        window.tb_send.Text = "SAC,00"
        Raise(window.tb_send, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.True(Received("SAC,00"))
        Assert.Equal(4, window.lb_receive.Items.Count)
        ' clear is handled locally: the log shrinks to one separator, the text is still stored
        ' under section 2, key mingling, and the controller never gets it.
        window.tb_send.Text = "clear"
        Raise(window.tb_send, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.Equal({">-----------------------------------------------<"}, window.lb_receive.Items.Cast(Of String))
        Assert.Equal("clear", New Class_IniFile().BZ_brarerix_ReadIni(Ini, "2", "mingling", ""))
        window.tb_send.Text = "GT,00"
        Click(window.b_send)
        Assert.Equal(0, Times("clear"))
    End Sub

    <Fact>
    Public Sub TimedSending_RepeatsAndRefusesUnder11ms()
        Dim window As _f_VinMain = Connect()
        window.tb_send.Text = "GT,00"
        ' An interval of 10 is refused with a message and an empty one is refused too; Timer1
        ' stays off either way.
        window.TextBox1.Text = "10"
        window.CheckBox1.Checked = True
        Assert.False(window.Timer1.Enabled)
        Assert.Equal("定时时间太小，请更改。", window.lb_receive.Items(0))
        window.CheckBox1.Checked = False
        window.TextBox1.Text = ""
        window.CheckBox1.Checked = True
        Assert.False(window.Timer1.Enabled)
        window.CheckBox1.Checked = False
        window.TextBox1.Text = "11"
        ' With 11, b_send is disabled, pumping lets Timer1 send repeatedly, and unchecking stops
        ' the timer and enables b_send.
        window.CheckBox1.Checked = True
        Assert.False(window.b_send.Enabled)
        Pump(400)
        window.CheckBox1.Checked = False
        Assert.True(Times("GT,00") >= 2)
        Assert.False(window.Timer1.Enabled)
        Assert.True(window.b_send.Enabled)
    End Sub

    <Fact>
    Public Sub SystemButtons_SendAndLogTheReplies()
        Dim window As _f_VinMain = Connect()
        ' Replies are logged in click order; TrimEnd drops their line endings.
        For Each button As Button In {window.bt_RSTAT, window.bt_RSTPT, window.bt_GT, window.bt_SAC, window.bt_SAVE}
            Click(button)
        Next
        For Each command As String In {"RSTAT,00", "LMD,RSTPT,00,", "GT,00", "SAC,00", "LMD,SAVE,"}
            Assert.True(Received(command))
        Next
        Assert.Equal({"RSTAT", "RSTPT", "GT,25", "SAC", "SAVE"}, window.lb_SystemInformation.Items.Cast(Of String).Select(Function(l) l.TrimEnd()))
    End Sub

    <Fact>
    Public Sub FlashTest_SwitchesAllChannelsOnTimer2()
        Dim window As _f_VinMain = Connect()
        window.TextBox2.Text = "30"
        ' Button2 is green while running; pumping lets Timer2 send LMD,4SLN and LMD,4SLF, the
        ' latter at least twice, before the second click stops it.
        Click(window.Button2)
        Assert.Equal(Color.Green, window.Button2.BackColor)
        Pump(200)
        Click(window.Button2)
        Assert.False(window.Timer2.Enabled)
        Assert.True(Received("LMD,4SLN,00,1111,"))
        Assert.True(Times("LMD,4SLF,00,1111,") >= 2)
    End Sub

    <Fact>
    Public Sub Menus_OpenAboutAndHelpAndExit()
        Dim window As _f_VinMain = Open()
        window.关于AToolStripMenuItem.PerformClick()
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is _f_About AndAlso f.Visible)
        ' The help item needs this manual beside the test binaries and must show a message box.
        Dim help As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help File", "Vallato数字光源控制器用户手册.pdf")
        Assert.True(IO.File.Exists(help))
        Assert.NotNull(MessageFrom(Sub() window.内容CToolStripMenuItem.PerformClick()))
        window.退出XToolStripMenuItem.PerformClick()
        Assert.True(window.IsDisposed)
    End Sub

    <Fact>
    Public Sub LogWriter_AppendsEachFormat()
        Dim log As New Class_LogFile
        Dim file As String = log.gs_LogFile_address & log.gs_LogFile
        ' The log file grows across runs, so only lines after this count are checked.
        Dim before As Integer = If(IO.File.Exists(file), IO.File.ReadAllLines(file).Length, 0)
        Dim head As String = "<" & log.gs_ComputeNamer & ">\<" & log.gs_UserName & ">\<" & log.gs_RunTime_ms & ">\"
        Dim tags() As String = {"<NaN>", "<Software Operation Log>", "<Hardware Fault Log>", "<Software Error Log>", "<Logic Error Log>", "<>"}
        Dim writers() As Func(Of Byte, String, Byte) = {AddressOf log.BZ_brarerix_wLog_1, AddressOf log.BZ_brarerix_wLog_2, AddressOf log.BZ_brarerix_wLog_3, AddressOf log.BZ_brarerix_wLog_4}
        For Each writeLog In writers
            For type As Byte = 0 To 5
                writeLog(type, "entry " & type)
            Next
        Next
        Dim written() As String = IO.File.ReadAllLines(file).Skip(before).ToArray()
        Assert.Equal(24, written.Length)
        ' The head splits on \ into computer, user, run time and an empty last field: writer 0
        ' keeps all three with a closing \, writer 2 keeps only run time, writer 3 keeps none and
        ' gets no \, so its prefix is empty.
        For w As Integer = 0 To 3
            ' Each writer drops the leading field of the one before it.
            Dim prefix As String = String.Join("\", head.Split("\"c).Skip(w).Take(3 - w)) & If(w < 3, "\", "")
            For type As Integer = 0 To 5
                Dim line As String = written(w * 6 + type)
                Assert.StartsWith(prefix, line)
                ' After the prefix come four colon-separated numbers, the tag for the type and the
                ' text, each closed by a backslash.
                Assert.Matches("^<\d+:\d+:\d+:\d+>\\" & Text.RegularExpressions.Regex.Escape(tags(type)) & "\\entry " & type & "\\$", line.Substring(prefix.Length))
            Next
        Next
    End Sub
End Class
