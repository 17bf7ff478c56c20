Namespace IniFiles
    ''' <summary>
    ''' Reads whole sections of an INI file, such as the [Languages] list of the download site. It
    ''' lives in a namespace of its own, imported by the project, so that the files importing
    ''' INIControl.INIControl still reach its ReadINI under that name.
    ''' </summary>
    Public Class ReadIni

        ''' <summary>
        ''' Every entry of the section as "key=value", in file order. A missing file or section
        ''' gives an empty array.
        ''' </summary>
        Public Shared Function GetAllKeysInIniFileSection(ByVal section As String, ByVal file As String) As String()
            Dim entries As New List(Of String)
            If IO.File.Exists(file) Then
                Dim inSection As Boolean = False
                For Each raw As String In IO.File.ReadAllLines(file)
                    Dim line As String = raw.Trim()
                    If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                        inSection = String.Equals(line.Substring(1, line.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
                    ElseIf inSection AndAlso line.Contains("=") AndAlso Not line.StartsWith(";") Then
                        entries.Add(line)
                    End If
                Next
            End If
            Return entries.ToArray()
        End Function
    End Class
End Namespace
