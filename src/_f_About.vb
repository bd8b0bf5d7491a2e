''' <summary>
''' About window: shows the program's title and version.
''' </summary>
Public Class _f_About
    Private Sub _f_About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = My.Application.Info.Title & vbCrLf & "版本 " & My.Application.Info.Version.ToString
    End Sub
End Class
