' Holds the shared state of a race screen form: stopwatches and time spans for overall and
' intermediate timing, per-lane arrays of timers, counters, flags and time spans, phrase strings,
' and the latest sensor and start-light values. The other parts of this partial class read and
' write these fields. The constructor only builds the designer components, and Dispose releases
' them.
Imports System.Threading.Thread
Imports System.IO.Ports
Imports System.Media
Imports System.Runtime.CompilerServices
Imports System.ComponentModel

Partial Public Class form_Rennbildschirm
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Public watch As New Stopwatch
    Public chaoswatch As New Stopwatch
    ''' <summary>
    ''' New TimeSpan(Long) treats aktuelles_Rennen.Dauer as a tick count in 100-nanosecond units. It
    ''' is read only once, when the form instance is created, so a later change to Dauer leaves
    ''' rwatch and zwatch unchanged.
    ''' </summary>
    Public rwatch As New TimeSpan(CLng(aktuelles_Rennen.Dauer)) ' Rennzeit
    Public zwatch As New TimeSpan(CLng(aktuelles_Rennen.Dauer)) ' Boxen- bzw. Lauf-Zwischenzeit
    Private einfahren_gestartet As Boolean = False
    Private einfahrrunden As Integer = 0
    Private einfahrminuten As TimeSpan = Nullzeit
    Private einfahrwatch As New Stopwatch
    ''' <summary>
    ''' An upper bound of 6 gives seven elements, indices 0 to 6. The same bound recurs in every
    ''' per-lane array below, so any lane index must stay within that range.
    ''' </summary>
    Private einfahrzähler(6) As Integer
    Private einfahren_endefeststellung As Integer = 0
    Private einfahren_ZS_zähler(6) As String
    Private einfahren_ZS_letzteRunde(6) As String
    Private einfahren_letzte_Zeit(6) As TimeSpan

    ''' <summary>
    ''' An upper bound of 45 gives 46 flags, indices 0 to 45.
    ''' </summary>
    Private Sensorevent(45) As Boolean
    Private tanksound(6) As Boolean
    ''' <summary>
    ''' Arrays of Timer start with every element set to Nothing, so each timer must be created
    ''' before it is started or its handlers are attached.
    ''' </summary>
    Private Tanken_ein(6) As Timer
    Private Tanken_aus(6) As Timer
    Private Bahnstromtimer(6) As Timer
    Private Stromstrafzähler(6) As Integer
    Private Stromstrafdauer(6) As Integer
    Private bereits_getankt(6) As Boolean
    Private PosAnzeige(6) As Integer
    Private Fz_Bestzeiten As New List(Of kl_Bestzeitanzeige)
    Private timestamp(6) As TimeSpan
    Private Rundendauer(6) As TimeSpan
    Private RundendauerTanksensor(6) As TimeSpan
    Private chaos As Boolean = False
    Private frühstart(6) As Boolean
    Private T_Sensor(6) As Integer ' Tankversuch Sensor
    Private uhrlabel(2) As String
    Private erster_Rennstart As Boolean = True
    Public rennende As Boolean = False
    Private fahrer_rennende(6) As Boolean
    Private fahrer_rennende_zähler As Integer = 0
    Private fahrer_disqual_zähler As Integer = 0
    Private Strafe_Rundenabzug(6) As Boolean
    Private Tanken_Tankfüllen(6) As Boolean
    Public strafcheckbox(6) As Boolean
    Public strafzeit As Integer = 0
    Private zähler2(6) As Int16
    Private h_laufendezeit(6) As TimeSpan 'Hilfsvariable 
    Private frühstart_intern(6) As Boolean

    ''' <summary>
    ''' The leading space separates this phrase from whatever text it is concatenated after.
    ''' </summary>
    Dim speach_Tankwarnung As String = " in die Box"
    Dim speach_Tankleer As String = " Tank leer"
    Dim speach_LaufAbbruch As String = "Lauf Abbruch"
    Dim speach_Rennende As String = "Rennende"
    Dim speach_Disqualifiziert As String = "disqualifiziert"
    Dim speach_AnDieFahrzeuge As String = "An die Fahrzeuge"
    Dim speach_LosGehts As String = "Los geht's"
    Dim speach_Laufunterbrechung As String = "Der Lauf ist unterbrochen"
    Dim speach_Neustart As String = "Der Lauf wird neu gestartet"
    Dim speach_Frühstart As String = "Frühstart"

    Dim speach_schnellste_Runde As String = " Bestzeit"
    Dim speach_Streckenrekord As String = " Spurrekord"
    Dim speach_Fahrzeugrekord As String = " Fahrzeugrekord"

    Dim speach_min5 As String = "5 Minuten"
    Dim speach_min2 As String = "2 Minuten"
    Dim speach_min1 As String = "eine Minuten"

    Dim speach_sec50 As String = "50"
    Dim speach_sec40 As String = "40"
    Dim speach_sec30 As String = "30"
    Dim speach_sec20 As String = "20"
    Dim speach_sec10 As String = "10"
    Dim speach_sec9 As String = "9"
    Dim speach_sec8 As String = "8"
    Dim speach_sec7 As String = "7"
    Dim speach_sec6 As String = "6"
    Dim speach_sec5 As String = "5"
    Dim speach_sec4 As String = "4"
    Dim speach_sec3 As String = "3"
    Dim speach_sec2 As String = "2"
    Dim speach_sec1 As String = "1"

    Dim speach_einfahrenstarten As String = "Einfahren gestartet"
    Dim speach_einfahrenbeenden As String = "Einfahren beendet"

    Dim Sensornummer As Integer = 0
    Dim Sensorwert As Integer = -1
    Dim ampelstatus As Integer = -1
    Dim digital_Start As Integer = 0
    Private cu_frühstart As Boolean = False

    ''' <summary>
    ''' The field initializers above, including those that read aktuelles_Rennen, run before
    ''' InitializeComponent is called here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base form is disposed even if disposing the component container
        ' throws. components is Nothing when the designer created no components.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
