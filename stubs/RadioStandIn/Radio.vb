' Radio stand-in, not part of the program: the radio's memory on a serial line, so that Read and
' Write can be tried and tested without the radio. It answers the frames that the program sends,
' and keeps its memory in an image file in DataLoad.dat's format, as a radio keeps its memory.
' Usage: mono RadioStandIn.exe <serial port path> <image file>
Imports System.IO.Ports

Module Radio
    ' Row r of the image file is address (r - 5) * 8; its data bytes 4 to 11 are the 8 bytes there.
    Dim Mem(2047) As Byte
    Dim Header As String
    Dim ImagePath As String

    Sub Main(ByVal Args() As String)
        ImagePath = Args(1)
        Dim Lines() As String = IO.File.ReadAllLines(ImagePath)
        Header = Lines(0)
        For Each Line As String In Lines.Skip(1)
            Dim B() As String = Line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If B.Length < 12 Then Continue For
            For K = 0 To 7
                Mem(Convert.ToInt32(B(1) & B(2), 16) + K) = Convert.ToByte(B(4 + K), 16)
            Next
        Next
        Dim Port As New SerialPort(Args(0), 9600)
        Port.Open()
        Console.WriteLine("Radio stand-in on " & Args(0))
        Dim Buf(63) As Byte
        Do
            ' SCsend1 writes each frame at once, so what has arrived after a moment is one frame.
            Dim N As Integer = Port.Read(Buf, 0, 64)
            Threading.Thread.Sleep(3)
            If Port.BytesToRead > 0 Then N += Port.Read(Buf, N, 64 - N)
            Dim Reply() As Byte = Answer(Buf.Take(N).ToArray())
            If Reply.Length > 0 Then Port.Write(Reply, 0, Reply.Length)
        Loop
    End Sub

    Function Answer(ByVal F() As Byte) As Byte()
        Select Case True
            Case F.Length = 8 AndAlso F(0) = 2          ' handshake 02 48 33 32 47 52 41 4D
                Return {6}
            Case F.Length = 1 AndAlso F(0) = 2
                Return {&H53, 0, 0, 0, 0, 0, 0, 0}
            Case F.Length = 1 AndAlso F(0) = 6
                Return {6}
            Case F.Length = 1 AndAlso F(0) = 5          ' the password, at the password row (123)
                Return Mem.Skip(944).Take(6).ToArray()
            Case F.Length = 4 AndAlso F(0) = &H52       ' 52 hi lo 08: read 8 bytes
                Return F.Select(Function(X, I) If(I = 0, CByte(&H57), X)).Concat(Mem.Skip(F(1) * 256 + F(2)).Take(8)).ToArray()
            Case F.Length = 12 AndAlso F(0) = &H57      ' 57 hi lo 08 and 8 bytes: write them
                Array.Copy(F, 4, Mem, F(1) * 256 + F(2), 8)
                Save()
                Return {6}
        End Select
        Return {}                                   ' 62 and anything else: no answer
    End Function

    Sub Save()
        Dim Lines As New List(Of String) From {Header}
        For R = 5 To 130
            Dim A As Integer = (R - 5) * 8
            Lines.Add(String.Join(" ", {&H57, A \ 256, A Mod 256, 8}.Concat(Mem.Skip(A).Take(8).Select(Function(X) CInt(X))).Select(Function(X) X.ToString("X2"))) & " ")
        Next
        IO.File.WriteAllLines(ImagePath, Lines)
    End Sub
End Module
