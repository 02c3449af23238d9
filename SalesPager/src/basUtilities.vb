''' <summary>
''' Replaces missing values with a fallback: nz turns a database null or Nothing into a default
''' string, and ez substitutes a default when a value's text is empty.
''' </summary>
Module basUtilities
    Private Const MAX_LENGTH As Integer = 512

    Private Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Long, ByVal lpBuffer As String) As Long

    Public Function issGetTempDirectory() As String
        issGetTempDirectory = "C:"
    End Function

    Function nz(ByVal vData As Object, Optional ByVal sIfIsNull As String = "0") As String
        '---------- return default value if vData is NULL
        Try
            ' A value that CType cannot turn into a String throws, and the catch below returns the
            ' default for that value too.
            If IsDBNull(vData) Or IsNothing(vData) Then
                nz = sIfIsNull
                Exit Function
            Else
                nz = CType(vData, String)
            End If
        Catch ex As Exception
            nz = sIfIsNull
        End Try
    End Function

    Function ez(ByVal vData As Object, Optional ByVal sIfIsEmpty As Object = "0") As Object
        '---------- return default value if vData is Empty
        Try
            ' Nothing makes ToString throw, so the catch also returns the default for Nothing, not
            ' only for empty text.
            If vData.ToString = "" Then
                ez = sIfIsEmpty
                Exit Function
            Else
                ez = vData
            End If
        Catch ex As Exception
            ez = sIfIsEmpty
        End Try
    End Function

End Module
