' Stand-in for the maker's EPRO.Library v4 shell helpers (not to be had): reads a key from an INI file.
Namespace Global.EPRO.Library.v4.Shell

    Public NotInheritable Class Registry
        ''' <summary>The value of key in [section] of iniFile, or defaultValue when the file or key is absent.</summary>
        Public Shared Function READ_APP_CONFIG(section As String, key As String, iniFile As String, defaultValue As String, Optional bufferSize As Integer = 0, Optional expand As Boolean = False) As String
            If Not IO.File.Exists(iniFile) Then Return defaultValue
            Dim inSection As Boolean = False
            For Each rawLine In IO.File.ReadAllLines(iniFile)
                Dim line = rawLine.Trim()
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    inSection = String.Equals(line.Substring(1, line.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
                ElseIf inSection AndAlso line.Contains("=") Then
                    Dim parts = line.Split({"="c}, 2)
                    If String.Equals(parts(0).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return parts(1).Trim()
                End If
            Next
            Return defaultValue
        End Function
    End Class

End Namespace
