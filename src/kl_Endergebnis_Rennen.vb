''' <summary>
''' Carries one result row: driver and vehicle IDs and names, lap count, metres, fastest time, total
''' time and time penalties. The constructor takes all nine values in field order, and the
''' properties expose each one for read and write. No value is derived; every field holds exactly
''' what was passed or last assigned.
''' </summary>
Public Class kl_Endergebnis_Rennen
    Private m_FahrerID As String
    Private m_FahrerName As String
    Private m_FahrzeugID As String
    Private m_FahrzeugName As String
    Private m_Runden As Integer
    ''' <summary>
    ''' Meter is a Double, so fractional distances are kept; Runden is a whole number.
    ''' </summary>
    Private m_Meter As Double
    Private m_schnellsteZeit As TimeSpan
    Private m_Gesamtzeit As TimeSpan
    ''' <summary>
    ''' Zeitstrafen is stored apart from Gesamtzeit, and nothing here adds one to the other. A total
    ''' that includes penalties, e.g. 5:00 plus 0:10 giving 5:10, has to be formed from both fields.
    ''' </summary>
    Private m_Zeitstrafen As TimeSpan
    Public Property FahrerID As String
        Get
            Return m_FahrerID
        End Get
        Set(value As String)
            m_FahrerID = value
        End Set
    End Property
    Public Property FahrerName As String
        Get
            Return m_FahrerName
        End Get
        Set(value As String)
            m_FahrerName = value
        End Set
    End Property
    Public Property FahrzeugID As String
        Get
            Return m_FahrzeugID
        End Get
        Set(value As String)
            m_FahrzeugID = value
        End Set
    End Property
    Public Property FahrzeugName As String
        Get
            Return m_FahrzeugName
        End Get
        Set(value As String)
            m_FahrzeugName = value
        End Set
    End Property
    Public Property Runden As Integer
        Get
            Return m_Runden
        End Get
        Set(value As Integer)
            m_Runden = value
        End Set
    End Property
    Public Property Meter As Double
        Get
            Return m_Meter
        End Get
        Set(value As Double)
            m_Meter = value
        End Set
    End Property
    Public Property schnellsteZeit As TimeSpan
        Get
            Return m_schnellsteZeit
        End Get
        Set(value As TimeSpan)
            m_schnellsteZeit = value
        End Set
    End Property
    Public Property Gesamtzeit As TimeSpan
        Get
            Return m_Gesamtzeit
        End Get
        Set(value As TimeSpan)
            m_Gesamtzeit = value
        End Set
    End Property
    Public Property Zeitstrafen As TimeSpan
        Get
            Return m_Zeitstrafen
        End Get
        Set(value As TimeSpan)
            m_Zeitstrafen = value
        End Set
    End Property
    ''' <summary>
    ''' Parameters are positional, with four Strings in a row and three TimeSpans in a row. Swapping
    ''' two of the same type compiles without error and silently fills the wrong fields.
    ''' </summary>
    Public Sub New(ByVal p_FahrerID As String, ByVal p_Fahrername As String, ByVal p_FahrzeugID As String, ByVal p_FahrzeugName As String, ByVal p_Runden As Integer, ByVal p_meter As Double, ByVal p_schnellsteZeit As TimeSpan, ByVal p_Gesamtzeit As TimeSpan, ByVal p_Zeitstrafen As TimeSpan)

        Me.m_FahrerID = p_FahrerID
        Me.m_FahrerName = p_Fahrername
        Me.m_FahrzeugID = p_FahrzeugID
        Me.m_FahrzeugName = p_FahrzeugName
        Me.m_Runden = p_Runden
        Me.m_Meter = p_meter
        Me.m_schnellsteZeit = p_schnellsteZeit
        Me.m_Gesamtzeit = p_Gesamtzeit
        Me.m_Zeitstrafen = p_Zeitstrafen

    End Sub
End Class
