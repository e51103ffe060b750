' Stand-in for the digital control unit "CU", a device on a serial port (19200 baud), for tests and
' trials without the device. It plays the unit on one end of a pseudo-terminal pair made by socat:
'     socat pty,raw,echo=0,link=/tmp/cu_programm pty,raw,echo=0,link=/tmp/cu_geraet &
'     mono CU.exe /tmp/cu_geraet [ms per start-light step]
' and the program opens /tmp/cu_programm as its CU port.
' From the program it takes "0 (version), "? (poll: a waiting lap reply, else the status reply with
' fuel of cars 1-7, start-light state and mode digit), "T2P$ (start key: 0 -> all five red, a second
' press counts down lamps 2-6 and ends at 0), "=101$ (clock reset) and "J...$ commands (word 2 fuel,
' 6 position tower, 17/18 lap display, 19 start light). Replies end with "$".
' Lines on standard input steer it:
'     runde <car 1-7> [<detector 1 finish, 2/3 sector>]   queue a lap reply stamped with the clock
'     tank <car 1-7> <0-15>                               set a car's fuel
'     modus <digit>                                       mode digit (index 11) of the status reply
'     zustand                                             print the state
'     ende                                                quit
' It prints "bereit" when the port is open and "empfangen <text>" for each command it gets.
Imports System.IO
Imports System.Threading

Module CU

    Dim Port As FileStream
    ReadOnly Sperre As New Object
    ReadOnly Uhr As New Stopwatch
    Dim Tank() As Integer = {0, 15, 15, 15, 15, 15, 15, 15}
    Dim Position(7) As Integer
    Dim Rundenanzeige_hoch, Rundenanzeige_tief As Integer
    Dim Ampel As Integer = 0
    Dim Modus As String = "5"
    Dim Countdown As Stopwatch = Nothing
    Dim Schritt As Integer = 1000
    ReadOnly Runden As New Queue(Of String)

    Function Main(args() As String) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("Aufruf: CU.exe <Gerät-Ende der Pty> [ms je Ampelschritt]")
            Return 2
        End If
        If args.Length > 1 Then Schritt = CInt(args(1))
        ' Opened as a file: Mono's SerialPort sets modem lines, which a pseudo-terminal has not.
        Port = New FileStream(args(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Uhr.Start()
        Dim leser As New Thread(AddressOf Lesen) With {.IsBackground = True}
        leser.Start()
        Console.WriteLine("bereit")
        Do
            Dim zeile As String = Console.ReadLine()
            If zeile Is Nothing Then Exit Do
            Dim teil() As String = zeile.Trim.Split(" "c)
            SyncLock Sperre
                Select Case teil(0)
                    Case "runde"
                        Runden.Enqueue("?" & teil(1) & Stempel(Uhr.ElapsedMilliseconds) & If(teil.Length > 2, teil(2), "1") & "0")
                    Case "tank"
                        Tank(CInt(teil(1))) = CInt(teil(2))
                    Case "modus"
                        Modus = teil(1)
                    Case "zustand"
                        Console.WriteLine("zustand tank=" & String.Join(",", Tank.Skip(1)) & " ampel=" & Ampelstand() &
                                          " position=" & String.Join(",", Position.Skip(1)) &
                                          " runden=" & (Rundenanzeige_hoch * 16 + Rundenanzeige_tief) & " warten=" & Runden.Count)
                    Case "ende"
                        Exit Do
                End Select
            End SyncLock
        Loop
        Port.Close()
        Return 0
    End Function

    ''' <summary>Reads the program's lines (WriteLine ends each with LF) and answers each.</summary>
    Sub Lesen()
        Dim puffer As String = ""
        Dim bytes(255) As Byte
        Do
            Dim n As Integer
            Try
                n = Port.Read(bytes, 0, bytes.Length)
            Catch ex As Exception
                Exit Do
            End Try
            If n = 0 Then Exit Do
            puffer &= Text.Encoding.Default.GetString(bytes, 0, n)
            Dim ende As Integer = puffer.IndexOf(vbLf)
            Do While ende >= 0
                Dim befehl As String = puffer.Substring(0, ende).Replace(vbCr, "")
                puffer = puffer.Substring(ende + 1)
                If befehl <> "" Then
                    Dim antwort As String
                    SyncLock Sperre
                        antwort = Beantworten(befehl)
                    End SyncLock
                    If befehl <> """?" Then Console.WriteLine("empfangen " & befehl)
                    Dim raus() As Byte = Text.Encoding.Default.GetBytes(antwort)
                    Port.Write(raus, 0, raus.Length)
                    Port.Flush()
                End If
                ende = puffer.IndexOf(vbLf)
            Loop
        Loop
    End Sub

    Function Beantworten(befehl As String) As String
        If befehl = """?" Then
            If Runden.Count > 0 Then Return Runden.Dequeue() & "$"
            Dim tanks As String = ""
            For i = 1 To 7
                tanks &= Chr(48 + Tank(i))
            Next
            Return "?:" & tanks & "0" & Ampelstand() & Modus & "0000$"
        End If
        If befehl = """0" Then Return "0CU-ERSATZ$"
        If befehl = """=101$" Then
            Uhr.Restart()
            Return "=$"
        End If
        If befehl = """T2P$" Then
            Dim stand As Integer = Ampelstand()
            If stand = 0 Or stand = 7 Then
                Ampel = 1
            ElseIf stand = 1 Then
                Countdown = Stopwatch.StartNew()
            End If
            Return "T$"
        End If
        If befehl.Length = 8 AndAlso befehl.StartsWith("""J") AndAlso befehl.EndsWith("$") Then
            Dim b As Integer = (Asc(befehl(2)) - 48) + (Asc(befehl(3)) - 48) * 16
            Dim wort As Integer = b And 31
            Dim adresse As Integer = b >> 5
            Dim wert As Integer = Asc(befehl(4)) - 48
            Select Case wort
                Case 2
                    If adresse < 7 Then Tank(adresse + 1) = wert
                Case 6
                    If adresse < 7 Then Position(adresse + 1) = wert
                Case 17
                    Rundenanzeige_hoch = wert
                Case 18
                    Rundenanzeige_tief = wert
                Case 19
                    Countdown = Nothing
                    Ampel = wert
            End Select
            Return "J$"
        End If
        Return "#"
    End Function

    ''' <summary>Start-light state; a running countdown lights lamps 2-6 one step apart, then 0.</summary>
    Function Ampelstand() As Integer
        If Countdown IsNot Nothing Then
            Dim k As Integer = CInt(Countdown.ElapsedMilliseconds \ Schritt)
            If k < 5 Then Return 2 + k
            Countdown = Nothing
            Ampel = 0
        End If
        Return Ampel
    End Function

    ''' <summary>
    ''' The 32-bit clock as the unit sends it: eight hex digits, each as Chr(48 + digit), the two
    ''' digits of every byte swapped.
    ''' </summary>
    Function Stempel(ms As Long) As String
        Dim hex As String = CUInt(ms And &HFFFFFFFFL).ToString("X8")
        Dim text As String = ""
        For i = 0 To 7 Step 2
            text &= Chr(48 + Convert.ToInt32(hex(i + 1).ToString, 16)) & Chr(48 + Convert.ToInt32(hex(i).ToString, 16))
        Next
        Return text
    End Function

End Module
