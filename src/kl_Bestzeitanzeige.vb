''' <summary>
''' Pairs the integer Spur with a list of kl_Bestzeiten records. Both are set by the constructor and
''' can be replaced through the properties without any checks.
''' </summary>
Public Class kl_Bestzeitanzeige
    Private m_Spur As Integer
    Private m_Bestzeit As List(Of kl_Bestzeiten)
    Public Property Spur As Integer
        Get
            Return m_Spur
        End Get
        Set(value As Integer)
            m_Spur = value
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
    Public Sub New(ByVal p_Spur As Integer, ByVal p_Bestzeit As List(Of kl_Bestzeiten))
        m_Spur = p_Spur
        ' The list reference is kept as passed, so the caller and this object share one list.
        m_Bestzeit = p_Bestzeit
    End Sub
End Class
