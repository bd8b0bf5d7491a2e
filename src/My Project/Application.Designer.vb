Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.LH_LC24A._f_VinMain
        End Sub
    End Class
End Namespace
