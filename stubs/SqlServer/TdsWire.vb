' Stand-in for Microsoft SQL Server (speaks TDS to the program, hands the work to MariaDB):
' the TDS framing. Reads a client message from its packets, collects the reply's tokens and sends
' them as tabular-result packets.
Friend Class TdsWire
    Private ReadOnly s As Stream
    Public PacketSize As Integer = 4096
    Public ReadOnly Out As New BinaryWriter(New MemoryStream, Encoding.Unicode)

    Public Sub New(stream As Stream)
        s = stream
    End Sub

    ''' <summary>Returns the message type (-1 at the end of the stream); reset tells of the
    ''' reset-connection flag that a pooled connection sends with its next request.</summary>
    Public Function ReadMessage(ByRef body As Byte(), ByRef reset As Boolean) As Integer
        Dim ms As New MemoryStream, type = -1, h As Byte()
        reset = False
        Do
            h = ReadExact(8)
            If h Is Nothing Then Return -1
            type = h(0)
            If (h(1) And 8) <> 0 Then reset = True
            Dim data = ReadExact(h(2) * 256 + h(3) - 8)
            If data Is Nothing Then Return -1
            ms.Write(data, 0, data.Length)
        Loop Until (h(1) And 1) <> 0
        body = ms.ToArray()
        Return type
    End Function

    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim r = s.Read(b, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return b
    End Function

    ''' <summary>Sends what Out holds as one message of the given type.</summary>
    Public Sub Flush(Optional type As Byte = 4)
        Dim ms = CType(Out.BaseStream, MemoryStream)
        Dim data = ms.ToArray(), pos = 0, id As Byte = 1
        If data.Length = 0 Then Return
        ms.SetLength(0)
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos)
            Dim h As Byte() = {type, CByte(If(pos + n >= data.Length, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, id, 0}
            s.Write(h, 0, 8)
            s.Write(data, pos, n)
            pos += n
            id = CByte((id + 1) And 255)
        Loop While pos < data.Length
        s.Flush()
    End Sub

    Public Sub BVarChar(v As String)
        v = If(v, "")
        Out.Write(CByte(v.Length))
        Out.Write(Encoding.Unicode.GetBytes(v))
    End Sub

    Public Sub USVarChar(v As String)
        v = If(v, "")
        Out.Write(CUShort(v.Length))
        Out.Write(Encoding.Unicode.GetBytes(v))
    End Sub

    ''' <summary>Writes a token that carries its own length: type, USHORT length, body.</summary>
    Public Sub Token(type As Byte, body As Action(Of TdsWire))
        Dim ms = CType(Out.BaseStream, MemoryStream)
        Out.Write(type)
        Dim at = ms.Position
        Out.Write(CUShort(0))
        body(Me)
        Dim e = ms.Position
        ms.Position = at
        Out.Write(CUShort(e - at - 2))
        ms.Position = e
    End Sub

    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, count As Long)
        Out.Write(token)
        Out.Write(CUShort(status))
        Out.Write(CUShort(curCmd))
        Out.Write(count)
    End Sub

    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        Token(&HE3, Sub(w)
                        w.Out.Write(type)
                        w.BVarChar(newValue)
                        w.BVarChar(oldValue)
                    End Sub)
    End Sub

    Public Sub EnvChangeBytes(type As Byte, newValue As Byte(), oldValue As Byte())
        Token(&HE3, Sub(w)
                        w.Out.Write(type)
                        w.Out.Write(CByte(newValue.Length))
                        w.Out.Write(newValue)
                        w.Out.Write(CByte(oldValue.Length))
                        w.Out.Write(oldValue)
                    End Sub)
    End Sub

    ''' <summary>An ERROR (&amp;HAA) or INFO (&amp;HAB) token.</summary>
    Public Sub Message(token As Byte, number As Integer, severity As Byte, text As String, Optional proc As String = "")
        Me.Token(token, Sub(w)
                            w.Out.Write(number)
                            w.Out.Write(CByte(1))
                            w.Out.Write(severity)
                            w.USVarChar(text)
                            w.BVarChar("ElroNix")
                            w.BVarChar(proc)
                            w.Out.Write(1)
                        End Sub)
    End Sub
End Class

''' <summary>Reads the fields of a client message.</summary>
Friend Class TdsReader
    Public ReadOnly B As Byte()
    Public Pos As Integer

    Public Sub New(body As Byte(), Optional start As Integer = 0)
        B = body
        Pos = start
    End Sub

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= B.Length
        End Get
    End Property

    Public Function U8() As Byte
        Pos += 1
        Return B(Pos - 1)
    End Function

    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(B, Pos - 2)
    End Function

    Public Function I32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(B, Pos - 4)
    End Function

    Public Function I64() As Long
        Pos += 8
        Return BitConverter.ToInt64(B, Pos - 8)
    End Function

    Public Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(B, Pos, r, 0, n)
        Pos += n
        Return r
    End Function

    Public Function Chars(n As Integer) As String
        Pos += 2 * n
        Return Encoding.Unicode.GetString(B, Pos - 2 * n, 2 * n)
    End Function

    ''' <summary>Skips ALL_HEADERS, which batches, RPCs and transaction requests start with.</summary>
    Public Sub SkipHeaders()
        Pos += BitConverter.ToInt32(B, Pos)
    End Sub

    ''' <summary>A PLP value: its chunks joined, or Nothing for NULL.</summary>
    Public Function Plp() As Byte()
        If I64() = -1 Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Return ms.ToArray()
            ms.Write(B, Pos, n)
            Pos += n
        Loop
    End Function
End Class
