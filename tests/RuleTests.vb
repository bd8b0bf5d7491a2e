''' <summary>
''' The rules the features rest on: value padding, reply checks, readback parsing, log caps, the INI
''' file and the connect errors.
''' </summary>
Public Class RuleTests
    Inherits Rig

    <Fact>
    Public Sub Padding_GivesThreeDigitsAtEachEdgeAndOutOfRangeSendsNothing()
        Dim window As _f_VinMain = Connect()
        ' 9 goes out as 009, 99 as 099 and 255 unchanged.
        For Each value As String In {"0", "9", "10", "99", "100", "255"}
            window.c_ch1_luminance.Text = value
            Assert.True(Received("SSW,00,1," & value.PadLeft(3, "0"c)))
        Next
        Click(window.TabControl1)
        window.c_ch1_WorkTime.Text = "999"
        Assert.True(Received("STR,00,1,999"))
        window.c_ch2_luminance.Items.Add(256)
        ' Selecting 256 throws an ArgumentException and nothing is sent, yet the channel still
        ' sends 1 afterwards.
        Assert.ThrowsAny(Of ArgumentException)(Sub() window.c_ch2_luminance.Text = "256")
        window.c_ch2_luminance.Text = "1"
        Assert.True(Received("SSW,00,2,001"))
        Assert.Equal(0, Times("SSW,00,2,256"))
    End Sub

    <Fact>
    Public Sub LightReply_OtherThanExactKeepsStateAndLogsError()
        Dim window As _f_VinMain = Connect()
        ' Writing GT,00 directly leaves its reply unread, so the next light click reads that
        ' reply; anything but the exact expected reply logs 错误！ and leaves the button unchanged.
        window.SerialPort1.Write("GT,00" & vbCrLf)
        Pump(50)
        Click(window.bt_ch1_open)
        Assert.Equal("错误！", window.lb_SystemInformation.Items(0))
        Assert.Equal("打开", window.bt_ch1_open.Text)
        ' A normal click then switches the light on, and the same stale reply keeps it on.
        Click(window.bt_ch1_open)
        Assert.Equal(Color.Green, window.bt_ch1_open.BackColor)
        window.SerialPort1.Write("GT,00" & vbCrLf)
        Pump(50)
        Click(window.bt_ch1_open)
        Assert.Equal("错误！", window.lb_SystemInformation.Items(2))
        Assert.Equal(Color.Green, window.bt_ch1_open.BackColor)
    End Sub

    <Fact>
    Public Sub Readback_TakesChannelAndValueByPosition()
        Dim window As _f_VinMain = Connect()
        window.SerialPort1.Write("SSW,00,3,008" & vbCrLf)
        ' Consumes the SSW reply so the next read gets only the GLUM reply.
        window.RS232_Readdata()
        window.SerialPort1.Write("LMD,GLUM,00,3," & vbCrLf)
        ' In LMD,GLUM,00,C3,008, C3 selects channel 3 and 008 sets its bar to 8.
        Assert.Equal("LMD,GLUM,00,C3,008" & vbCrLf, window.RS232_ReadPWM())
        Assert.Equal(8, window.t_ch3_luminance.Value)
        window.SerialPort1.Write("GT,00" & vbCrLf)
        ' A reply of another shape is returned but changes no channel.
        Assert.Equal("GT,25" & vbCrLf, window.RS232_ReadPWM())
        Assert.Equal({"255", "255", "8", "255"}, {window.c_ch1_luminance.Text, window.c_ch2_luminance.Text, window.c_ch3_luminance.Text, window.c_ch4_luminance.Text})
    End Sub

    <Fact>
    Public Sub Logs_AreEmptiedPastTheirCaps()
        Dim window As _f_VinMain = Open()
        For i As Integer = 1 To 100
            ' The 101st entry empties the log instead of being kept; the command log does the same
            ' at 1000.
            window.information("i")
        Next
        Assert.Equal(100, window.lb_SystemInformation.Items.Count)
        window.information("i")
        Assert.Equal(0, window.lb_SystemInformation.Items.Count)
        For i As Integer = 1 To 1000
            window.command_information("c")
        Next
        Assert.Equal(1000, window.lb_receive.Items.Count)
        window.command_information("c")
        Assert.Equal(0, window.lb_receive.Items.Count)
    End Sub

    <Fact>
    Public Sub IniFile_GivesDefaultThenWhatWasWritten()
        Dim file As New Class_IniFile
        ' A missing file yields the default; sections and keys stay separate and the last write
        ' wins.
        IO.File.Delete(Ini)
        Assert.Equal("none", file.BZ_brarerix_ReadIni(Ini, "1", "COM", "none"))
        Assert.NotEqual(0, file.BZ_brarerix_WriteIni(Ini, "1", "COM", "COM3"))
        file.BZ_brarerix_WriteIni(Ini, "2", "COM", "other")
        file.BZ_brarerix_WriteIni(Ini, "1", "BTL", "9600")
        file.BZ_brarerix_WriteIni(Ini, "1", "COM", "COM4")
        Assert.Equal("COM4", file.BZ_brarerix_ReadIni(Ini, "1", "COM", ""))
        Assert.Equal("9600", file.BZ_brarerix_ReadIni(Ini, "1", "BTL", ""))
        Assert.Equal("other", file.BZ_brarerix_ReadIni(Ini, "2", "COM", ""))
        Assert.Equal("none", file.BZ_brarerix_ReadIni(Ini, "2", "BTL", "none"))
    End Sub

    <Fact>
    Public Sub Connect_WithoutBaudRateOrPortShowsTheErrorAndStaysClosed()
        ' The new INI leaves the baud rate empty; without it, and then without a port, connecting
        ' shows a message and stays closed.
        Dim window As _f_VinMain = Open()
        window.ComboBox1.Text = Port
        Assert.NotEmpty(MessageFrom(Sub() Click(window.Button1)))
        window.ComboBox1.SelectedIndex = -1
        window.ComboBox2.Text = "9600"
        Assert.NotEmpty(MessageFrom(Sub() Click(window.Button1)))
        Assert.False(window.flag_com)
        Assert.False(window.TabControl1.Enabled)
    End Sub
End Class
