''' <summary>
''' Appends one-line log records to a per-user, per-day text file inside a per-computer, per-year
''' folder under the application base directory. Computer name, user name, seconds since boot, year
''' and date are all captured once at construction, so a long-lived instance keeps writing to its
''' creation day's file and stamps the same boot time on every record. The four writer methods
''' differ only in how many identity fields prefix the record; each creates the folder, maps the
''' type byte to a label, then opens, appends to and closes the file on every call.
''' </summary>
Public Class Class_LogFile
    '*****************************************************************************************************************************************************************
    Public Enum E_LogType
        ''' <summary>
        ''' These values match the Select Case branches in the writer methods, which take a plain
        ''' Byte, so a member must be converted when passed.
        ''' </summary>
        LogType = 0
        LogType_1 = 1   '软件操作
        LogType_2 = 2   '硬件故障
        LogType_3 = 3   '软件报错
        LogType_4 = 4   '逻辑错误
    End Enum
    '*****************************************************************************************************************************************************************
    Private ComputeNamer As String = My.Computer.Name     '电脑名
    Private UserName As String = Environment.UserName     '用户名
    ''' <summary>
    ''' TickCount is in milliseconds and / is floating division, so 123456 ms is stored as
    ''' "123.456", which is seconds despite the name.
    ''' </summary>
    Private RunTime_ms As String = Environment.TickCount / 1000 '开机时间 秒

    Private Nian As String = ComputeNamer + "-" + Date.Now.ToString("yyyy")  '年
    ''' <summary>
    ''' Full path pattern:
    ''' &lt;ApplicationBase&gt;LogVallato\&lt;Computer&gt;-&lt;yyyy&gt;\&lt;User&gt;-&lt;yyyyMMdd&gt;.log.
    ''' </summary>
    Private LogFile_address As String = System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase + "LogVallato\" + Nian + "\"  'Log文件路径
    Private strDate As String = Date.Now.ToString("yyyyMMdd") '日期
    Private LogFile As String = UserName & "-" & strDate & ".log"

    '*****************************************************************************************************************************************************************
    Public ReadOnly Property gs_ComputeNamer() As String '计算机名
        Get
            Return ComputeNamer
        End Get
    End Property
    Public ReadOnly Property gs_UserName() As String  '用户名
        Get
            Return UserName
        End Get
    End Property
    Public ReadOnly Property gs_RunTime_ms() As String '启动时间
        Get
            Return RunTime_ms
        End Get
    End Property
    Public ReadOnly Property gs_LogFile_address() As String '文件地址
        Get
            Return LogFile_address
        End Get
    End Property
    Public ReadOnly Property gs_LogFile() As String   '文件名称
        Get
            Return LogFile
        End Get
    End Property
    
    '*****************************************************************************************************************************************************************
    Public Function BZ_brarerix_wLog_1(ByVal LogTypes As Byte, ByVal LogContent As String) As Byte   '<计算机-用户名-开机时间-输出时间-日志名字-输出内容>
        Dim strTime As String
        ' The parts are not zero-padded, so a time of 09:05:03.007 becomes "9:5:3:7".
        strTime = Date.Now.Hour.ToString + ":" + Date.Now.Minute.ToString + ":" + Date.Now.Second.ToString + ":" + (Date.Now.Millisecond.ToString) '输出时间
        ' Must run before the StreamWriter opens the file, since opening fails when the folder is
        ' missing; it does nothing when the folder already exists.
        System.IO.Directory.CreateDirectory(LogFile_address)

        Dim strLogType As String '类型
        ' Bytes 5 to 255 fall to Case Else and get the empty label "<>".
        Select Case LogTypes
            Case 0 : strLogType = "<NaN>" '未知
            Case 1 : strLogType = "<Software Operation Log>"
            Case 2 : strLogType = "<Hardware Fault Log>"
            Case 3 : strLogType = "<Software Error Log>"
            Case 4 : strLogType = "<Logic Error Log>"
            Case Else : strLogType = "<>"
        End Select
        ' For type 1 and message "start" on PC1 by user1, this gives
        ' <PC1>\<user1>\<123.456>\<9:5:3:7>\<Software Operation Log>\start\.
        LogContent = "<" & gs_ComputeNamer & ">\<" & gs_UserName & ">\<" & gs_RunTime_ms & ">\<" & strTime & ">\" & strLogType & "\" & LogContent & "\"
        ' True opens in append mode and creates the file if absent; opening and closing on every
        ' call means no handle stays open between records.
        Dim sw As New System.IO.StreamWriter(LogFile_address & LogFile, True)
        sw.WriteLine(LogContent)
        sw.Flush()  ' 清除缓冲区往文件中写入记录
        sw.Close()
        Return 0
    End Function
    ''' <summary>
    ''' Same steps as BZ_brarerix_wLog_1, but the record leaves out the computer name.
    ''' </summary>
    Public Function BZ_brarerix_wLog_2(ByVal LogTypes As Byte, ByVal LogContent As String) As Byte    '<用户名-开机时间-输出时间-日志名字-输出内容>
        Dim strTime As String
        strTime = Date.Now.Hour.ToString + ":" + Date.Now.Minute.ToString + ":" + Date.Now.Second.ToString + ":" + (Date.Now.Millisecond.ToString) '输出时间
        System.IO.Directory.CreateDirectory(LogFile_address)

        Dim strLogType As String '类型
        Select Case LogTypes
            Case 0 : strLogType = "<NaN>" '未知
            Case 1 : strLogType = "<Software Operation Log>"
            Case 2 : strLogType = "<Hardware Fault Log>"
            Case 3 : strLogType = "<Software Error Log>"
            Case 4 : strLogType = "<Logic Error Log>"
            Case Else : strLogType = "<>"
        End Select
        ' For type 4 and message "msg", this gives <user1>\<123.456>\<9:5:3:7>\<Logic Error
        ' Log>\msg\.
        LogContent = "<" & gs_UserName & ">\<" & gs_RunTime_ms & ">\<" & strTime & ">\" & strLogType & "\" & LogContent & "\"
        Dim sw As New System.IO.StreamWriter(LogFile_address & LogFile, True)
        sw.WriteLine(LogContent)
        sw.Flush()  ' 清除缓冲区往文件中写入记录
        sw.Close()
        Return 0
    End Function
    ''' <summary>
    ''' Same steps again, dropping both computer and user names so the record starts with the
    ''' boot-time seconds.
    ''' </summary>
    Public Function BZ_brarerix_wLog_3(ByVal LogTypes As Byte, ByVal LogContent As String) As Byte    '<开机时间-输出时间-日志名字-输出内容>
        Dim strTime As String
        strTime = Date.Now.Hour.ToString + ":" + Date.Now.Minute.ToString + ":" + Date.Now.Second.ToString + ":" + (Date.Now.Millisecond.ToString) '输出时间
        System.IO.Directory.CreateDirectory(LogFile_address)

        Dim strLogType As String '类型
        Select Case LogTypes
            Case 0 : strLogType = "<NaN>" '未知
            Case 1 : strLogType = "<Software Operation Log>"
            Case 2 : strLogType = "<Hardware Fault Log>"
            Case 3 : strLogType = "<Software Error Log>"
            Case 4 : strLogType = "<Logic Error Log>"
            Case Else : strLogType = "<>"
        End Select
        LogContent = "<" & gs_RunTime_ms & ">\<" & strTime & ">\" & strLogType & "\" & LogContent & "\"
        Dim sw As New System.IO.StreamWriter(LogFile_address & LogFile, True)
        sw.WriteLine(LogContent)
        sw.Flush()  ' 清除缓冲区往文件中写入记录
        sw.Close()
        Return 0
    End Function
    ''' <summary>
    ''' The shortest variant writes to the same file as the other three, so mixing variants leaves
    ''' lines with different field counts in one log.
    ''' </summary>
    Public Function BZ_brarerix_wLog_4(ByVal LogTypes As Byte, ByVal LogContent As String) As Byte    '<输出时间-日志名字-输出内容>
        Dim strTime As String
        strTime = Date.Now.Hour.ToString + ":" + Date.Now.Minute.ToString + ":" + Date.Now.Second.ToString + ":" + (Date.Now.Millisecond.ToString) '输出时间
        System.IO.Directory.CreateDirectory(LogFile_address)

        Dim strLogType As String '类型
        Select Case LogTypes
            Case 0 : strLogType = "<NaN>" '未知
            Case 1 : strLogType = "<Software Operation Log>"
            Case 2 : strLogType = "<Hardware Fault Log>"
            Case 3 : strLogType = "<Software Error Log>"
            Case 4 : strLogType = "<Logic Error Log>"
            Case Else : strLogType = "<>"
        End Select
        ' Type 9 with message "x" gives <9:5:3:7>\<>\x\.
        LogContent = "<" & strTime & ">\" & strLogType & "\" & LogContent & "\"
        Dim sw As New System.IO.StreamWriter(LogFile_address & LogFile, True)
        sw.WriteLine(LogContent)
        sw.Flush()  ' 清除缓冲区往文件中写入记录
        sw.Close()
        Return 0
    End Function
    '*****************************************************************************************************************************************************************
End Class
