''' <summary>
''' Holds the live state of one entry during a running race, in 24 fields. These cover the sensor
''' flag, lists of time stamps, lap, correction and two sector times, and fastest-time tracking.
''' They also cover start, end and elapsed times, distance values, the linked kl_Fahrer, kl_Fahrzeug
''' and kl_Spur, penalty flags and times, and start values for fill level and laps. One positional
''' constructor sets all fields, and read-write properties expose them with no logic, so every
''' update, such as appending a time or moving the fastest index, is made by the caller. The object
''' references are shared, not copied, so changes to the linked driver, vehicle or lane are seen
''' here at once.
''' </summary>
Public Class kl_laufendes_Rennen
    Private m_Sensor As Boolean                         ' Sensorstatus
    ''' <summary>
    ''' The three time lists are independent List objects and nothing keeps their Counts in step, so
    ''' an index valid in Timestamp may be out of range in Rundenzeit.
    ''' </summary>
    Private m_Timestamp As List(Of TimeSpan)            ' Zeitspeicher
    Private m_Rundenzeit As List(Of TimeSpan)           ' Rundenzeitspeicher
    Private m_Korrekturzeit As List(Of TimeSpan)        ' Speicher, ob Rundenzeit durch Sensoränderung vorzeitig(nicht gestoppt) angehalten wurde
    ''' <summary>
    ''' schnellste_Index is not bounds-checked. Reading Timestamp(schnellste_Index) when the list
    ''' has fewer items, or with a negative value, throws ArgumentOutOfRangeException.
    ''' </summary>
    Private m_schnellste_Index As Integer               ' Index des schnellsten Timestamps
    ''' <summary>
    ''' schnellste_Zeit is stored apart from schnellste_Index; setting one never updates the other,
    ''' so both must be assigned together.
    ''' </summary>
    Private m_schnellste_Zeit As TimeSpan
    Private m_startzeit As TimeSpan                     ' Startzeit
    Private m_endezeit As TimeSpan                      ' Endezeit
    ''' <summary>
    ''' laufendezeit is not computed from startzeit and only holds what was last assigned. For
    ''' example, startzeit 0:10 and endezeit 2:10 do not make it 2:00 by themselves.
    ''' </summary>
    Private m_laufendezeit As TimeSpan                  ' aktuell verstrichene Zeit
    Private m_meter As Double                           ' aktuell gefahrene Meteronzahl / Sektorlänge in m
    ''' <summary>
    ''' metereingabe is a separate Double from meter; assigning one leaves the other unchanged.
    ''' </summary>
    Private m_metereingabe As Double
    Private m_Fahrer As kl_Fahrer
    Private m_Fahrzeug As kl_Fahrzeug
    Private m_Spur As kl_Spur
    ''' <summary>
    ''' Sensor_ID is a plain Integer with no link to Spur.ID, so the two can hold different numbers.
    ''' </summary>
    Private m_Sensor_ID As Integer
    Private m_Disqualifikation As Boolean
    ''' <summary>
    ''' Disqualifikation and Frühstart are independent flags; setting Frühstart neither sets
    ''' Disqualifikation nor adds to Zeitstrafe.
    ''' </summary>
    Private m_Frühstart As Boolean
    Private m_Zeitstrafe As TimeSpan
    ''' <summary>
    ''' Stromunterbrechung is a separate TimeSpan and is not summed into Zeitstrafe by this class.
    ''' </summary>
    Private m_Stromunterbrechung As TimeSpan
    Private m_Füllstand_Ende As Integer
    ''' <summary>
    ''' Füllstand_Beginn, Füllstand_Ende and Runden_Beginn are Integer snapshots. If
    ''' Füllstand_Beginn was filled from Fahrzeug.Füllstand = 80 and that later drops to 60,
    ''' Füllstand_Beginn stays 80.
    ''' </summary>
    Private m_Füllstand_Beginn As Integer
    Private m_Runden_Beginn As Integer
    ''' <summary>
    ''' Sektorzeit1 and Sektorzeit2 are two distinct lists unless the same instance is passed for
    ''' both; in that case every Add appears in each.
    ''' </summary>
    Private m_Sektorzeit1 As List(Of TimeSpan)
    Private m_Sektorzeit2 As List(Of TimeSpan)
    Public Property Sensor As Boolean
        Get
            Return m_Sensor
        End Get
        Set(value As Boolean)
            m_Sensor = value
        End Set
    End Property
    Public Property Timestamp As List(Of TimeSpan)
        Get
            Return m_Timestamp
        End Get
        Set(value As List(Of TimeSpan))
            m_Timestamp = value
        End Set
    End Property
    Public Property Rundenzeit As List(Of TimeSpan)
        Get
            Return m_Rundenzeit
        End Get
        Set(value As List(Of TimeSpan))
            m_Rundenzeit = value
        End Set
    End Property
    Public Property Korrekturzeit As List(Of TimeSpan)
        Get
            Return m_Korrekturzeit
        End Get
        Set(value As List(Of TimeSpan))
            m_Korrekturzeit = value
        End Set
    End Property
    Public Property schnellste_Index As Integer
        Get
            Return m_schnellste_Index
        End Get
        Set(value As Integer)
            m_schnellste_Index = value
        End Set
    End Property
    Public Property schnellste_Zeit As TimeSpan
        Get
            Return m_schnellste_Zeit
        End Get
        Set(value As TimeSpan)
            m_schnellste_Zeit = value
        End Set
    End Property
    Public Property startzeit As TimeSpan
        Get
            Return m_startzeit
        End Get
        Set(value As TimeSpan)
            m_startzeit = value
        End Set
    End Property
    Public Property endezeit As TimeSpan
        Get
            Return m_endezeit
        End Get
        Set(value As TimeSpan)
            m_endezeit = value
        End Set
    End Property
    Public Property laufendezeit As TimeSpan
        Get
            Return m_laufendezeit
        End Get
        Set(value As TimeSpan)
            m_laufendezeit = value
        End Set
    End Property
    Public Property meter As Double
        Get
            Return m_meter
        End Get
        Set(value As Double)
            m_meter = value
        End Set
    End Property
    Public Property metereingabe As Double
        Get
            Return m_metereingabe
        End Get
        Set(value As Double)
            m_metereingabe = value
        End Set
    End Property
    Public Property Fahrer As kl_Fahrer
        Get
            Return m_Fahrer
        End Get
        Set(value As kl_Fahrer)
            m_Fahrer = value
        End Set
    End Property
    Public Property Fahrzeug As kl_Fahrzeug
        Get
            Return m_Fahrzeug
        End Get
        Set(value As kl_Fahrzeug)
            m_Fahrzeug = value
        End Set
    End Property
    Public Property Spur As kl_Spur
        Get
            Return m_Spur
        End Get
        Set(value As kl_Spur)
            m_Spur = value
        End Set
    End Property
    Public Property Sensor_ID As Integer
        Get
            Return m_Sensor_ID
        End Get
        Set(value As Integer)
            m_Sensor_ID = value
        End Set
    End Property
    Public Property Disqualifikation As Boolean
        Get
            Return m_Disqualifikation
        End Get
        Set(value As Boolean)
            m_Disqualifikation = value
        End Set
    End Property
    Public Property Frühstart As Boolean
        Get
            Return m_Frühstart
        End Get
        Set(value As Boolean)
            m_Frühstart = value
        End Set
    End Property
    Public Property Zeitstrafe As TimeSpan
        Get
            Return m_Zeitstrafe
        End Get
        Set(value As TimeSpan)
            m_Zeitstrafe = value
        End Set
    End Property
    Public Property Stromunterbrechung As TimeSpan
        Get
            Return m_Stromunterbrechung
        End Get
        Set(value As TimeSpan)
            m_Stromunterbrechung = value
        End Set
    End Property
    Public Property Füllstand_Ende As Integer
        Get
            Return m_Füllstand_Ende
        End Get
        Set(value As Integer)
            m_Füllstand_Ende = value
        End Set
    End Property
    Public Property Füllstand_Beginn As Integer
        Get
            Return m_Füllstand_Beginn
        End Get
        Set(value As Integer)
            m_Füllstand_Beginn = value
        End Set
    End Property
    Public Property Runden_Beginn As Integer
        Get
            Return m_Runden_Beginn
        End Get
        Set(value As Integer)
            m_Runden_Beginn = value
        End Set
    End Property
    Public Property Sektorzeit1 As List(Of TimeSpan)
        Get
            Return m_Sektorzeit1
        End Get
        Set(value As List(Of TimeSpan))
            m_Sektorzeit1 = value
        End Set
    End Property
    Public Property Sektorzeit2 As List(Of TimeSpan)
        Get
            Return m_Sektorzeit2
        End Get
        Set(value As List(Of TimeSpan))
            m_Sektorzeit2 = value
        End Set
    End Property
    ''' <summary>
    ''' Twenty-four positional parameters include runs of TimeSpans and Integers, so an argument
    ''' swapped between two of the same type compiles without warning. List arguments are stored as
    ''' given, so passing Nothing leaves the list property Nothing and a later Add throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New(ByVal p_Sensor As Boolean, ByVal p_Timestamp As List(Of TimeSpan), ByVal p_Rundenzeit As List(Of TimeSpan), ByVal p_Korrekturzeit As List(Of TimeSpan), ByVal p_schnellste_Index As Integer, ByVal p_schnellste_Zeit As TimeSpan, ByVal p_startzeit As TimeSpan, ByVal p_endezeit As TimeSpan, ByVal p_laufendezeit As TimeSpan, ByVal p_meter As Double, ByVal p_metereingabe As Double, ByVal p_Fahrer As kl_Fahrer, ByVal p_Fahrzeug As kl_Fahrzeug, ByVal p_Spur As kl_Spur, ByVal p_Sensor_ID As Integer, ByVal p_Disqualifikation As Boolean, ByVal p_Frühstart As Boolean, ByVal p_Zeitstrafe As TimeSpan, ByVal p_Stromunterbrechung As TimeSpan, ByVal p_Füllstand_Ende As Integer, ByVal p_Füllstand_Beginn As Integer, ByVal p_Runden_Beginn As Integer, ByVal p_Sektorzeit1 As List(Of TimeSpan), ByVal p_Sektorzeit2 As List(Of TimeSpan))

        Me.m_Sensor = p_Sensor
        Me.m_Timestamp = p_Timestamp
        Me.m_Rundenzeit = p_Rundenzeit
        Me.m_Korrekturzeit = p_Korrekturzeit
        Me.m_schnellste_Index = p_schnellste_Index
        Me.m_schnellste_Zeit = p_schnellste_Zeit
        Me.m_startzeit = p_startzeit
        Me.m_endezeit = p_endezeit
        Me.m_laufendezeit = p_laufendezeit
        Me.m_meter = p_meter
        Me.m_metereingabe = p_metereingabe
        Me.m_Fahrer = p_Fahrer
        Me.m_Fahrzeug = p_Fahrzeug
        Me.m_Spur = p_Spur
        Me.m_Sensor_ID = p_Sensor_ID
        Me.m_Disqualifikation = p_Disqualifikation
        Me.m_Frühstart = p_Frühstart
        Me.m_Zeitstrafe = p_Zeitstrafe
        Me.m_Stromunterbrechung = p_Stromunterbrechung
        Me.m_Füllstand_Ende = p_Füllstand_Ende
        Me.m_Füllstand_Beginn = p_Füllstand_Beginn
        Me.m_Runden_Beginn = p_Runden_Beginn
        Me.m_Sektorzeit1 = p_Sektorzeit1
        Me.m_Sektorzeit2 = p_Sektorzeit2

    End Sub
End Class
