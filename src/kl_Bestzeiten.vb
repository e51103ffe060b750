''' <summary>
''' Holds one kl_Bestzeiten record: a TimeSpan Zeit, two name strings, an integer Spurnummer and a
''' Datum string. The constructor sets all of them at once, and each can be replaced through its
''' property.
''' </summary>
Public Class kl_Bestzeiten
    Private m_Zeit As TimeSpan
    Private m_Fahrername As String
    Private m_Fahrzeugname As String
    ''' <summary>
    ''' Nothing ties Spurnummer to the Spur of a kl_Bestzeitanzeige that holds this record, so the
    ''' two can differ.
    ''' </summary>
    Private m_Spurnummer As Integer
    ''' <summary>
    ''' Datum is kept as text, so it is never parsed or checked as a date here, and ordering by it
    ''' follows string order.
    ''' </summary>
    Private m_Datum As String
    Public Property Zeit As TimeSpan
        Get
            Return m_Zeit
        End Get
        Set(value As TimeSpan)
            m_Zeit = value
        End Set
    End Property
    Public Property Fahrername As String
        Get
            Return m_Fahrername
        End Get
        Set(value As String)
            m_Fahrername = value
        End Set
    End Property
    Public Property Fahrzeugname As String
        Get
            Return m_Fahrzeugname
        End Get
        Set(value As String)
            m_Fahrzeugname = value
        End Set
    End Property
    Public Property Spurnummer As Integer
        Get
            Return m_Spurnummer
        End Get
        Set(value As Integer)
            m_Spurnummer = value
        End Set
    End Property
    Public Property Datum As String
        Get
            Return m_Datum
        End Get
        Set(value As String)
            m_Datum = value
        End Set
    End Property
    Public Sub New(ByVal p_Zeit As TimeSpan, ByVal p_Fahrername As String, ByVal p_Fahrzeugname As String, ByVal p_Spurnummer As Integer, ByVal p_Datum As String)
        m_Zeit = p_Zeit
        m_Fahrername = p_Fahrername
        m_Fahrzeugname = p_Fahrzeugname
        m_Spurnummer = p_Spurnummer
        m_Datum = p_Datum
    End Sub
End Class
