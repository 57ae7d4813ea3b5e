Imports System.IO

''' <summary>
''' Reads and writes a profile (.ini) file: [Section] headers and Key=Value lines. Section and key
''' names compare without case; a missing file, section or key gives the default.
''' </summary>
Public Class IniFile

    ''' <summary>
    ''' Only the path is kept, so every read and write reopens the file and sees any change made on
    ''' disk since the last call.
    ''' </summary>
    Private FilePath As String

    Public Sub New(ByVal Path As String)
        FilePath = Path
    End Sub

    Private Function ReadLines() As List(Of String)
        ' A missing file reads as empty: every lookup returns its default, and the first write
        ' creates the file.
        If File.Exists(FilePath) Then Return New List(Of String)(File.ReadAllLines(FilePath))
        Return New List(Of String)
    End Function

    Private Shared Function SectionName(ByVal Line As String) As String
        Line = Line.Trim
        ' Only a trimmed line wrapped in brackets is a header, e.g. "  [ General ] " gives
        ' "General"; any other line returns Nothing.
        If Line.StartsWith("[") And Line.EndsWith("]") Then Return Line.Substring(1, Line.Length - 2).Trim
        Return Nothing
    End Function

    ' Returns the index of the key's line, or -1; SectionEnd is the index after the section's last
    ' line, or -1 when the section is missing.
    Private Shared Function FindKey(ByVal Lines As List(Of String), ByVal Section As String, ByVal Key As String, ByRef SectionEnd As Integer) As Integer
        Dim InSection As Boolean = False
        Dim Found As Integer = -1
        SectionEnd = -1
        For i As Integer = 0 To Lines.Count - 1
            Dim Name As String = SectionName(Lines(i))
            If Name IsNot Nothing Then
                ' The search stops at the header after the wanted section, so only the first block
                ' with that name is searched.
                If InSection Then Exit For
                InSection = String.Equals(Name, Section, StringComparison.OrdinalIgnoreCase)
            ElseIf InSection Then
                Dim Pos As Integer = Lines(i).IndexOf("=")
                If Pos > 0 AndAlso String.Equals(Lines(i).Substring(0, Pos).Trim, Key, StringComparison.OrdinalIgnoreCase) Then
                    ' A key needs text before its "=" (Pos > 0), and when a key repeats, the first
                    ' line wins.
                    If Found < 0 Then Found = i
                End If
            End If
            ' Blank lines don't move SectionEnd. For "[General]", "A=1", "", "[Other]" it ends at
            ' 2, so a new key goes before the blank line. An empty section ends just after its
            ' header.
            If InSection And Lines(i).Trim.Length > 0 Then SectionEnd = i + 1
        Next
        Return Found
    End Function

    Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        Dim Lines As List(Of String) = ReadLines()
        Dim SectionEnd As Integer
        Dim Index As Integer = FindKey(Lines, Section, Key, SectionEnd)
        If Index < 0 Then Return DefaultValue
        ' The value is everything after the first "=", trimmed, so "Code=a=b" gives "a=b". An
        ' empty value returns "", not the default.
        Return Lines(Index).Substring(Lines(Index).IndexOf("=") + 1).Trim
    End Function

    Public Function GetInteger(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As Integer) As Integer
        Dim Value As Integer
        ' Passing "" as the default makes a missing key fail TryParse, so missing and non-numeric
        ' values both return DefaultValue.
        If Integer.TryParse(GetString(Section, Key, ""), Value) Then Return Value
        Return DefaultValue
    End Function

    Public Function GetBoolean(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As Boolean) As Boolean
        Dim Value As Boolean
        If Boolean.TryParse(GetString(Section, Key, ""), Value) Then Return Value
        Return DefaultValue
    End Function

    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim Lines As List(Of String) = ReadLines()
        Dim SectionEnd As Integer
        Dim Index As Integer = FindKey(Lines, Section, Key, SectionEnd)
        Dim Line As String = Key & "=" & Value
        If Index >= 0 Then
            ' The whole line is replaced, so the key takes the caller's spelling and case.
            Lines(Index) = Line
        ElseIf SectionEnd >= 0 Then
            Lines.Insert(SectionEnd, Line)
        Else
            ' A missing section is appended, with its key, at the end of the file.
            Lines.Add("[" & Section & "]")
            Lines.Add(Line)
        End If
        File.WriteAllLines(FilePath, Lines)
    End Sub

    Public Sub WriteInteger(ByVal Section As String, ByVal Key As String, ByVal Value As Integer)
        WriteString(Section, Key, Value.ToString)
    End Sub

    Public Sub WriteBoolean(ByVal Section As String, ByVal Key As String, ByVal Value As Boolean)
        ' Boolean.ToString writes "True" or "False", which GetBoolean reads back.
        WriteString(Section, Key, Value.ToString)
    End Sub

End Class
