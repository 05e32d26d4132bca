Imports System.IO

' The program's settings: one Key=Value a line in a plain text file.
Public Class configClass

    Private _FileName As String
    Private _Items As New Dictionary(Of String, String)

    Public Sub New(ByVal FileName As String)
        _FileName = FileName
        If Not File.Exists(FileName) Then Exit Sub
        For Each line As String In File.ReadAllLines(FileName)
            Dim p As Integer = line.IndexOf("=")
            If p > 0 Then
                _Items(line.Substring(0, p).Trim()) = line.Substring(p + 1).Trim()
            End If
        Next
    End Sub

    ' A key that is not there gives "".
    Default Public Property Item(ByVal Key As String) As String
        Get
            If _Items.ContainsKey(Key) Then
                Return _Items(Key)
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            _Items(Key) = value
        End Set
    End Property

    ' Writes every key back to the file, in the order read.
    Public Sub Save()
        File.WriteAllLines(_FileName, _Items.Select(Function(kv) kv.Key + "=" + kv.Value))
    End Sub

End Class
