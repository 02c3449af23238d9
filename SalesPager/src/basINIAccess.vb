''' <summary>
''' Reads, writes and deletes INI file entries through the Windows profile-string API. Reads copy
''' into a fixed 1024-character buffer and return only the characters the API reports. Writes and
''' deletes both go through WritePrivateProfileString; a delete passes Nothing as the value, so the
''' API removes the key, or the whole section when KeyName is also Nothing.
''' </summary>
Module basINIAccess
    ' LPWStr keeps the strings ByVal: a Declare's ByVal String is otherwise VBByRefStr, which Mono
    ' hands over as UTF-8 and can't pass as Nothing.
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias _
               "WritePrivateProfileStringW" (<MarshalAs(UnmanagedType.LPWStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpKeyName _
                As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpString As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpFileName As String) As Integer

    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias _
                "GetPrivateProfileStringW" (<MarshalAs(UnmanagedType.LPWStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpKeyName _
                As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpDefault As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpReturnedString As String, ByVal _
                nSize As Integer, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpFileName As String) As Integer


    Public Function issINIRead(ByVal INIPath As String, Optional ByVal SectionName As String = Nothing, Optional ByVal KeyName As String = Nothing, Optional ByVal DefaultValue As String = "") As String
        Dim nCharCount As Integer
        Dim TmpBuff As String
        TmpBuff = Space(1024)
        ' The API returns the count of characters copied, not counting the terminator, so a stored
        ' value longer than the buffer comes back cut to 1023 characters.
        nCharCount = GetPrivateProfileString(SectionName, KeyName, DefaultValue, TmpBuff, TmpBuff.Length, INIPath)
        If nCharCount > 0 Then
            ' Left drops the space padding from the preallocated buffer.
            issINIRead = Left(TmpBuff, nCharCount)
        Else
            ' A missing key with an empty DefaultValue ends up here as "".
            issINIRead = ""
        End If

    End Function

    Public Sub issINIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)
        Call WritePrivateProfileString(SectionName, KeyName, TheValue, INIPath)
    End Sub

    Public Sub issINIDelete(ByVal INIPath As String, ByVal SectionName As String, Optional ByVal KeyName As String = Nothing)
        ' KeyName defaults to Nothing, so omitting it deletes the whole section, not one key.
        Call WritePrivateProfileString(SectionName, KeyName, Nothing, INIPath)
    End Sub
End Module
