Imports System.IO
Imports System.Globalization

Namespace Org.Mentalis.Files

    ''' <summary>
    ''' Keeps the program's settings in a plain text file of [Section] headers and Key=Value lines.
    ''' Every read opens the file and every write rewrites it, so one form's write is seen at once by
    ''' the reader of another form. An absent file, section or key, or a value that does not parse,
    ''' gives the caller's default.
    ''' </summary>
    Public Class IniReader

        Private strFile As String

        Public Sub New(ByVal file As String)
            ' The callers join the folder and the name with "\"; where the system uses another
            ' separator the name still points at the file beside the program.
            strFile = file.Replace("\"c, Path.DirectorySeparatorChar)
        End Sub

        Public Function ReadString(ByVal section As String, ByVal key As String, ByVal defVal As String) As String
            Dim lines As List(Of String) = ReadLines()
            Dim intLine As Integer = FindKey(lines, section, key)
            If intLine < 0 Then Return defVal
            Dim strLine As String = lines(intLine)
            Return strLine.Substring(strLine.IndexOf("="c) + 1).Trim()
        End Function

        Public Function ReadInteger(ByVal section As String, ByVal key As String, ByVal defVal As Integer) As Integer
            Dim intValue As Integer
            If Integer.TryParse(ReadString(section, key, ""), NumberStyles.Integer, CultureInfo.InvariantCulture, intValue) Then
                Return intValue
            End If
            Return defVal
        End Function

        Public Function ReadBoolean(ByVal section As String, ByVal key As String, ByVal defVal As Boolean) As Boolean
            Dim blValue As Boolean
            If Boolean.TryParse(ReadString(section, key, ""), blValue) Then Return blValue
            Return defVal
        End Function

        Public Sub Write(ByVal section As String, ByVal key As String, ByVal value As Integer)
            Write(section, key, value.ToString(CultureInfo.InvariantCulture))
        End Sub

        Public Sub Write(ByVal section As String, ByVal key As String, ByVal value As Boolean)
            Write(section, key, value.ToString())
        End Sub

        ''' <summary>
        ''' A value typed Object (a combo box's SelectedItem) is stored as its text, Nothing as an empty value.
        ''' </summary>
        Public Sub Write(ByVal section As String, ByVal key As String, ByVal value As Object)
            If value Is Nothing Then
                Write(section, key, "")
            Else
                Write(section, key, value.ToString())
            End If
        End Sub

        ''' <summary>
        ''' Replaces the key's line, or adds the key at the end of its section, or adds the section
        ''' at the end of the file.
        ''' </summary>
        Public Sub Write(ByVal section As String, ByVal key As String, ByVal value As String)
            Dim lines As List(Of String) = ReadLines()
            Dim strLine As String = key & "=" & value
            Dim intLine As Integer = FindKey(lines, section, key)
            If intLine >= 0 Then
                lines(intLine) = strLine
            Else
                Dim intSection As Integer = FindSection(lines, section)
                If intSection < 0 Then
                    lines.Add("[" & section & "]")
                    lines.Add(strLine)
                Else
                    ' Insert after the section's last key, before any blank lines that end it.
                    Dim intEnd As Integer = SectionEnd(lines, intSection)
                    Do While intEnd > intSection + 1 AndAlso lines(intEnd - 1).Trim().Length = 0
                        intEnd -= 1
                    Loop
                    lines.Insert(intEnd, strLine)
                End If
            End If
            File.WriteAllLines(strFile, lines.ToArray())
        End Sub

        Private Function ReadLines() As List(Of String)
            If Not File.Exists(strFile) Then Return New List(Of String)
            Return New List(Of String)(File.ReadAllLines(strFile))
        End Function

        Private Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
            For i As Integer = 0 To lines.Count - 1
                If String.Compare(lines(i).Trim(), "[" & section & "]", True) = 0 Then Return i
            Next
            Return -1
        End Function

        ' The index of the first line after the section: the next header or the end of the file.
        Private Function SectionEnd(ByVal lines As List(Of String), ByVal intSection As Integer) As Integer
            Dim i As Integer = intSection + 1
            Do While i < lines.Count AndAlso Not lines(i).Trim().StartsWith("[")
                i += 1
            Loop
            Return i
        End Function

        Private Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As Integer
            Dim intSection As Integer = FindSection(lines, section)
            If intSection < 0 Then Return -1
            For i As Integer = intSection + 1 To SectionEnd(lines, intSection) - 1
                Dim intEquals As Integer = lines(i).IndexOf("="c)
                If intEquals > 0 AndAlso String.Compare(lines(i).Substring(0, intEquals).Trim(), key, True) = 0 Then Return i
            Next
            Return -1
        End Function

    End Class

End Namespace
