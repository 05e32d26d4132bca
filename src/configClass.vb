Imports System.IO

' The program's settings: one Key=Value a line in a plain text file.
Public Class configClass

    Private _Items As New Dictionary(Of String, String)

    Public Sub New(ByVal FileName As String)
        If Not File.Exists(FileName) Then Exit Sub
        For Each line As String In File.ReadAllLines(FileName)
            Dim p As Integer = line.IndexOf("=")
            If p > 0 Then
                _Items(line.Substring(0, p).Trim()) = line.Substring(p + 1).Trim()
            End If
        Next
    End Sub

    ' A key that is not there gives "".
    Default Public ReadOnly Property Item(ByVal Key As String) As String
        Get
            If _Items.ContainsKey(Key) Then
                Return _Items(Key)
            End If
            Return ""
        End Get
    End Property

End Class
