Imports System.IO
Imports System.Text

''' <summary>
''' Reads and writes a Windows profile (.ini) file such as Denial.ini, which the client agents read.
''' Section and key names match without regard to case. The file is kept in the Windows ANSI code
''' page 1252, so the ¦ and ¬ of the denial keys stay single bytes.
''' </summary>
Public Class INI
    Private ReadOnly FileName As String
    Private Shared ReadOnly Ansi As Encoding = Encoding.GetEncoding(1252)

    Public Sub New(ByVal Path As String)
        FileName = Path
    End Sub

    Private Function ReadLines() As List(Of String)
        If Not File.Exists(FileName) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(FileName, Ansi))
    End Function

    ' gives the line of the key inside the section, or -1; SectionEnd is where a new key goes
    Private Function FindKey(ByVal Lines As List(Of String), ByVal Section As String, ByVal Key As String, ByRef SectionStart As Integer, ByRef SectionEnd As Integer) As Integer
        SectionStart = -1
        SectionEnd = -1
        Dim found As Integer = -1
        For idx As Integer = 0 To Lines.Count - 1
            Dim line As String = Trim(Lines(idx))
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                If SectionStart >= 0 Then Exit For
                If String.Compare(Mid(line, 2, Len(line) - 2).Trim, Section, True) = 0 Then SectionStart = idx
            ElseIf SectionStart >= 0 Then
                If line <> "" Then SectionEnd = idx
                Dim eq As Integer = line.IndexOf("=")
                If found < 0 AndAlso eq > 0 AndAlso String.Compare(line.Substring(0, eq).Trim, Key, True) = 0 Then found = idx
            End If
        Next
        If SectionEnd < 0 Then SectionEnd = SectionStart
        Return found
    End Function

    Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        Dim Lines As List(Of String) = ReadLines()
        Dim SectionStart, SectionEnd As Integer
        Dim idx As Integer = FindKey(Lines, Section, Key, SectionStart, SectionEnd)
        If idx < 0 Then Return DefaultValue
        Dim line As String = Lines(idx)
        Return line.Substring(line.IndexOf("=") + 1).Trim
    End Function

    ''' <summary>
    ''' Replaces the key's value, adding the section and key when missing. Nothing removes the key.
    ''' </summary>
    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim Lines As List(Of String) = ReadLines()
        Dim SectionStart, SectionEnd As Integer
        Dim idx As Integer = FindKey(Lines, Section, Key, SectionStart, SectionEnd)
        If Value Is Nothing Then
            If idx < 0 Then Exit Sub
            Lines.RemoveAt(idx)
        ElseIf idx >= 0 Then
            Lines(idx) = Key & "=" & Value
        ElseIf SectionStart >= 0 Then
            Lines.Insert(SectionEnd + 1, Key & "=" & Value)
        Else
            Lines.Add("[" & Section & "]")
            Lines.Add(Key & "=" & Value)
        End If
        File.WriteAllText(FileName, String.Join(vbCrLf, Lines) & vbCrLf, Ansi)
    End Sub
End Class
