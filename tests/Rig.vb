<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the controller stand-in on its own port for each test and opens the main window as the
''' program does, with its INI file in a temporary place.
''' </summary>
Public MustInherit Class Rig
    Implements IDisposable
    ''' <summary>
    ''' The controller is started on this path and Dispose deletes it after each test; since every
    ''' test uses the same path, tests must not run in parallel.
    ''' </summary>
    Protected Const Port As String = "/dev/ttyS21"
    ''' <summary>
    ''' GetTempFileName makes a new empty file for each test, so no settings carry over between
    ''' tests.
    ''' </summary>
    Protected ReadOnly Ini As String = IO.Path.GetTempFileName()
    Private ReadOnly controller As Process
    ''' <summary>
    ''' Filled from the process's output thread, so every access locks it.
    ''' </summary>
    Private ReadOnly lines As New List(Of String)

    Protected Sub New()
        ' Climbs four folders from the test output to stubs/bin/controller.
        Dim program As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "bin", "controller")
        controller = New Process With {.StartInfo = New ProcessStartInfo(program, Port) With {.UseShellExecute = False, .RedirectStandardOutput = True}}
        AddHandler controller.OutputDataReceived, Sub(s, e)
                                                      SyncLock lines
                                                          ' Nothing marks the end of the output and is not
                                                          ' stored.
                                                          If e.Data IsNot Nothing Then lines.Add(e.Data)
                                                      End SyncLock
                                                  End Sub
        controller.Start()
        controller.BeginOutputReadLine()
        ' No window touches the port before the controller has printed that it is ready.
        Assert.True(Said("controller on " & Port))
    End Sub

    ''' <summary>True once the controller has printed this line, waiting up to two seconds.</summary>
    Private Function Said(line As String) As Boolean
        For i As Integer = 1 To 200
            SyncLock lines
                If lines.Contains(line) Then Return True
            End SyncLock
            Threading.Thread.Sleep(10)
        Next
        Return False
    End Function

    Protected Function Received(command As String) As Boolean
        ' The controller prints each command it receives after "< "; Received waits for one, Times
        ' counts only lines already printed.
        Return Said("< " & command)
    End Function

    Protected Function Times(command As String) As Integer
        SyncLock lines
            Return lines.FindAll(Function(l) l = "< " & command).Count
        End SyncLock
    End Function

    Protected Function Open() As _f_VinMain
        ' ini_Add is set before Show so the Load handler uses the temporary INI.
        Dim window As New _f_VinMain With {.ini_Add = Ini}
        window.Show()
        Return window
    End Function

    Protected Function Connect() As _f_VinMain
        Dim window As _f_VinMain = Open()
        window.ComboBox1.Text = Port
        window.ComboBox2.Text = "9600"
        Click(window.Button1)
        Assert.True(window.flag_com)
        Return window
    End Function

    Protected Shared Sub Raise(control As Control, method As String, e As EventArgs)
        ' The protected method is found by its exact parameter type, so e must match it, such as
        ' KeyEventArgs for OnKeyUp.
        control.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    Protected Shared Sub Click(control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    Protected Shared Sub Pump(ms As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < until
            ' Keeps the message loop running so window timers tick.
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>Runs the action and returns the text of the message box it shows, closing it.</summary>
    Protected Shared Function MessageFrom(action As Action) As String
        Dim text As String = Nothing
        Dim watch As New Timer With {.Interval = 50}
        AddHandler watch.Tick, Sub()
                                   ' The timer ticks while the modal box pumps messages, finds the
                                   ' box by type name, reads its non-public text field and closes
                                   ' it so action can return; text stays Nothing if no box
                                   ' appears.
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
                                       text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                                       box.Close()
                                   Next
                               End Sub
        watch.Start()
        action()
        watch.Dispose()
        Return text
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Copied first because closing forms changes OpenForms.
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToArray()
            window.Close()
        Next
        controller.Kill()
        controller.WaitForExit()
        IO.File.Delete(Port)
        IO.File.Delete(Ini)
    End Sub
End Class
