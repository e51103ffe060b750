' Stand-in for System.Speech.Synthesis, which Mono does not have. Only the members the program
' calls; the speaking itself is handed on to the espeak-ng program (Debian package espeak-ng).
' The environment variable SPEECH_LOG names a file that gets one line per spoken text.
Imports System.Collections.ObjectModel
Imports System.Diagnostics

Namespace System.Speech.Synthesis

    Public Class VoiceInfo
        Public Property Name As String
        ''' <summary>
        ''' Every voice here keeps the invariant culture, while System.Speech gives each VoiceInfo
        ''' the culture of its voice.
        ''' </summary>
        Public Property Culture As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
    End Class

    Public Class InstalledVoice
        Public Property VoiceInfo As VoiceInfo
        Public Property Enabled As Boolean = True
    End Class

    Public Class SpeechSynthesizer
        Implements IDisposable

        ' SpeakAsync texts are spoken one after another, as the real synthesizer queues them; runde
        ' grows with every SpeakAsyncCancelAll, so texts queued before it are dropped.
        Private kette As Threading.Tasks.Task = Threading.Tasks.Task.FromResult(0)
        Private runde As Integer = 0
        Private laufend As Process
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

        ''' <summary>
        ''' Rate is only stored in this stub and never passed to espeak-ng, so it changes no
        ''' speaking speed; unlike System.Speech, which throws for values outside -10 to 10, any
        ''' value is accepted.
        ''' </summary>
        Public Property Rate As Integer

        Public Function GetInstalledVoices() As ReadOnlyCollection(Of InstalledVoice)
            Dim liste As New List(Of InstalledVoice)
            Try
                Dim p As Process = Starten("--voices=de", False)
                p.WaitForExit(5000)
                Dim zeilen() As String = p.StandardOutput.ReadToEnd().Split(ControlChars.Lf)
                For i As Integer = 1 To zeilen.Length - 1
                    Dim felder() As String = zeilen(i).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    ' mbrola voices ("mb/...") are listed but speak only with their extra packages.
                    If felder.Length >= 5 AndAlso Not felder(4).StartsWith("mb/") Then liste.Add(New InstalledVoice With {.VoiceInfo = New VoiceInfo With {.Name = felder(4)}})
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
            Protokollieren(textToSpeak)
            Sprechen(textToSpeak, runde)
        End Sub

        Public Sub SpeakAsync(textToSpeak As String)
            Protokollieren(textToSpeak)
            Dim meine As Integer = runde
            SyncLock Me
                kette = kette.ContinueWith(Sub(t) Sprechen(textToSpeak, meine))
            End SyncLock
        End Sub

        Public Sub SpeakAsyncCancelAll()
            SyncLock Me
                runde += 1
                Try
                    If laufend IsNot Nothing AndAlso Not laufend.HasExited Then laufend.Kill()
                Catch
                End Try
            End SyncLock
        End Sub

        Private Sub Protokollieren(text As String)
            Dim log As String = Environment.GetEnvironmentVariable("SPEECH_LOG")
            If Not String.IsNullOrEmpty(log) Then IO.File.AppendAllText(log, stimme & "|" & lautstärke & "|" & text & Environment.NewLine)
        End Sub

        Private Sub Sprechen(text As String, meine As Integer)
            Dim p As Process
            SyncLock Me
                If meine <> runde Then Return
                Try
                    ' espeak-ng takes the amplitude 0..200; 100 is its normal loudness.
                    p = Starten("-v " & stimme & " -a " & lautstärke & " """ & text.Replace("""", "'") & """", True)
                Catch
                    Return
                End Try
                laufend = p
            End SyncLock
            p.WaitForExit()
        End Sub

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
