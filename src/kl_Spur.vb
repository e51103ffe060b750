''' <summary>
''' Describes one kl_Spur: its integer ID, whether it is Aktiv, two colours, a Länge, its list of
''' kl_Bestzeiten and a list of Sektorlänge values. The constructor stores every argument, keeping
''' the two list references as passed, and the properties read or replace each field.
''' </summary>
Public Class kl_Spur
    Private m_ID As Integer
    Private m_Aktiv As Boolean
    Private m_Farbe As Color
    Private m_Schriftfarbe As Color
    ''' <summary>
    ''' Länge is a String, not a number, so any text is accepted and arithmetic on it needs a
    ''' conversion first.
    ''' </summary>
    Private m_Länge As String
    Private m_Bestzeit As List(Of kl_Bestzeiten)
    ''' <summary>
    ''' Sektorlänge holds Doubles in list order; nothing fixes its Count or requires positive
    ''' entries.
    ''' </summary>
    Private m_Sektorlänge As List(Of Double)
    Public Property ID As Integer
        Get
            Return m_ID
        End Get
        Set(value As Integer)
            m_ID = value
        End Set
    End Property
    Public Property Aktiv As Boolean
        Get
            Return m_Aktiv
        End Get
        Set(value As Boolean)
            m_Aktiv = value
        End Set
    End Property
    Public Property Farbe As Color
        Get
            Return m_Farbe
        End Get
        Set(value As Color)
            m_Farbe = value
        End Set
    End Property
    Public Property Schriftfarbe As Color
        Get
            Return m_Schriftfarbe
        End Get
        Set(value As Color)
            m_Schriftfarbe = value
        End Set
    End Property
    Public Property Länge As String
        Get
            Return m_Länge
        End Get
        Set(value As String)
            m_Länge = value
        End Set
    End Property
    Public Property Bestzeit As List(Of kl_Bestzeiten)
        Get
            Return m_Bestzeit
        End Get
        Set(value As List(Of kl_Bestzeiten))
            m_Bestzeit = value
        End Set
    End Property
    Public Property Sektorlänge As List(Of Double)
        Get
            Return m_Sektorlänge
        End Get
        Set(value As List(Of Double))
            m_Sektorlänge = value
        End Set
    End Property
    Public Sub New(ByVal p_ID As Integer, ByVal p_Aktiv As Boolean, ByVal p_Farbe As Color, ByVal p_Schriftfarbe As Color, ByVal p_Länge As String, ByVal p_Bestzeit As List(Of kl_Bestzeiten), ByVal p_Sektorlänge As List(Of Double))
        m_ID = p_ID
        m_Aktiv = p_Aktiv
        m_Farbe = p_Farbe
        m_Schriftfarbe = p_Schriftfarbe
        m_Länge = p_Länge
        ' Both lists are kept by reference, so an Add through the caller's variable also shows up
        ' in this kl_Spur. Passing Nothing leaves the property Nothing.
        m_Bestzeit = p_Bestzeit
        m_Sektorlänge = p_Sektorlänge
    End Sub
End Class
