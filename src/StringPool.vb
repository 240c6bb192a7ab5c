' Strings come from one byte table that the shared constructor fills from an embedded resource
' before any DecodeString call. DecodeString takes a byte offset into that table, reads a length
' header there and returns the interned text that follows.
Imports System.IO

Friend NotInheritable Class StringPool

    Friend Shared ReadOnly _stringData As Byte()

    Shared Sub New()
        If _stringData Is Nothing Then
            Dim resourceName As String = "QnVuY2gtYS1CZWFkUGF0dGVybkRlc2lnbiQ="
            Dim nameBytes As Byte() = Convert.FromBase64String(resourceName)
            ' The resource name is kept as Base64 and is turned back into UTF-8 text before the
            ' lookup.
            resourceName = System.Text.Encoding.UTF8.GetString(nameBytes, 0, nameBytes.Length)
            Dim dataStream As Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(resourceName)
            _stringData = PayloadReader.ReadPayload(97L, dataStream)
        End If
    End Sub

    ''' <summary>
    ''' Top bit clear means a one-byte length. Bits 10 mean a two-byte length, so 0x81 0x04 gives (1
    ''' &lt;&lt; 8) Or 4 = 260. Bits 11 mean four bytes. The length counts bytes of UTF-16 text, and
    ''' zero returns String.Empty.
    ''' </summary>
    Friend Shared Function DecodeString(ByVal index As Integer) As String
        Dim length As Integer = 0
        If (_stringData(index) And 128) = 0 Then
            length = _stringData(index)
            index += 1
        ElseIf (_stringData(index) And 64) = 0 Then
            length = (_stringData(index) And Not 128) << 8
            length = length Or _stringData(index + 1)
            index += 2
        Else
            length = (_stringData(index) And Not 192) << 24
            length = length Or (CInt(_stringData(index + 1)) << 16)
            length = length Or (CInt(_stringData(index + 2)) << 8)
            length = length Or _stringData(index + 3)
            index += 4
        End If
        If length < 1 Then
            Return String.Empty
        End If
        Dim value As String = System.Text.Encoding.Unicode.GetString(_stringData, index, length)
        Return String.Intern(value)
    End Function
End Class
