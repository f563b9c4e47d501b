' Wraps the Windows ini-file API so callers can read and write one string value by section, key
' and file path. GetIni returns the default when the key is absent, and PutIni writes the value
' straight to the file.
Imports System
Module PrivateProfileString

    '書込み用
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    '読込用
    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    '読込関数 
    Public Function GetIni(ByVal ApName As String, ByVal KeyName As String, ByVal Defaults As String, ByVal Filename As String) As String
        Dim RetBuf As String
        ' The buffer holds 255 characters, so any longer stored value comes back cut to that
        ' length.
        RetBuf = Space(255)
        GetPrivateProfileString(ApName, KeyName, Defaults, RetBuf, Len(RetBuf), Filename)
        ' The API writes a null-terminated string into the space-filled buffer, so only the text
        ' before the first Chr(0) is returned.
        GetIni = Left(RetBuf, InStr(RetBuf, Chr(0)) - 1)
    End Function

    '書込み関数
    Public Sub PutIni(ByVal ApName As String, ByVal KeyName As String, ByVal Param As String, ByVal Filename As String)
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub

End Module
