' Stand-in for the INIControl library, which no package registry serves. It reads the
' selected INI file for real, with the lookup rules of the Windows profile functions it wrapped:
' section and key names are matched without regard to case, and the default is returned when
' either is absent.
Namespace INIControl
    Public Class INIControl
        Private Shared _file As String = ""

        Public Shared Sub SelectINI(ByVal file As String)
            _file = file
        End Sub

        Public Shared Function ReadINI(ByVal section As String, ByVal key As String, Optional ByVal [default] As String = "", Optional ByVal size As Integer = 1024) As String
            Dim value As String = [default]
            If section <> "" AndAlso key <> "" AndAlso File.Exists(_file) Then
                Dim current As String = Nothing
                For Each raw As String In File.ReadAllLines(_file)
                    Dim line As String = raw.Trim()
                    If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                        current = line.Substring(1, line.Length - 2).Trim()
                    ElseIf String.Equals(current, section, StringComparison.OrdinalIgnoreCase) AndAlso line.Contains("=") Then
                        Dim equals As Integer = line.IndexOf("="c)
                        If String.Equals(line.Substring(0, equals).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                            value = line.Substring(equals + 1).Trim()
                            Exit For
                        End If
                    End If
                Next
            End If
            If section = "" OrElse key = "" Then value = ""
            ' The buffer of the wrapped call holds size - 1 characters and the terminating null.
            If value.Length > size - 1 Then value = value.Substring(0, Math.Max(size - 1, 0))
            Return value
        End Function
    End Class
End Namespace
