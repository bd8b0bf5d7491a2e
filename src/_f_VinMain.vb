' Implements a serial-port control panel for a four-channel controller: the form opens a COM port,
' sends comma-separated text commands ending in CRLF, and reads the replies back. Dropdowns, track
' bars and buttons drive each channel's level, work time, on/off state and trigger. Every
' command-and-reply exchange runs through SerialPort1 in the same order: Write, a Delay_ms call,
' then one of the RS232_Read* functions. Those functions read whatever is buffered and then
' discard the rest. The flags flag_com, Init_Flag and Trig_Flag are shared by the handlers and
' decide whether a UI change is also sent to the device. Port, baud rate and the last typed
' command are saved to an INI file so they are restored on the next start.
Imports System.IO
Imports System.IO.Ports
Public Class _f_VinMain
    Public _LOG As New Class_LogFile
    Public _INI As New Class_IniFile
    '-----------------------------相关全局变量--------------------------
    Public flag_com As Boolean = False '通讯标识符。
    ''' <summary>
    ''' Inserted unchanged as the second comma field of every addressed command. For example, with
    ''' "00", channel 1 at level 7 is sent as "SSW,00,1,007".
    ''' </summary>
    Public jihao As String = "00"
    ''' <summary>
    ''' INI path shared by every read and write in this form. Section "1" holds the COM and BTL
    ''' keys, and section "2" holds the last command text under "mingling".
    ''' </summary>
    Public ini_Add As String = "C:\velrerio.ini"
    ''' <summary>
    ''' Stays False while Load and the connect-time readback fill the level controls. This keeps
    ''' those programmatic changes from being echoed back to the device as SSW commands.
    ''' </summary>
    Public Init_Flag As Boolean = False
    ''' <summary>
    ''' Becomes True only after the first TabControl1 click has read all four work times. Before
    ''' that, work-time changes update only the UI.
    ''' </summary>
    Public Trig_Flag As Boolean = False

    Private Sub _f_VinMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Integer = 0
        '加载下拉列表框的数据，数据保存在.Ini文件内。
        '-------------------------首先关闭所有能够操作的设置窗口，除非可以设置通道------------------------------
        en_Enabled(False)
        '-----------------------------复位通讯参数控件-----------------------------------------
        Dim myPort As String() ' 建立可用串行端口名称的数组。
        myPort = IO.Ports.SerialPort.GetPortNames()  ' 获取可用的串行端口。
        ' When no serial port exists, nothing below runs. The port, baud, command and both
        ' dropdown lists are left empty.
        If myPort.Length <> 0 Then  '正常加载数据
            For I = 0 To myPort.Length - 1 Step 1
                ComboBox1.Items.Add(myPort(I)) '加载COM口到下拉菜单中
            Next
            ' Restored values are assigned as text, so a saved port that is no longer present
            ' still shows in the box. It only fails later, when Open is called.
            ComboBox1.Text = _INI.BZ_brarerix_ReadIni(ini_Add, "1", "COM", "")
            ComboBox2.Text = _INI.BZ_brarerix_ReadIni(ini_Add, "1", "BTL", "")
            tb_send.Text = _INI.BZ_brarerix_ReadIni(ini_Add, "2", "mingling", "")
            '--------------------------------初始化亮度控件的下拉表数据--------------------------
            For I = 0 To 255
                c_ch1_luminance.Items.Add(I)
                c_ch2_luminance.Items.Add(I)
                c_ch3_luminance.Items.Add(I)
                c_ch4_luminance.Items.Add(I)
            Next
            c_ch1_luminance.SelectedIndex = 255
            c_ch2_luminance.SelectedIndex = 255
            c_ch3_luminance.SelectedIndex = 255
            c_ch4_luminance.SelectedIndex = 255
            '---------------------------------初始化触发时间控件的下拉表数据---------------------------------
            For I = 0 To 999
                c_ch1_WorkTime.Items.Add(I)
                c_ch2_WorkTime.Items.Add(I)
                c_ch3_WorkTime.Items.Add(I)
                c_ch4_WorkTime.Items.Add(I)
            Next
            c_ch1_WorkTime.SelectedIndex = 100
            c_ch2_WorkTime.SelectedIndex = 100
            c_ch3_WorkTime.SelectedIndex = 100
            c_ch4_WorkTime.SelectedIndex = 100
        End If
    End Sub
    Private Sub 关于AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于AToolStripMenuItem.Click
        _f_About.Show()
    End Sub

    Private Sub 退出XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出XToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens one of two PDF manuals under the Help File folder next to the executable, depending on
    ''' _m_Init.Flag_EC. A missing file or a missing viewer ends up in the message box.
    ''' </summary>
    Private Sub 内容CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 内容CToolStripMenuItem.Click
        Try
            If _m_Init.Flag_EC = False Then
                System.Diagnostics.Process.Start(Application.StartupPath + "\Help File\Vallato数字光源控制器用户手册.pdf")
            Else
                System.Diagnostics.Process.Start(Application.StartupPath + "\Help File\Flatness Machine 用户手册-EN.pdf")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the connection. When closed, it opens the port at 8 data bits, 1 stop bit, no
    ''' parity, with the baud rate typed in ComboBox2. When open, it closes the port and disables
    ''' the controls again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If flag_com = False Then
                With SerialPort1  '参数设置
                    .PortName = ComboBox1.Text    '端口号
                    ' The baud text is converted implicitly. Non-numeric text throws and is
                    ' reported by the catch below, with the port left unopened.
                    .BaudRate = ComboBox2.Text   '波特率
                    .DataBits = 8     '数据位
                    .StopBits = StopBits.One     '停止位
                    .Parity = Parity.None       '校验位
                    .Open()           '打开主串口
                    If .IsOpen Then
                        flag_com = True
                        Button1.BackColor = Color.Green
                        ' Queries the current level of channels 1 to 4 one at a time. Each reply
                        ' is parsed by RS232_ReadPWM before the next query is sent, because that
                        ' function discards whatever is left in the input buffer.
                        If flag_com Then
                            SerialPort1.Write("LMD,GLUM," & jihao & ",1," & vbCrLf)  '写入命令
                            Delay_ms(50)
                            RS232_ReadPWM() '读取当前状态
                            SerialPort1.Write("LMD,GLUM," & jihao & ",2," & vbCrLf)  '写入命令
                            Delay_ms(50)
                            RS232_ReadPWM()  '读取当前状态
                            SerialPort1.Write("LMD,GLUM," & jihao & ",3," & vbCrLf)  '写入命令
                            Delay_ms(50)
                            RS232_ReadPWM()  '读取当前状态
                            SerialPort1.Write("LMD,GLUM," & jihao & ",4," & vbCrLf)  '写入命令
                            Delay_ms(50)
                            RS232_ReadPWM()   '读取当前状态
                        End If
                        en_Enabled(True)
                        ' Set only after the four readbacks, so the level changes they make do not
                        ' send SSW commands back to the device.
                        Me.Init_Flag = True
                    Else
                        flag_com = False
                        en_Enabled(False)
                        Button1.BackColor = Me.BackColor
                    End If
                End With
            Else
                ' After closing, Init_Flag stays True. The level handlers still skip writing
                ' because flag_com is False.
                SerialPort1.Close()
                flag_com = False
                en_Enabled(False)
                Button1.BackColor = Me.BackColor
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every selection change is saved straight to the INI, so the next Load restores it.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        _INI.BZ_brarerix_WriteIni(ini_Add, "1", "COM", ComboBox1.Text)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        _INI.BZ_brarerix_WriteIni(ini_Add, "1", "BTL", ComboBox2.Text)
    End Sub

    ''' <summary>
    ''' Mirrors the chosen level onto the track bar. Once initialised and connected, it sends it as
    ''' a three-digit zero-padded value: 7 becomes "007", 42 becomes "042", and 200 stays "200". The
    ''' three branches below do that padding.
    ''' </summary>
    Private Sub c_ch1_luminance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_ch1_luminance.SelectedIndexChanged
        ' The dropdown text is converted implicitly to Integer. Typed text that is not a number
        ' throws here, before anything is sent.
        Dim my_num As Integer = c_ch1_luminance.Text
        t_ch1_luminance.Value = my_num
        If Init_Flag Then
            If flag_com = True Then
                If my_num >= 0 And my_num <= 9 Then
                    SerialPort1.Write("SSW," & jihao & ",1,00" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 10 And my_num <= 99 Then
                    SerialPort1.Write("SSW," & jihao & ",1,0" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 100 And my_num <= 255 Then
                    SerialPort1.Write("SSW," & jihao & ",1," & my_num & vbCrLf) '写入命令
                End If
            End If
            ' The reply is read and thrown away. This read runs even when the port is closed; in
            ' that case it just returns " ".
            RS232_Readdata()  '读取返回数据
        End If
    End Sub

    ''' <summary>
    ''' Same as channel 1, with channel field 2.
    ''' </summary>
    Private Sub c_ch2_luminance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_ch2_luminance.SelectedIndexChanged
        Dim my_num As Integer = c_ch2_luminance.Text
        t_ch2_luminance.Value = my_num
        If Init_Flag Then
            If flag_com = True Then
                If my_num >= 0 And my_num <= 9 Then
                    SerialPort1.Write("SSW," & jihao & ",2,00" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 10 And my_num <= 99 Then
                    SerialPort1.Write("SSW," & jihao & ",2,0" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 100 And my_num <= 255 Then
                    SerialPort1.Write("SSW," & jihao & ",2," & my_num & vbCrLf) '写入命令
                End If
            End If
            RS232_Readdata()  '读取返回数据
        End If
    End Sub

    ''' <summary>
    ''' Same as channel 1, with channel field 3.
    ''' </summary>
    Private Sub c_ch3_luminance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_ch3_luminance.SelectedIndexChanged
        Dim my_num As Integer = c_ch3_luminance.Text
        t_ch3_luminance.Value = my_num
        If Init_Flag Then
            If flag_com = True Then
                If my_num >= 0 And my_num <= 9 Then
                    SerialPort1.Write("SSW," & jihao & ",3,00" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 10 And my_num <= 99 Then
                    SerialPort1.Write("SSW," & jihao & ",3,0" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 100 And my_num <= 255 Then
                    SerialPort1.Write("SSW," & jihao & ",3," & my_num & vbCrLf) '写入命令
                End If
            End If
            RS232_Readdata()  '读取返回数据
        End If
    End Sub

    ''' <summary>
    ''' Same as channel 1, with channel field 4.
    ''' </summary>
    Private Sub c_ch4_luminance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_ch4_luminance.SelectedIndexChanged
        Dim my_num As Integer = c_ch4_luminance.Text
        t_ch4_luminance.Value = my_num
        If Init_Flag Then
            If flag_com = True Then
                If my_num >= 0 And my_num <= 9 Then
                    SerialPort1.Write("SSW," & jihao & ",4,00" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 10 And my_num <= 99 Then
                    SerialPort1.Write("SSW," & jihao & ",4,0" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 100 And my_num <= 255 Then
                    SerialPort1.Write("SSW," & jihao & ",4," & my_num & vbCrLf) '写入命令
                End If
            End If
            RS232_Readdata()  '读取返回数据
        End If
    End Sub

    ''' <summary>
    ''' Copies the track bar position into the dropdown text. If that changes the selection, the
    ''' SelectedIndexChanged handler above sends the new level.
    ''' </summary>
    Private Sub t_ch1_luminance_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_ch1_luminance.Scroll
        c_ch1_luminance.Text = t_ch1_luminance.Value
    End Sub

    Private Sub t_ch2_luminance_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_ch2_luminance.Scroll
        c_ch2_luminance.Text = t_ch2_luminance.Value
    End Sub

    Private Sub t_ch3_luminance_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_ch3_luminance.Scroll
        c_ch3_luminance.Text = t_ch3_luminance.Value
    End Sub

    Private Sub t_ch4_luminance_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_ch4_luminance.Scroll
        c_ch4_luminance.Text = t_ch4_luminance.Value
    End Sub

    ''' <summary>
    ''' Uses the button's own colour as the channel's on/off state: green means on. The state
    ''' changes only when the reply is exactly the command name followed by CRLF. Any other reply,
    ''' including an empty one, is logged as an error and leaves the button as it was.
    ''' </summary>
    Private Sub bt_ch1_open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ch1_open.Click
        Dim temp As String
        If flag_com Then
            If bt_ch1_open.BackColor <> Color.Green Then
                SerialPort1.Write("SLN," & jihao & ",1" & vbCrLf) '写入命令
                Delay_ms(30)
                temp = RS232_Readdata()
                ' An exact comparison, so extra bytes in the reply, such as an echoed command or a
                ' second line, count as a failure.
                If (temp = "SLN" & vbCrLf) Then
                    information(temp)
                    bt_ch1_open.BackColor = Color.Green
                    bt_ch1_open.Text = "关闭"
                Else
                    information("错误！")
                End If
            Else
                SerialPort1.Write("SLF," & jihao & ",1" & vbCrLf) '写入命令
                Delay_ms(30)
                temp = RS232_Readdata()
                If (temp = "SLF" & vbCrLf) Then
                    information(temp)
                    bt_ch1_open.BackColor = Me.BackColor
                    bt_ch1_open.Text = "打开"
                Else
                    information("错误！")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as channel 1, with channel field 2.
    ''' </summary>
    Private Sub bt_ch2_open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ch2_open.Click
        Dim temp As String
        If flag_com Then
            If bt_ch2_open.BackColor <> Color.Green Then
                SerialPort1.Write("SLN," & jihao & ",2" & vbCrLf) '写入命令
                Delay_ms(30)
                temp = RS232_Readdata()
                If (temp = "SLN" & vbCrLf) Then
                    information(temp)
                    bt_ch2_open.BackColor = Color.Green
                    bt_ch2_open.Text = "关闭"
                Else
                    information("错误！")
                End If
            Else
                SerialPort1.Write("SLF," & jihao & ",2" & vbCrLf) '写入命令
                Delay_ms(30)
                temp = RS232_Readdata()
                If (temp = "SLF" & vbCrLf) Then
                    information(temp)
                    bt_ch2_open.BackColor = Me.BackColor
                    bt_ch2_open.Text = "打开"
                Else
                    information("错误！")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as channel 1, with channel field 3.
    ''' </summary>
    Private Sub bt_ch3_open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ch3_open.Click
        Dim temp As String
        If flag_com Then
            If bt_ch3_open.BackColor <> Color.Green Then
                SerialPort1.Write("SLN," & jihao & ",3" & vbCrLf) '写入命令
                Delay_ms(30)
                temp = RS232_Readdata()
                If (temp = "SLN" & vbCrLf) Then
                    information(temp)
                    bt_ch3_open.BackColor = Color.Green
                    bt_ch3_open.Text = "关闭"
                Else
                    information("错误！")
                End If
            Else
                SerialPort1.Write("SLF," & jihao & ",3" & vbCrLf) '写入命令
                Delay_ms(30)
                temp = RS232_Readdata()
                If (temp = "SLF" & vbCrLf) Then
                    information(temp)
                    bt_ch3_open.BackColor = Me.BackColor
                    bt_ch3_open.Text = "打开"
                Else
                    information("错误！")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as channel 1, with channel field 4.
    ''' </summary>
    Private Sub bt_ch4_open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ch4_open.Click
        Dim temp As String
        If flag_com Then
            If bt_ch4_open.BackColor <> Color.Green Then
                SerialPort1.Write("SLN," & jihao & ",4" & vbCrLf) '写入命令
                Delay_ms(30)
                temp = RS232_Readdata()
                If (temp = "SLN" & vbCrLf) Then
                    information(temp)
                    bt_ch4_open.BackColor = Color.Green
                    bt_ch4_open.Text = "关闭"
                Else
                    information("错误！")
                End If
            Else
                SerialPort1.Write("SLF," & jihao & ",4" & vbCrLf) '写入命令
                Delay_ms(30)
                temp = RS232_Readdata()
                If (temp = "SLF" & vbCrLf) Then
                    information(temp)
                    bt_ch4_open.BackColor = Me.BackColor
                    bt_ch4_open.Text = "打开"
                Else
                    information("错误！")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Work-time counterpart of the level handler. Values 0 to 999 are sent as three digits with
    ''' the STR command, and they are sent only after Trig_Flag has been set by the tab click.
    ''' </summary>
    Private Sub c_ch1_WorkTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_ch1_WorkTime.SelectedIndexChanged
        Dim my_num As Integer = c_ch1_WorkTime.Text
        t_ch1_WorkTime.Value = my_num
        If Trig_Flag Then
            If flag_com = True Then
                If my_num >= 0 And my_num <= 9 Then
                    SerialPort1.Write("STR," & jihao & ",1,00" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 10 And my_num <= 99 Then
                    SerialPort1.Write("STR," & jihao & ",1,0" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 100 And my_num <= 999 Then
                    SerialPort1.Write("STR," & jihao & ",1," & my_num & vbCrLf) '写入命令
                End If
            End If
            RS232_Readdata()  '读取返回数据
        End If
    End Sub

    ''' <summary>
    ''' Same as channel 1 work time, with channel field 2.
    ''' </summary>
    Private Sub c_ch2_WorkTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_ch2_WorkTime.SelectedIndexChanged
        Dim my_num As Integer
        my_num = c_ch2_WorkTime.Text
        t_ch2_WorkTime.Value = my_num
        If Trig_Flag Then
            If flag_com = True Then
                If my_num >= 0 And my_num <= 9 Then
                    SerialPort1.Write("STR," & jihao & ",2,00" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 10 And my_num <= 99 Then
                    SerialPort1.Write("STR," & jihao & ",2,0" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 100 And my_num <= 999 Then
                    SerialPort1.Write("STR," & jihao & ",2," & my_num & vbCrLf) '写入命令
                End If
            End If
            RS232_Readdata()  '读取返回数据
        End If
    End Sub

    ''' <summary>
    ''' Same as channel 1 work time, with channel field 3.
    ''' </summary>
    Private Sub c_ch3_WorkTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_ch3_WorkTime.SelectedIndexChanged
        Dim my_num As Integer
        my_num = c_ch3_WorkTime.Text
        t_ch3_WorkTime.Value = my_num
        If Trig_Flag Then
            If flag_com = True Then
                If my_num >= 0 And my_num <= 9 Then
                    SerialPort1.Write("STR," & jihao & ",3,00" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 10 And my_num <= 99 Then
                    SerialPort1.Write("STR," & jihao & ",3,0" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 100 And my_num <= 999 Then
                    SerialPort1.Write("STR," & jihao & ",3," & my_num & vbCrLf) '写入命令
                End If
            End If
            RS232_Readdata()  '读取返回数据
        End If
    End Sub

    ''' <summary>
    ''' Same as channel 1 work time, with channel field 4.
    ''' </summary>
    Private Sub c_ch4_WorkTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_ch4_WorkTime.SelectedIndexChanged
        Dim my_num As Integer
        my_num = c_ch4_WorkTime.Text
        t_ch4_WorkTime.Value = my_num
        If Trig_Flag Then
            If flag_com = True Then
                If my_num >= 0 And my_num <= 9 Then
                    SerialPort1.Write("STR," & jihao & ",4,00" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 10 And my_num <= 99 Then
                    SerialPort1.Write("STR," & jihao & ",4,0" & my_num & vbCrLf) '写入命令
                ElseIf my_num >= 100 And my_num <= 999 Then
                    SerialPort1.Write("STR," & jihao & ",4," & my_num & vbCrLf) '写入命令
                End If
            End If
            RS232_Readdata()  '读取返回数据
        End If
    End Sub

    ''' <summary>
    ''' Copies the track bar position into the work-time dropdown text. If the selection changes,
    ''' the STR handler runs.
    ''' </summary>
    Private Sub t_ch1_WorkTime_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_ch1_WorkTime.Scroll
        c_ch1_WorkTime.Text = t_ch1_WorkTime.Value
    End Sub

    Private Sub t_ch2_WorkTime_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_ch2_WorkTime.Scroll
        c_ch2_WorkTime.Text = t_ch2_WorkTime.Value
    End Sub

    Private Sub t_ch3_WorkTime_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_ch3_WorkTime.Scroll
        c_ch3_WorkTime.Text = t_ch3_WorkTime.Value
    End Sub

    Private Sub t_ch4_WorkTime_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_ch4_WorkTime.Scroll
        c_ch4_WorkTime.Text = t_ch4_WorkTime.Value
    End Sub

    ''' <summary>
    ''' Sends the trigger for channel 1. Whatever reply arrives is logged without being checked.
    ''' </summary>
    Private Sub bt_ch1_trigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ch1_trigger.Click
        If flag_com Then
            SerialPort1.Write("TRWHP," & jihao & ",1" & vbCrLf) '写入命令
            Delay_ms(30)
            Dim temp As String = RS232_Readdata()  '读取返回数据
            information(temp)
        End If
    End Sub

    Private Sub bt_ch2_trigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ch2_trigger.Click
        If flag_com Then
            SerialPort1.Write("TRWHP," & jihao & ",2" & vbCrLf) '写入命令
            Delay_ms(30)
            Dim temp As String = RS232_Readdata()  '读取返回数据
            information(temp)
        End If
    End Sub

    Private Sub bt_ch3_trigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ch3_trigger.Click
        If flag_com Then
            SerialPort1.Write("TRWHP," & jihao & ",3" & vbCrLf) '写入命令
            Delay_ms(30)
            Dim temp As String = RS232_Readdata()  '读取返回数据
            information(temp)
        End If
    End Sub

    Private Sub bt_ch4_trigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ch4_trigger.Click
        If flag_com Then
            SerialPort1.Write("TRWHP," & jihao & ",4" & vbCrLf) '写入命令
            Delay_ms(30)
            Dim temp As String = RS232_Readdata()  '读取返回数据
            information(temp)
        End If
    End Sub

    ''' <summary>
    ''' Each click on the tab strip re-reads all four work times through RS232_ReadTrig. Unlike the
    ''' other senders, it writes without checking flag_com.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        SerialPort1.Write("LMD,GTIM," & jihao & ",1," & vbCrLf)   '写入命令
        Delay_ms(50)
        RS232_ReadTrig()    '读取返回数据
        SerialPort1.Write("LMD,GTIM," & jihao & ",2," & vbCrLf)  '写入命令
        Delay_ms(50)
        RS232_ReadTrig()    '读取返回数据
        SerialPort1.Write("LMD,GTIM," & jihao & ",3," & vbCrLf)  '写入命令
        Delay_ms(50)
        RS232_ReadTrig()    '读取返回数据
        SerialPort1.Write("LMD,GTIM," & jihao & ",4," & vbCrLf)  '写入命令
        Delay_ms(50)
        RS232_ReadTrig()    '读取返回数据
        ' Set after the four reads. On the first click this keeps the readback from sending STR
        ' commands. On later clicks it is already True, so the readback does pass through the STR
        ' handlers.
        Trig_Flag = True
    End Sub

    ''' <summary>
    ''' Sends the free-text command, logs it with "&gt;" and the reply with "&lt;", then saves the
    ''' box text to the INI. The text is saved even when it is empty.
    ''' </summary>
    Private Sub b_send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_send.Click
        If flag_com Then
            Dim mingling As String = tb_send.Text
            If mingling <> "" Then
                SerialPort1.Write(mingling & vbCrLf)  '写入命令
                command_information(">" & mingling)
                Delay_ms(30)
                mingling = RS232_Readdata()
                command_information("<" & mingling)
            End If
            _INI.BZ_brarerix_WriteIni(ini_Add, "2", "mingling", tb_send.Text)
        End If
    End Sub

    ''' <summary>
    ''' Starts or stops repeating the command text on Timer1. While repeating, manual sending and
    ''' interval editing are locked. When the port is not open, checking the box does nothing, and
    ''' the box simply stays ticked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If flag_com Then
            If CheckBox1.Checked = True Then
                Dim time As Long
                ' Intervals that are not a whole number or are under 11 ms are refused and the timer is not started.
                If Not Long.TryParse(TextBox1.Text, time) OrElse time < 11 Then
                    command_information("定时时间太小，请更改。")
                    Exit Sub
                End If
                TextBox1.Enabled = False
                b_send.Enabled = False
                tb_send.Enabled = False
                ' For example, "200" gives one send every 200 ms. Each tick also spends time in
                ' Delay_ms(30) plus the Delay_ms(20) inside RS232_Readdata.
                Timer1.Interval = time
                Timer1.Enabled = True
            Else
                Timer1.Enabled = False
                TextBox1.Enabled = True
                b_send.Enabled = True
                tb_send.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the same send, log and read sequence as b_send_Click, using the current box text on
    ''' every tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If flag_com Then
            Dim mingling As String = tb_send.Text
            If mingling <> "" Then
                SerialPort1.Write(mingling & vbCrLf)  '写入命令
                command_information(">" & mingling)
                Delay_ms(30)
                mingling = RS232_Readdata()
                command_information("<" & mingling)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter sends the typed command just as the button does. The word "clear" is handled locally:
    ''' it empties the receive log and adds a divider line, and is never sent to the device.
    ''' </summary>
    Private Sub tb_send_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb_send.KeyUp
        If flag_com Then
            If e.KeyCode = Keys.Enter Then
                Dim mingling As String = tb_send.Text
                If mingling <> "" Then
                    If mingling = "clear" Then
                        lb_receive.Items.Clear()
                        lb_receive.Items.Add(">-----------------------------------------------<")
                    Else
                        SerialPort1.Write(mingling & vbCrLf)  '写入命令
                        command_information(">" & mingling)
                        Delay_ms(30)
                        mingling = RS232_Readdata()
                        command_information("<" & mingling)
                    End If
                End If
                _INI.BZ_brarerix_WriteIni(ini_Add, "2", "mingling", tb_send.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends a line to the system log and scrolls to it. When the 101st line is added, the list
    ''' is emptied, and that newest line goes with it.
    ''' </summary>
    Public Sub information(ByVal temp As String)
        lb_SystemInformation.Items.Add(temp & "")
        lb_SystemInformation.TopIndex = lb_SystemInformation.Items.Count - 1
        If lb_SystemInformation.Items.Count > 100 Then
            lb_SystemInformation.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same append-and-scroll as information, but for the command log, which is emptied once it
    ''' passes 1000 lines.
    ''' </summary>
    Public Sub command_information(ByVal temp As String)
        lb_receive.Items.Add(temp & "")
        lb_receive.TopIndex = lb_receive.Items.Count - 1
        If lb_receive.Items.Count > 1000 Then
            lb_receive.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Returns everything buffered after a Delay_ms(20) call, then discards the input buffer.
    ''' Nothing pending gives "". A closed port or an exception gives " ", a single space, which
    ''' never equals an expected reply.
    ''' </summary>
    Public Function RS232_Readdata() As String
        If flag_com Then
            Dim data As String = ""
            Try
                Delay_ms(20)
                If SerialPort1.BytesToRead > 0 Then
                    data = SerialPort1.ReadExisting()
                    ' Bytes that arrive between ReadExisting and this discard are lost. They are
                    ' not left for the next read.
                    SerialPort1.DiscardInBuffer()
                    '------------按道理应该是只会执行一次的将buffer的所有数据读出。-----------------------
                End If
                Return data
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return " "
            End Try
        Else
            Return " "
        End If
    End Function

    ''' <summary>
    ''' Parses a level reply by fixed 1-based positions: character 14 is the channel digit, and
    ''' characters 16 to 18 are the value. For example, a reply with "3" at position 14 and "128" at
    ''' 16 to 18 sets channel 3's track bar and dropdown to 128. A channel character other than 1 to
    ''' 4 changes nothing, but the raw text is still returned.
    ''' </summary>
    Public Function RS232_ReadPWM() As String
        If flag_com Then
            Dim data As String = ""
            Try
                Dim i As Short
                Dim tx_ch As String
                Delay_ms(20)
                If SerialPort1.BytesToRead > 0 Then
                    data = SerialPort1.ReadExisting()
                    tx_ch = Mid(data, 14, 1)
                    ' Val reads leading digits only, so "12," gives 12. A value outside the track
                    ' bar range, such as above 255, throws when assigned and is reported by the
                    ' catch.
                    i = Val(Mid(data, 16, 3))
                    If tx_ch = "1" Then
                        t_ch1_luminance.Value = i
                        c_ch1_luminance.Text = i
                    End If
                    If tx_ch = "2" Then
                        t_ch2_luminance.Value = i
                        c_ch2_luminance.Text = i
                    End If
                    If tx_ch = "3" Then
                        t_ch3_luminance.Value = i
                        c_ch3_luminance.Text = i
                    End If
                    If tx_ch = "4" Then
                        t_ch4_luminance.Value = i
                        c_ch4_luminance.Text = i
                    End If
                    SerialPort1.DiscardInBuffer()
                End If
                Return data
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return ""
            End Try
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Same fixed-position parsing as RS232_ReadPWM, applied to the work-time controls. The
    ''' three-character field covers the full 0 to 999 range.
    ''' </summary>
    Public Function RS232_ReadTrig() As String
        If flag_com Then
            Dim data As String = ""
            Try
                Dim i As Short
                Dim tx_ch As String
                Delay_ms(20)
                If SerialPort1.BytesToRead > 0 Then
                    data = SerialPort1.ReadExisting()
                    tx_ch = Mid(data, 14, 1)
                    i = Val(Mid(data, 16, 3))
                    If tx_ch = "1" Then
                        t_ch1_WorkTime.Value = i
                        c_ch1_WorkTime.Text = i
                    End If
                    If tx_ch = "2" Then
                        t_ch2_WorkTime.Value = i
                        c_ch2_WorkTime.Text = i
                    End If
                    If tx_ch = "3" Then
                        t_ch3_WorkTime.Value = i
                        c_ch3_WorkTime.Text = i
                    End If
                    If tx_ch = "4" Then
                        t_ch4_WorkTime.Value = i
                        c_ch4_WorkTime.Text = i
                    End If
                    SerialPort1.DiscardInBuffer()
                End If
                Return data
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return ""
            End Try
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Turns the settings group and the channel tabs on or off together, following the connection
    ''' state.
    ''' </summary>
    Public Sub en_Enabled(ByVal en As Boolean)
        GroupBox4.Enabled = en
        TabControl1.Enabled = en
    End Sub

    ''' <summary>
    ''' Each of these single-command buttons sends one command and logs the raw reply, or a blank
    ''' line if nothing arrived.
    ''' </summary>
    Private Sub bt_RSTAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_RSTAT.Click
        If flag_com Then
            SerialPort1.Write("RSTAT," & jihao & vbCrLf) '写入命令
            Delay_ms(30)
            information(RS232_Readdata())
        End If
    End Sub

    Private Sub bt_RSTPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_RSTPT.Click
        If flag_com Then
            SerialPort1.Write("LMD,RSTPT," & jihao & "," & vbCrLf) '写入命令
            Delay_ms(30)
            information(RS232_Readdata())
        End If
    End Sub

    Private Sub bt_GT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_GT.Click
        If flag_com Then
            SerialPort1.Write("GT," & jihao & vbCrLf) '写入命令
            Delay_ms(30)
            information(RS232_Readdata())
        End If
    End Sub

    Private Sub bt_SAC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_SAC.Click
        If flag_com Then
            SerialPort1.Write("SAC," & jihao & vbCrLf) '写入命令
            Delay_ms(30)
            information(RS232_Readdata())
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other buttons, this command carries no jihao field.
    ''' </summary>
    Private Sub bt_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_SAVE.Click
        If flag_com Then
            SerialPort1.Write("LMD,SAVE," & vbCrLf) '写入命令
            Delay_ms(30)
            information(RS232_Readdata())
        End If
    End Sub

    ''' <summary>
    ''' Sends 4SLF to all four channels at once, then toggles Timer2. Starting the timer resets
    ''' flag_Timer2 so the first tick sends 4SLN. This handler writes without checking flag_com.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SerialPort1.Write("LMD,4SLF," & jihao & ",1111," & vbCrLf)
        Delay_ms(20)
        If Timer2.Enabled = False Then
            Button2.BackColor = Color.Green
            ' Val of blank or non-numeric text is 0. A Windows Forms timer rejects an interval
            ' below 1 by throwing, and nothing here catches that.
            Timer2.Interval = Val(TextBox2.Text)
            Timer2.Enabled = True
            flag_Timer2 = False
        Else
            If Timer2.Enabled = True Then
                Button2.BackColor = Me.BackColor
                Timer2.Enabled = False
                flag_Timer2 = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Tracks which command Timer2 sent last: False means 4SLF, so the next tick sends 4SLN.
    ''' </summary>
    Private flag_Timer2 As Boolean '定时器标识符。
    ''' <summary>
    ''' Alternates 4SLN and 4SLF on every tick, so one full on-off cycle takes two intervals. For
    ''' example, an interval of 500 gives 500 ms on and 500 ms off. No reply is read here.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If flag_Timer2 = False Then
            SerialPort1.Write("LMD,4SLN," & jihao & ",1111," & vbCrLf)
            flag_Timer2 = True
        Else
            If flag_Timer2 = True Then
                SerialPort1.Write("LMD,4SLF," & jihao & ",1111," & vbCrLf)
                flag_Timer2 = False
            End If
        End If
    End Sub
End Class
