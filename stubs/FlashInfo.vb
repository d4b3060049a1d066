' Stand-in for the outside FlashInfo class, which no registry serves: reads a .swf file's frame size.
' Written for LoonFlash from its callers; not the original library.
Imports System.IO.Compression

Public Class FlashInfo
    Public ReadOnly Width As Integer
    Public ReadOnly Height As Integer

    Public Sub New(ByVal path As String)
        Open(path, Width, Height).Dispose()
    End Sub

    ' Opens an FWS or CWS movie, reads its frame size in pixels and returns the uncompressed stream after it.
    Friend Shared Function Open(ByVal path As String, ByRef width As Integer, ByRef height As Integer) As Stream
        Dim s As Stream = File.OpenRead(path)
        Try
            Dim header(7) As Byte
            If s.Read(header, 0, 8) < 8 Then Throw New EndOfStreamException()
            Select Case Text.Encoding.ASCII.GetString(header, 0, 3)
                Case "FWS"
                Case "CWS"
                    s.ReadByte()
                    s.ReadByte()
                    s = New DeflateStream(s, CompressionMode.Decompress)
                Case Else
                    Throw New InvalidDataException("Not a readable Flash movie: " & path)
            End Select
            ' The RECT is a bit field: 5 bits Nbits, then Xmin, Xmax, Ymin, Ymax as signed Nbits-bit values.
            Dim buffer As Long = 0, buffered = 0
            Dim takeBits = Function(n As Integer) As Long
                               While buffered < n
                                   Dim b = s.ReadByte()
                                   If b < 0 Then Throw New EndOfStreamException()
                                   buffer = ((buffer << 8) Or b) And &HFFFFFFFFFFL
                                   buffered += 8
                               End While
                               buffered -= n
                               Return (buffer >> buffered) And ((1L << n) - 1)
                           End Function
            Dim nbits = CInt(takeBits(5))
            Dim signedBits = Function() As Long
                                 Dim v = takeBits(nbits)
                                 Return If(nbits > 0 AndAlso (v >> (nbits - 1)) = 1, v - (1L << nbits), v)
                             End Function
            Dim xmin = signedBits(), xmax = signedBits(), ymin = signedBits(), ymax = signedBits()
            width = CInt((xmax - xmin) \ 20)
            height = CInt((ymax - ymin) \ 20)
            Return s
        Catch
            s.Dispose()
            Throw
        End Try
    End Function
End Class
