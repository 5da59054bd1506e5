Imports System.IO

''' <summary>
''' The program's settings in a plain INI file beside the program: [section] lines, then key=value.
''' </summary>
Public Class IOatINI
    Private ReadOnly _sFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TeenAstroConfig.ini")

    Private Function ReadLines() As List(Of String)
        If Not File.Exists(_sFile) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(_sFile))
    End Function

    ''' <summary>
    ''' Finds key in section: the line's index, or -1 with nInsert where a new key goes (-1: no section).
    ''' </summary>
    Private Function FindKey(sLines As List(Of String), sKey As String, sSection As String, ByRef nInsert As Integer) As Integer
        Dim bInSection As Boolean = False
        nInsert = -1
        For i As Integer = 0 To sLines.Count - 1
            Dim sLine As String = sLines(i).Trim()
            If sLine.StartsWith("[") Then
                bInSection = String.Equals(sLine, "[" & sSection & "]", StringComparison.OrdinalIgnoreCase)
                If bInSection Then nInsert = i + 1
            ElseIf bInSection Then
                If sLine <> "" Then nInsert = i + 1
                If String.Equals(Split(sLine, "=")(0).Trim(), sKey, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The value of key in section, or "" when there is none.
    ''' </summary>
    Public Function INIRead(ByVal sKey As String, ByVal sSection As String) As String
        Dim sLines As List(Of String) = ReadLines()
        Dim nLine As Integer = FindKey(sLines, sKey, sSection, 0)
        If nLine < 0 Then Return ""
        Return Mid(sLines(nLine), InStr(sLines(nLine), "=") + 1).Trim()
    End Function

    Public Sub INIWrite(ByVal sKey As String, ByVal sValue As String, ByVal sSection As String)
        Dim sLines As List(Of String) = ReadLines()
        Dim nInsert As Integer
        Dim nLine As Integer = FindKey(sLines, sKey, sSection, nInsert)
        If nLine >= 0 Then
            sLines(nLine) = sKey & "=" & sValue
        ElseIf nInsert >= 0 Then
            sLines.Insert(nInsert, sKey & "=" & sValue)
        Else
            sLines.Add("[" & sSection & "]")
            sLines.Add(sKey & "=" & sValue)
        End If
        File.WriteAllLines(_sFile, sLines)
    End Sub
End Class
