''' <summary>
''' Reads and writes single string values in an INI file through the ANSI Win32 profile API, taking
''' file path, section and key on every call and keeping no state between calls.
''' </summary>
Public Class Class_IniFile
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32

    Public Function BZ_brarerix_ReadIni(ByVal Filepath As String, ByVal Section As String, ByVal Keyword As String, ByVal DefaultValue As String) As String
        ' The 256-space string is the API's output buffer, so a stored value longer than 255
        ' characters comes back cut short, because one slot is kept for the terminating null.
        Dim temp As String = LSet("", 256)

        GetPrivateProfileString(Section, Keyword, DefaultValue, temp, Len(temp), Filepath)
        Return Left(temp, InStr(temp, vbNullChar) - 1)
    End Function

    ''' <summary>
    ''' Zero means the write failed.
    ''' </summary>
    Public Function BZ_brarerix_WriteIni(ByVal Filepath As String, ByVal Section As String, ByVal Keyword As String, ByVal Value As String) As Int32
        ' The API creates the file, section and key when they do not exist yet.
        Return WritePrivateProfileString(Section, Keyword, Value, Filepath)
    End Function
End Class
