''' <summary>
''' Holds the ID, Name, Bild and Runden of a kl_Fahrer. The constructor sets them together, and each
''' can be replaced through its property with no validation.
''' </summary>
Public Class kl_Fahrer
    Private m_ID As String
    Private m_Name As String
    ''' <summary>
    ''' Bild is only a string; no image is loaded or checked for existence here.
    ''' </summary>
    Private m_Bild As String
    ''' <summary>
    ''' Runden accepts any Integer, negative values included.
    ''' </summary>
    Private m_Runden As Integer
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
    Public Property Bild As String
        Get
            Return m_Bild
        End Get
        Set(value As String)
            m_Bild = value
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
    Public Sub New(ByVal p_ID As String, ByVal p_Name As String, ByVal p_Bild As String, ByVal p_Runden As Integer)

        m_ID = p_ID
        m_Name = p_Name
        m_Bild = p_Bild
        m_Runden = p_Runden

    End Sub
End Class
