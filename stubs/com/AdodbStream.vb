'Stand-in for the COM class adodb.stream (there is no COM here): a byte buffer whose text is
'decoded with the charset's encoding; only the members bytestobstr calls.
Imports System.Runtime.InteropServices
<ProgId("adodb.stream")> _
Public Class AdodbStream
    Public type As Integer
    Public mode As Integer
    Public charset As String = "unicode"
    Public position As Integer
    Private 数据 As IO.MemoryStream
    Public Sub open()
        数据 = New IO.MemoryStream
        position = 0
    End Sub
    Public Sub write(ByVal bytes As Byte())
        数据.Write(bytes, 0, bytes.Length)
        position = CInt(数据.Length)
    End Sub
    Public Function readtext() As String
        Return Text.Encoding.GetEncoding(charset).GetString(数据.ToArray(), position, CInt(数据.Length) - position)
    End Function
    Public Sub close()
        数据 = Nothing
    End Sub
End Class
