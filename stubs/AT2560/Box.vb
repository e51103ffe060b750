' Stand-in for the sensor box "AT2560", a device on a serial port (57600 baud). It plays the box
' on one end of a pseudo-terminal pair made by socat; the program opens the other end:
'   socat pty,raw,echo=0,link=/dev/ttyUSB9 pty,raw,echo=0,link=/tmp/box &
'   mono AT2560.exe /tmp/box                  then type pin numbers, one a line, for sensor hits
'   mono AT2560.exe /tmp/box 13:1500 11:1700  hits on pin 13 every 1.5 s and on pin 11 every 1.7 s
' It answers :V; :R; :T; :S; :TON; :TOFF; and :IS,<pin>.<pin>...; , takes the light and power
' commands (:A<n><0|1>; :C<0|1>; :E<0|1>; :P<lane><0|1>;) without an answer, and writes every
' command it gets ("< ...") and every message it sends ("> ...") to standard output.
' A hit is sent as :S<pin>,<ms since start>; and only for pins set up by the last :IS command.
Imports System.IO
Imports System.Text
Imports System.Threading

Module Box

    Private Geraet As FileStream
    Private ReadOnly Uhr As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
    Private Pins As New List(Of Integer)
    Private Testmodus As Boolean = False

    Function Main(args() As String) As Integer
        If args.Length = 0 Then
            Console.Error.WriteLine("usage: AT2560.exe <device> [pin:interval_ms ...]")
            Return 2
        End If
        Geraet = New FileStream(args(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Dim leser As New Thread(AddressOf Lesen) With {.IsBackground = True}
        leser.Start()
        Dim tester As New Thread(AddressOf Testwerte) With {.IsBackground = True}
        tester.Start()

        For i = 1 To args.Length - 1
            Dim teile() As String = args(i).Split(":"c)
            Dim pin As Integer = CInt(teile(0))
            Dim abstand As Integer = CInt(teile(1))
            Dim t As New Thread(Sub()
                                    Do
                                        Thread.Sleep(abstand)
                                        Treffer(pin)
                                    Loop
                                End Sub) With {.IsBackground = True}
            t.Start()
        Next

        Dim zeile As String = Console.ReadLine()
        Do While zeile IsNot Nothing
            If Val(zeile) > 0 Then Treffer(CInt(Val(zeile)))
            zeile = Console.ReadLine()
        Loop
        ' Standard input ended: with a list of pins the box goes on until it is stopped.
        If args.Length > 1 Then Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

    Private Sub Treffer(pin As Integer)
        SyncLock Pins
            If Not Pins.Contains(pin) Then
                Console.WriteLine("! pin " & pin & " is not set up by :IS")
                Exit Sub
            End If
        End SyncLock
        Senden(":S" & pin & "," & Uhr.ElapsedMilliseconds & ";")
    End Sub

    Private Sub Senden(text As String)
        Dim bytes() As Byte = Encoding.ASCII.GetBytes(text & vbCrLf)
        SyncLock Geraet
            Geraet.Write(bytes, 0, bytes.Length)
            Geraet.Flush()
        End SyncLock
        Console.WriteLine("> " & text)
    End Sub

    ''' <summary>Collects the bytes from ":" to ";" and answers each command.</summary>
    Private Sub Lesen()
        Dim befehl As New StringBuilder
        Dim puffer(255) As Byte
        Do
            Dim n As Integer
            Try
                n = Geraet.Read(puffer, 0, puffer.Length)
            Catch ex As IOException
                n = 0
            End Try
            If n = 0 Then
                Thread.Sleep(50)
                Continue Do
            End If
            For i = 0 To n - 1
                Dim c As Char = ChrW(puffer(i))
                If c = ":"c Then befehl.Clear()
                If c <> vbCr And c <> vbLf Then befehl.Append(c)
                If c = ";"c AndAlso befehl.Length > 0 AndAlso befehl(0) = ":"c Then
                    Antworten(befehl.ToString)
                    befehl.Clear()
                End If
            Next
        Loop
    End Sub

    Private Sub Antworten(befehl As String)
        Console.WriteLine("< " & befehl)
        Select Case True
            Case befehl = ":V;"
                Senden(":VLT AT2560 stand-in 1.0;")
            Case befehl = ":R;"
                SyncLock Pins
                    Pins.Clear()
                End SyncLock
                Testmodus = False
                Senden(":R;")
            Case befehl = ":T;"
                Senden(":T" & Uhr.ElapsedMilliseconds & ";")
            Case befehl = ":S;"
                Uhr.Restart()
                Senden(":S;")
            Case befehl = ":TON;"
                Testmodus = True
                Senden(":TON;")
            Case befehl = ":TOFF;"
                Testmodus = False
                Senden(":TOFF;")
            Case befehl.StartsWith(":IS")
                SyncLock Pins
                    Pins.Clear()
                    For Each teil In befehl.Substring(3).Trim(","c, ";"c).Split("."c)
                        If Val(teil) > 0 Then Pins.Add(CInt(Val(teil)))
                    Next
                End SyncLock
                Senden(befehl)
        End Select
    End Sub

    ''' <summary>In test mode every set-up pin reports its infrared level twice a second.</summary>
    Private Sub Testwerte()
        Dim pegel As Integer = 0
        Do
            Thread.Sleep(500)
            If Testmodus Then
                pegel = (pegel + 37) Mod 1024
                Dim liste() As Integer
                SyncLock Pins
                    liste = Pins.Distinct().ToArray()
                End SyncLock
                For Each pin In liste
                    Senden(":TL" & pin & "," & pegel & ";")
                Next
            End If
        Loop
    End Sub
End Module
