' Stand-in for the sweep receiver that Form1 drives on its serial port. It reads Form1's commands
' on standard input and answers on standard output; stubs/serve.sh puts both on a serial port.
'   "L" + 3 digits: output level, "S" + 9 digits: start frequency in Hz, "E" + 9 digits: stop
'   frequency in Hz, "W" + 9 digits: step in Hz, a non-zero step starts the sweep; "Z": stop.
' For each frequency from S to E by W it sends the detector's 10-bit reading, high byte first,
' no faster than 38400 baud allows: a floor of 200 with one resonance at 50 MHz, 1 MHz wide,
' whose height is 8 times the level. Before each sweep it discards what the serial line (its
' argument) still holds for Form1 from a stopped sweep, as a real port does when it is opened.
Imports System.IO
Imports System.Threading

Module SweepDevice
    Dim level, startF, stopF As Long
    Dim stopping As Boolean
    Dim output As Stream
    Dim sweeper As Thread
    Declare Ansi Function open Lib "libc" (path As String, flags As Integer) As Integer
    Declare Function tcflush Lib "libc" (fd As Integer, queue As Integer) As Integer
    Declare Function close Lib "libc" (fd As Integer) As Integer

    Sub Main(args As String())
        Dim input = Console.OpenStandardInput()
        output = Console.OpenStandardOutput()
        Do
            Dim command = input.ReadByte()
            If command < 0 Then Exit Do
            Select Case ChrW(command)
                Case "L"c : level = ReadNumber(input, 3)
                Case "S"c : startF = ReadNumber(input, 9)
                Case "E"c : stopF = ReadNumber(input, 9)
                Case "W"c
                    Dim stepF = ReadNumber(input, 9)
                    EndSweep()
                    If stepF <> 0 Then
                        Dim line = open(args(0), &H900)    ' O_RDONLY | O_NOCTTY | O_NONBLOCK
                        tcflush(line, 0)                   ' TCIFLUSH
                        close(line)
                        stopping = False
                        sweeper = New Thread(Sub() Sweep(stepF))
                        sweeper.Start()
                    End If
                Case "Z"c : EndSweep()
            End Select
        Loop
        EndSweep()
    End Sub

    Function ReadNumber(input As Stream, digits As Integer) As Long
        Dim text = ""
        For i = 1 To digits
            text &= ChrW(input.ReadByte())
        Next
        Return CLng(text)
    End Function

    Sub EndSweep()
        stopping = True
        If sweeper IsNot Nothing Then sweeper.Join()
    End Sub

    Function Reading(frequency As Long) As Integer
        Dim offset = (frequency - 50000000) / 1000000
        Return CInt(Math.Min(1023, Math.Floor(200 + 8 * level / (1 + offset * offset))))
    End Function

    Sub Sweep(stepF As Long)
        Dim clock = Diagnostics.Stopwatch.StartNew()
        Dim sent As Long = 0
        For frequency = startF To stopF Step stepF
            If stopping Then Exit For
            Dim r = Reading(frequency)
            output.Write(New Byte() {CByte(r \ 256), CByte(r Mod 256)}, 0, 2)
            output.Flush()
            sent += 2
            Do While sent * 10000 \ 38400 > clock.ElapsedMilliseconds    ' 10 bits a byte
                Thread.Sleep(1)
            Loop
        Next
    End Sub
End Module
