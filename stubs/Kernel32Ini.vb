' Stand-in for the Windows ini API of kernel32 (GetPrivateProfileString and
' WritePrivateProfileString), which is not to be had outside Windows. It reads and writes the ini
' file itself, with the behaviour of the two functions that the program relies on.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Public Module Kernel32Ini

    ''' <summary>
    ''' Puts the key's value, or lpDefault when the file, section or key is missing, into
    ''' lpReturnedString, cut to nSize - 1 characters, and returns its length.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String,
                                            ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim value As String = lpDefault
        If File.Exists(lpFileName) Then
            Dim lines As String() = File.ReadAllLines(lpFileName, Encoding.Default)
            Dim i As Integer = FindKey(lines, FindSection(lines, lpAppName), lpKeyName)
            If i >= 0 Then value = lines(i).Substring(lines(i).IndexOf("="c) + 1).Trim()
        End If
        If value Is Nothing Then value = ""
        If value.Length > nSize - 1 Then value = value.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString.Length = 0
        lpReturnedString.Append(value)
        Return value.Length
    End Function

    ''' <summary>
    ''' Sets the key in the section, creating the file, the section and the key as needed and
    ''' keeping every other line. Returns non-zero on success and 0 when the file cannot be
    ''' written, as the Windows function does.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim lines As New List(Of String)
        If File.Exists(lpFileName) Then lines.AddRange(File.ReadAllLines(lpFileName, Encoding.Default))
        Dim entry As String = lpKeyName & "=" & lpString
        Dim section As Integer = FindSection(lines, lpAppName)
        If section < 0 Then
            lines.Add("[" & lpAppName & "]")
            lines.Add(entry)
        Else
            Dim i As Integer = FindKey(lines, section, lpKeyName)
            If i >= 0 Then
                lines(i) = entry
            Else
                ' After the section's last key, before any blank lines that end it.
                Dim last As Integer = section
                For j As Integer = section + 1 To lines.Count - 1
                    If lines(j).Trim().StartsWith("[") Then Exit For
                    If lines(j).Trim() <> "" Then last = j
                Next
                lines.Insert(last + 1, entry)
            End If
        End If
        Try
            File.WriteAllLines(lpFileName, lines, Encoding.Default)
        Catch ex As Exception
            Return 0
        End Try
        Return 1
    End Function

    ''' <summary>Index of the line "[name]", compared without case as Windows does; -1 if none.</summary>
    Private Function FindSection(ByVal lines As IList(Of String), ByVal name As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If String.Equals(lines(i).Trim(), "[" & name & "]", StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Index of the line "key=..." inside the section that starts at line section; -1 if none.</summary>
    Private Function FindKey(ByVal lines As IList(Of String), ByVal section As Integer, ByVal key As String) As Integer
        If section < 0 Then Return -1
        For i As Integer = section + 1 To lines.Count - 1
            Dim s As String = lines(i).Trim()
            If s.StartsWith("[") Then Exit For
            Dim eq As Integer = s.IndexOf("="c)
            If eq > 0 AndAlso String.Equals(s.Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

End Module
