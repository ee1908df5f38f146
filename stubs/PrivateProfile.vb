' Stand-in for the Windows profile-string API (WritePrivateProfileString, GetPrivateProfileString,
' GetPrivateProfileInt of KERNEL32.DLL), which Mono lacks. Same names and parameters as the
' declarations cloverModule.vb had; reads and writes real INI files in Encoding.Default.
Imports System.IO
Imports System.Text

Module PrivateProfile

    Private Function readLines(ByVal lpFileName As String) As List(Of String)
        If Not File.Exists(lpFileName) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(lpFileName, Encoding.Default))
    End Function

    ' Index of the section's header line, or -1
    Private Function findSection(ByVal lines As List(Of String), ByVal lpAppName As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If String.Equals(lines(i).Trim, "[" & lpAppName & "]", StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ' Index of the key's line inside the section starting at iSection, or -1; iEnd is the line after the section
    Private Function findKey(ByVal lines As List(Of String), ByVal iSection As Integer, ByVal lpKeyName As String, ByRef iEnd As Integer) As Integer
        iEnd = iSection + 1
        Do While iEnd < lines.Count AndAlso Not lines(iEnd).TrimStart.StartsWith("[")
            iEnd += 1
        Loop
        For i As Integer = iSection + 1 To iEnd - 1
            Dim iEq As Integer = lines(i).IndexOf("="c)
            If iEq >= 0 AndAlso String.Equals(lines(i).Substring(0, iEq).Trim, lpKeyName, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Private Function readValue(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpFileName As String) As String
        Dim lines As List(Of String) = readLines(lpFileName)
        Dim iSection As Integer = findSection(lines, lpAppName)
        If iSection < 0 Then Return Nothing
        Dim iEnd As Integer
        Dim iKey As Integer = findKey(lines, iSection, lpKeyName, iEnd)
        If iKey < 0 Then Return Nothing
        ' Surrounding quotes stay in the value here, unlike the Windows API, which removes a
        ' matching pair of quotes.
        Return lines(iKey).Substring(lines(iKey).IndexOf("="c) + 1).Trim
    End Function

    Public Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, _
                                              ByVal lpString As String, ByVal lpFileName As String) As Integer
        Try
            Dim lines As List(Of String) = readLines(lpFileName)
            Dim iSection As Integer = findSection(lines, lpAppName)
            If iSection < 0 Then
                lines.Add("[" & lpAppName & "]")
                iSection = lines.Count - 1
            End If
            Dim iEnd As Integer
            Dim iKey As Integer = findKey(lines, iSection, lpKeyName, iEnd)
            ' A Nothing lpString writes an empty value here, where Windows deletes the key; a
            ' Nothing lpKeyName adds an "=" line here instead of deleting the section.
            If iKey >= 0 Then
                lines(iKey) = lpKeyName & "=" & lpString
            Else
                lines.Insert(iEnd, lpKeyName & "=" & lpString)
            End If
            File.WriteAllText(lpFileName, String.Join(vbCrLf, lines) & vbCrLf, Encoding.Default)
            Return 1
        Catch ex As IOException
            Return 0
        Catch ex As UnauthorizedAccessException
            Return 0
        End Try
    End Function

    Public Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, _
                                            ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, _
                                            ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        ' A Nothing lpKeyName gives the default here, whereas Windows returns the names of the
        ' section's keys.
        Dim sValue As String = readValue(lpAppName, lpKeyName, lpFileName)
        If sValue Is Nothing Then sValue = If(lpDefault, "")
        If sValue.Length > nSize - 1 Then sValue = sValue.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString.Length = 0
        lpReturnedString.Append(sValue)
        Return sValue.Length
    End Function

    Public Function GetPrivateProfileInt(ByVal lpAppName As String, ByVal lpKeyName As String, _
                                         ByVal lpDefault As String, ByVal lpFileName As String) As Integer
        Dim sValue As String = readValue(lpAppName, lpKeyName, lpFileName)
        If sValue Is Nothing Then Return CInt(lpDefault)
        ' Like the API: the leading digits (with a sign) count, anything else gives 0
        Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(sValue, "^[-+]?\d+")
        Return If(m.Success, CInt(m.Value), 0)
    End Function

End Module
