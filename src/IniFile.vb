''' <summary>
''' Reads values from a plain INI file ([section] lines and key=value lines). Section and key names
''' are compared without regard to case. The default is returned when the file, the section or the
''' key is missing.
''' </summary>
Public Class IniFile
    Private ReadOnly path As String

    Public Sub New(ByVal path As String)
        Me.path = path
    End Sub

    Public Function GetString(ByVal section As String, ByVal key As String, ByVal [default] As String) As String
        If Not System.IO.File.Exists(path) Then Return [default]
        Dim insection As Boolean = False
        For Each radek As String In System.IO.File.ReadAllLines(path)
            radek = radek.Trim()
            If radek.StartsWith("[") AndAlso radek.EndsWith("]") Then
                insection = String.Equals(radek.Substring(1, radek.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
            ElseIf insection AndAlso radek.IndexOf("="c) > 0 Then
                Dim rovnase As Integer = radek.IndexOf("="c)
                If String.Equals(radek.Substring(0, rovnase).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    Return radek.Substring(rovnase + 1).Trim()
                End If
            End If
        Next
        Return [default]
    End Function
End Class
