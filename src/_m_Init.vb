Module _m_Init
    ''' <summary>
    ''' Selects the help PDF opened by the main window: False the Chinese manual, True the English one.
    ''' </summary>
    Public Flag_EC As Boolean = False

    ''' <summary>
    ''' Waits ms milliseconds, giving the controller time to answer before its reply is read.
    ''' </summary>
    Public Sub Delay_ms(ByVal ms As Integer)
        System.Threading.Thread.Sleep(ms)
    End Sub
End Module
