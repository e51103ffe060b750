' Stand-in for System.Speech.Synthesis, which Mono does not have. Only the members the program
' calls; the speaking itself is handed on to the espeak-ng program (Debian package espeak-ng).
' The environment variable SPEECH_LOG names a file that gets one line per spoken text.
Imports System.Collections.ObjectModel
Imports System.Diagnostics

Namespace System.Speech.Synthesis

    Public Class VoiceInfo
        Public Property Name As String
        Public Property Culture As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
    End Class

    Public Class InstalledVoice
        Public Property VoiceInfo As VoiceInfo
        Public Property Enabled As Boolean = True
    End Class

    Public Class SpeechSynthesizer
        Implements IDisposable

        Private laufend As New List(Of Process)
        Private stimme As String = "de"
        Private lautstärke As Integer = 100

        Public Property Volume As Integer
            Get
                Return lautstärke
            End Get
            Set(value As Integer)
                If value < 0 Or value > 100 Then Throw New ArgumentOutOfRangeException("value")
                lautstärke = value
            End Set
        End Property

        Public Property Rate As Integer

        Public Function GetInstalledVoices() As ReadOnlyCollection(Of InstalledVoice)
            Dim liste As New List(Of InstalledVoice)
            Try
                Dim p As Process = Starten("--voices=de", False)
                p.WaitForExit(5000)
                Dim zeilen() As String = p.StandardOutput.ReadToEnd().Split(ControlChars.Lf)
                For i As Integer = 1 To zeilen.Length - 1
                    Dim felder() As String = zeilen(i).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    If felder.Length >= 5 Then liste.Add(New InstalledVoice With {.VoiceInfo = New VoiceInfo With {.Name = felder(4)}})
                Next
            Catch
            End Try
            If liste.Count = 0 Then liste.Add(New InstalledVoice With {.VoiceInfo = New VoiceInfo With {.Name = "de"}})
            Return liste.AsReadOnly()
        End Function

        Public Sub SelectVoice(name As String)
            For Each v As InstalledVoice In GetInstalledVoices()
                If v.VoiceInfo.Name = name Then stimme = name : Return
            Next
            Throw New ArgumentException("Voice not installed: " & name)
        End Sub

        Public Sub Speak(textToSpeak As String)
            Dim p As Process = Sprechen(textToSpeak)
            If p IsNot Nothing Then p.WaitForExit()
        End Sub

        Public Sub SpeakAsync(textToSpeak As String)
            Dim p As Process = Sprechen(textToSpeak)
            If p IsNot Nothing Then SyncLock laufend : laufend.Add(p) : End SyncLock
        End Sub

        Public Sub SpeakAsyncCancelAll()
            SyncLock laufend
                For Each p As Process In laufend
                    Try
                        If Not p.HasExited Then p.Kill()
                    Catch
                    End Try
                Next
                laufend.Clear()
            End SyncLock
        End Sub

        Private Function Sprechen(text As String) As Process
            Dim log As String = Environment.GetEnvironmentVariable("SPEECH_LOG")
            If Not String.IsNullOrEmpty(log) Then IO.File.AppendAllText(log, stimme & "|" & lautstärke & "|" & text & Environment.NewLine)
            Try
                ' espeak-ng takes the amplitude 0..200; 100 is its normal loudness.
                Return Starten("-v " & stimme & " -a " & lautstärke & " """ & text.Replace("""", "'") & """", True)
            Catch
                Return Nothing
            End Try
        End Function

        Private Shared Function Starten(argumente As String, ohneAusgabe As Boolean) As Process
            Dim info As New ProcessStartInfo("espeak-ng", argumente)
            info.UseShellExecute = False
            info.RedirectStandardOutput = Not ohneAusgabe
            info.CreateNoWindow = True
            Return Process.Start(info)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            SpeakAsyncCancelAll()
        End Sub
    End Class
End Namespace
