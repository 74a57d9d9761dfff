''' <summary>
''' Stand-in for the sweeper board, not the real device. It reads the program's commands on
''' standard input, one a line, and answers each with one line on standard output. The DDS sets
''' the frequency; the three AD8307 ports read a model of what the board measures there. Each
''' command and what it did goes to standard error.
''' </summary>
Module Board
    Private Freq As Double = 0
    Private Clock As Double = 125000000.0

    Sub Main()
        Dim Cmd As String = Console.In.ReadLine()
        Do While Cmd IsNot Nothing
            Console.Out.Write(Reply(Cmd.Trim()) & vbLf)
            Console.Out.Flush()
            Cmd = Console.In.ReadLine()
        Loop
    End Sub

    ''' <summary>
    ''' "D 00,b3,b2,b1,b0" (control 01 for the AD9851) sets the tuning word; "A 0p,nn" reads port
    ''' p nn times and answers "V0p" with the sum in four hex digits. Compact forms leave out the
    ''' commas and spaces.
    ''' </summary>
    Function Reply(ByVal Cmd As String) As String
        Dim Packed As String = Cmd.Replace(",", "").Replace(" ", "")
        Try
            If Packed.Length = 11 And Packed.StartsWith("D") Then
                Clock = If(Packed.Substring(1, 2) = "01", 180000000.0, 125000000.0)
                Freq = Convert.ToUInt32(Packed.Substring(3, 8), 16) * Clock / 2 ^ 32
                Console.Error.WriteLine(Cmd & ": DDS at " & Freq.ToString("0.000") & " Hz, clock " & Clock.ToString("0"))
                Return "OK"
            End If
            If Packed.Length = 5 And Packed.StartsWith("A0") Then
                Dim Port As Integer = Convert.ToInt32(Packed.Substring(2, 1), 16)
                Dim Count As Integer = Convert.ToInt32(Packed.Substring(3, 2), 16)
                If Port <= 2 And Count >= 1 And Count <= 64 Then
                    Dim Dbm As Double = Level(Port)
                    Dim Sum As Integer = Count * Counts(Dbm)
                    Console.Error.WriteLine(Cmd & ": port " & Port & " at " & Freq.ToString("0") & " Hz, " & Dbm.ToString("0.00") & " dBm, sum " & Sum)
                    Return "V0" & Port & Sum.ToString("x4")
                End If
            End If
        Catch ex As Exception
        End Try
        Console.Error.WriteLine(Cmd & ": not understood")
        Return "ERR"
    End Function

    ''' <summary>
    ''' The DDS gives -10 dBm with its sin(x)/x roll-off. Port 0 sees it through a band-pass
    ''' filter (10.7 MHz, Q 5), port 1 directly and port 2 through a 20 dB pad.
    ''' </summary>
    Function Level(ByVal Port As Integer) As Double
        Dim X As Double = Math.PI * Freq / Clock
        Dim G As Double = -10
        If X > 0 Then G += 20 * Math.Log10(Math.Abs(Math.Sin(X) / X))
        Select Case Port
            Case 0
                Const F0 As Double = 10700000.0, Q As Double = 5
                Return G - 10 * Math.Log10(1 + Q ^ 2 * (Freq / F0 - F0 / Freq) ^ 2)
            Case 1
                Return G
            Case Else
                Return G - 20
        End Select
    End Function

    ''' <summary>
    ''' One AD8307 reading: 25 mV/dB into a 10-bit ADC, floored at -80 dBm.
    ''' </summary>
    Function Counts(ByVal Dbm As Double) As Integer
        Return CInt(Math.Min(1023, Math.Round(10 * (Math.Max(Dbm, -80) + 84))))
    End Function
End Module
