''' <summary>
''' Holds the descriptive and tank-related data of one kl_Fahrzeug: text fields for ID, Name, Typ,
''' Hersteller, Bild and Analog_Digital, and integer fields for the tank and cu_ values. The
''' constructor sets all twelve fields in declaration order, and the properties read and write them
''' without any checks. Because it is a class, every holder of the same instance sees changes made
''' through any one of them.
''' </summary>
Public Class kl_Fahrzeug
    Private m_ID As String
    Private m_Name As String
    Private m_Typ As String
    Private m_Hersteller As String
    Private m_Bild As String
    Private m_Tankvolumen As Integer
    Private m_Verbrauch As Integer
    ''' <summary>
    ''' No rule keeps Füllstand between 0 and Tankvolumen; Füllstand = 120 with Tankvolumen = 100 is
    ''' stored as is.
    ''' </summary>
    Private m_Füllstand As Integer
    ''' <summary>
    ''' Analog_Digital is a free string rather than a Boolean, so any text is accepted and
    ''' comparisons against it are plain string comparisons.
    ''' </summary>
    Private m_Analog_Digital As String
    ''' <summary>
    ''' The cu_ values are separate fields; changing cu_Tankinhalt does not alter Füllstand or
    ''' Tankvolumen, nor the reverse.
    ''' </summary>
    Private m_cu_Tankinhalt As Integer
    Private m_cu_Bremse As Integer
    Private m_cu_Geschwindigkeit As Integer
    Public Property ID As String
        Get
            Return m_ID
        End Get
        Set(value As String)
            m_ID = value
        End Set
    End Property
    Public Property Name As String
        Get
            Return m_Name
        End Get
        Set(value As String)
            m_Name = value
        End Set
    End Property
    Public Property Typ As String
        Get
            Return m_Typ
        End Get
        Set(value As String)
            m_Typ = value
        End Set
    End Property
    Public Property Hersteller As String
        Get
            Return m_Hersteller
        End Get
        Set(value As String)
            m_Hersteller = value
        End Set
    End Property
    Public Property Bild As String
        Get
            Return m_Bild
        End Get
        Set(value As String)
            m_Bild = value
        End Set
    End Property
    Public Property Tankvolumen As Integer
        Get
            Return m_Tankvolumen
        End Get
        Set(value As Integer)
            m_Tankvolumen = value
        End Set
    End Property
    Public Property Verbrauch As Integer
        Get
            Return m_Verbrauch
        End Get
        Set(value As Integer)
            m_Verbrauch = value
        End Set
    End Property
    Public Property Füllstand As Integer
        Get
            Return m_Füllstand
        End Get
        Set(value As Integer)
            m_Füllstand = value
        End Set
    End Property
    Public Property Analog_Digital As String
        Get
            Return m_Analog_Digital
        End Get
        Set(value As String)
            m_Analog_Digital = value
        End Set
    End Property
    Public Property cu_Tankinhalt As Integer
        Get
            Return m_cu_Tankinhalt
        End Get
        Set(value As Integer)
            m_cu_Tankinhalt = value
        End Set
    End Property
    Public Property cu_Bremse As Integer
        Get
            Return m_cu_Bremse
        End Get
        Set(value As Integer)
            m_cu_Bremse = value
        End Set
    End Property
    Public Property cu_Geschwindigkeit As Integer
        Get
            Return m_cu_Geschwindigkeit
        End Get
        Set(value As Integer)
            m_cu_Geschwindigkeit = value
        End Set
    End Property
    ''' <summary>
    ''' The parameter order is five Strings in a row, then three Integers, then one String and three
    ''' more Integers. Mixing up two neighbours of the same type compiles but fills the wrong
    ''' fields.
    ''' </summary>
    Public Sub New(ByVal p_ID As String, ByVal p_Name As String, ByVal p_Typ As String, ByVal p_Hersteller As String, ByVal p_Bild As String, ByVal p_Tankvolumen As Integer, ByVal p_Verbrauch As Integer, ByVal p_Füllstand As Integer, ByVal p_Analog_Digital As String, ByVal p_cu_Tankinhalt As Integer, ByVal p_cu_Bremse As Integer, ByVal p_cu_Geschwindigkeit As Integer)

        m_ID = p_ID
        m_Name = p_Name
        m_Typ = p_Typ
        m_Hersteller = p_Hersteller
        m_Bild = p_Bild
        m_Tankvolumen = p_Tankvolumen
        m_Verbrauch = p_Verbrauch
        m_Füllstand = p_Füllstand
        m_Analog_Digital = p_Analog_Digital
        m_cu_Tankinhalt = p_cu_Tankinhalt
        m_cu_Bremse = p_cu_Bremse
        m_cu_Geschwindigkeit = p_cu_Geschwindigkeit

    End Sub
End Class
