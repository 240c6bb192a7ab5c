''' <summary>
''' STAND-IN: the reader of the program's string payload is not part of this source. This
''' replacement decodes nothing. It returns a blank payload of 64 KiB of zero bytes, so every
''' string that StringPool looks up reads as empty.
''' </summary>
Friend NotInheritable Class PayloadReader

    Friend Shared Function ReadPayload(ByVal key As Long, ByVal payload As System.IO.Stream) As Byte()
        Return New Byte(65535) {}
    End Function

End Class
