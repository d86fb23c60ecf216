' Stand-in for A71 sensor modules on a Modbus RTU line, for running A71 Master where no module can
' be had. Usage: A71_Module <port> [slave ID ...] (IDs 1 and 2 when none is given).
' Each module keeps 14 holding registers, 40001 to 40014, laid out as A71 Master writes and reads
' them. Function 3 reads and function 16 writes any range within them; 40001 to 40005 are
' read-only. The Value at 40004 is worked out on each read: Ka times the module's raw reading
' plus Kb. A frame with a bad CRC or for another slave ID gets no answer. A reply goes out a byte at
' a time, about one character time at 9600 baud apart, as on a real line.
Imports System.IO.Ports
Imports System.Threading

Module A71_Module

    Private Const Registers As Integer = 14

    ' Register bytes of each module by slave ID, high byte first except for the floats, which are
    ' kept in the byte order of BitConverter as the program sends them.
    Private ReadOnly Modules As New Dictionary(Of Integer, Byte())

    Sub Main(args() As String)
        Dim ids As IEnumerable(Of String) = If(args.Length > 1, args.Skip(1), {"1", "2"})
        For Each id As String In ids
            Modules(CInt(id)) = New_Module(CInt(id))
        Next
        Using port As New SerialPort(args(0), 9600) With {.ReadTimeout = 20}
            port.Open()
            Dim frame As New List(Of Byte)
            Do
                Try
                    frame.Add(CByte(port.ReadByte()))
                Catch ex As TimeoutException
                    ' A silence ends the frame, as on a Modbus RTU line.
                    If frame.Count > 0 Then
                        Dim reply() As Byte = Answer(frame.ToArray())
                        If reply IsNot Nothing Then
                            For Each b As Byte In reply
                                port.Write({b}, 0, 1)
                                Thread.Sleep(1)
                            Next
                        End If
                        frame.Clear()
                    End If
                End Try
            Loop
        End Using
    End Sub

    Private Function New_Module(id As Integer) As Byte()
        Dim r(2 * Registers - 1) As Byte
        r(0) = &HA : r(1) = &H71                       ' 40001 name
        r(2) = id >> 8 : r(3) = id And &HFF             ' 40002 serial number
        r(5) = 3                                        ' 40003 revision
        BitConverter.GetBytes(1.0F).CopyTo(r, 10)       ' 40006 Ka
        BitConverter.GetBytes(0.0F).CopyTo(r, 14)       ' 40008 Kb
        BitConverter.GetBytes(50.0F).CopyTo(r, 18)      ' 40010 Limit
        r(22) = 1 : r(23) = 1                           ' 40012 unit, analysis
        r(24) = 4 : r(25) = id                          ' 40013 baud item (9600), slave ID
        r(27) = &H7F                                    ' 40014 view flags
        Return r
    End Function

    ' The module's own reading before Ka and Kb are applied.
    Private Function Raw_Reading(id As Integer) As Single
        Return 10.0F * id + 0.5F
    End Function

    Private Function Answer(frame() As Byte) As Byte()
        If frame.Length < 8 OrElse Not Modules.ContainsKey(frame(0)) Then Return Nothing
        Dim check As Integer = Crc16(frame, frame.Length - 2)
        If frame(frame.Length - 2) <> (check And &HFF) OrElse frame(frame.Length - 1) <> (check >> 8) Then Return Nothing
        Dim id As Integer = frame(0)
        Dim r() As Byte = Modules(id)
        Dim first As Integer = frame(2) * 256 + frame(3)
        Dim count As Integer = frame(4) * 256 + frame(5)
        Dim reply As New List(Of Byte) From {frame(0), frame(1)}
        If frame(1) <> 3 And frame(1) <> 16 Then
            Return Finish(Exception_Reply(reply, 1))
        End If
        If count < 1 Or first + count > Registers Then Return Finish(Exception_Reply(reply, 2))
        If frame(1) = 3 Then
            BitConverter.GetBytes(BitConverter.ToSingle(r, 10) * Raw_Reading(id) + BitConverter.ToSingle(r, 14)).CopyTo(r, 6)
            reply.Add(2 * count)
            reply.AddRange(r.Skip(2 * first).Take(2 * count))
            Return Finish(reply)
        End If
        If frame.Length <> 9 + 2 * count OrElse frame(6) <> 2 * count Then Return Finish(Exception_Reply(reply, 3))
        For reg As Integer = Math.Max(first, 5) To first + count - 1
            r(2 * reg) = frame(7 + 2 * (reg - first))
            r(2 * reg + 1) = frame(8 + 2 * (reg - first))
        Next
        reply.AddRange(frame.Skip(2).Take(4))
        Dim answer_bytes() As Byte = Finish(reply)
        ' A new slave ID in 40013 moves the module once it has answered.
        If r(25) <> id AndAlso Not Modules.ContainsKey(r(25)) Then
            Modules.Remove(id)
            Modules(r(25)) = r
        End If
        Return answer_bytes
    End Function

    Private Function Exception_Reply(reply As List(Of Byte), code As Byte) As List(Of Byte)
        reply(1) = reply(1) Or &H80
        reply.Add(code)
        Return reply
    End Function

    Private Function Finish(reply As List(Of Byte)) As Byte()
        Dim check As Integer = Crc16(reply.ToArray(), reply.Count)
        reply.Add(check And &HFF)
        reply.Add(check >> 8)
        Return reply.ToArray()
    End Function

    Private Function Crc16(data() As Byte, length As Integer) As Integer
        Dim value As Integer = &HFFFF
        For n As Integer = 0 To length - 1
            value = value Xor data(n)
            For bit As Integer = 0 To 7
                value = If((value And 1) = 1, (value >> 1) Xor &HA001, value >> 1)
            Next
        Next
        Return value
    End Function

End Module
