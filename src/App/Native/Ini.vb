Imports System.IO

Namespace App.Native
''' <summary>
''' Reads and writes the program's INI file in managed code. Section and key names are
''' case-insensitive, a missing key gives the default, and every write goes to the file at once.
''' </summary>
Public Class Ini
    ''' <summary>
    ''' Path of the INI file. It is only stored here; every read and write opens the file again, so
    ''' edits made by another process between calls are seen.
    ''' </summary>
    Private ReadOnly _path As String

    Public Sub New(ByVal path As String)
        _path = path
    End Sub

    ''' <summary>
    ''' Re-reads the whole file on each call and returns everything after the first '=' on the
    ''' matching line, trimmed. For example, "  Speed = 12 " gives "12", and "a=b=c" read for key
    ''' "a" gives "b=c".
    ''' </summary>
    Public Function GetString(ByVal section As String, ByVal key As String, ByVal [default] As String) As String
        Dim lines As List(Of String) = ReadLines()
        Dim i As Integer = FindKey(lines, section, key)
        If i < 0 Then Return [default]
        Return lines(i).Substring(lines(i).IndexOf("="c) + 1).Trim()
    End Function

    ''' <summary>
    ''' Val reads only the leading number, so "12abc" gives 12 and "abc" gives 0 rather than the
    ''' default. CInt then rounds half to even, so "2.5" gives 2. A value too large for Integer
    ''' throws.
    ''' </summary>
    Public Function GetInteger(ByVal section As String, ByVal key As String, ByVal [default] As Integer) As Integer
        Dim value As String = GetString(section, key, Nothing)
        If value Is Nothing Then Return [default]
        Return CInt(Val(value))
    End Function

    Public Function GetBoolean(ByVal section As String, ByVal key As String, ByVal [default] As Boolean) As Boolean
        Dim value As String = GetString(section, key, Nothing)
        Dim flag As Boolean
        If value Is Nothing Then Return [default]
        ' A numeric value is true when it is non-zero, so "0" is false and "-1" is true. Other
        ' text goes to Boolean.TryParse, which accepts "True" or "false" in any case. Anything
        ' else, such as "yes", falls back to the default.
        If IsNumeric(value) Then Return Val(value) <> 0
        If Boolean.TryParse(value, flag) Then Return flag
        Return [default]
    End Function

    Public Sub WriteString(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As List(Of String) = ReadLines()
        Dim i As Integer = FindKey(lines, section, key)
        If i >= 0 Then
            ' The whole line is rebuilt from the caller's key, so the original spelling, spacing
            ' and any text after the value on that line are lost.
            lines(i) = key & "=" & value
        Else
            Dim s As Integer = FindSection(lines, section)
            ' When the section is missing, its header and the key are appended at the end of the
            ' file.
            If s < 0 Then
                lines.Add("[" & section & "]")
                lines.Add(key & "=" & value)
            Else
                ' The key goes after the last non-blank line of its section.
                Dim last As Integer = s
                For j As Integer = s + 1 To lines.Count - 1
                    If lines(j).Trim().StartsWith("[") Then Exit For
                    If lines(j).Trim() <> "" Then last = j
                Next
                lines.Insert(last + 1, key & "=" & value)
            End If
        End If
        ' The whole file is rewritten on every call, and File.WriteAllLines creates it if it does
        ' not exist.
        File.WriteAllLines(_path, lines)
    End Sub

    Public Sub WriteInteger(ByVal section As String, ByVal key As String, ByVal value As Integer)
        WriteString(section, key, value.ToString())
    End Sub

    Private Function ReadLines() As List(Of String)
        ' A missing file reads as empty, so the getters return their defaults and the first write
        ' creates the file.
        If Not File.Exists(_path) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(_path))
    End Function

    ''' <summary>
    ''' Matching trims the line and ignores case. If a section is duplicated, only the first
    ''' occurrence is ever found.
    ''' </summary>
    Private Shared Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If String.Equals(lines(i).Trim(), "[" & section & "]", StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Private Shared Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As Integer
        Dim s As Integer = FindSection(lines, section)
        If s < 0 Then Return -1
        ' The search stops at the next header. Requiring eq > 0 skips lines without '=' and lines
        ' that start with '='.
        For i As Integer = s + 1 To lines.Count - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") Then Exit For
            Dim eq As Integer = line.IndexOf("="c)
            If eq > 0 AndAlso String.Equals(line.Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function
End Class
End Namespace
