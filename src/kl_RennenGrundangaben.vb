''' <summary>
''' Holds the settings of one race setup in 21 fields: counts of Spuren and Sektoren, duration and
''' end conditions, race-type strings, timing values, and tank, Frühstart and Chaos penalty
''' settings. The constructor assigns every field from a positional argument in declaration order.
''' Each property reads or writes its field with no validation or cross-checking. Nothing in the
''' class derives one setting from another, so consistency between related values, such as Endezeit
''' against Ende_Zeit and Ende_Runden, rests with whoever fills the object.
''' </summary>
Public Class kl_RennenGrundangaben
    Private m_Anzahl_Spuren As Integer
    ''' <summary>
    ''' Dauer is a Double and Ende_Zeit an Integer; the class stores both independently and never
    ''' compares them.
    ''' </summary>
    Private m_Dauer As Double
    Private m_Rennart As String
    Private m_Ende_Zeit As Integer         ' Endzielzeit des Rennens
    Private m_Ende_Runden As Integer        ' Endzielrundenzahl des Rennens
    ''' <summary>
    ''' Endezeit (Boolean) differs from Ende_Zeit (Integer) only by the underscore; they are
    ''' separate members, and setting one leaves the other untouched.
    ''' </summary>
    Private m_Endezeit As Boolean
    ''' <summary>
    ''' Rennart2 is independent of Rennart; both accept any string, including Nothing.
    ''' </summary>
    Private m_Rennart2 As String
    ''' <summary>
    ''' Timeout and Sensornachlauf are TimeSpans, unlike the Integer Strafdauer and Chaosstrafzeit
    ''' fields, whose unit this class does not fix.
    ''' </summary>
    Private m_Timeout As TimeSpan
    Private m_Sensornachlauf As TimeSpan
    Private m_Rennauswertung_nach As Integer
    ''' <summary>
    ''' Tank_DurchschnittZeit is Decimal, so it holds base-10 fractions such as 0.1 exactly, unlike
    ''' the Double Dauer.
    ''' </summary>
    Private m_Tank_DurchschnittZeit As Decimal
    ''' <summary>
    ''' Tank_Strafe and Tank_Strafdauer are two plain integers with no link between them; a zero or
    ''' negative value is stored unchanged.
    ''' </summary>
    Private m_Tank_Strafe As Integer
    Private m_Tank_Strafdauer As Integer
    ''' <summary>
    ''' Same pairing as the Tank_ fields: Frühstart_Strafe and Frühstart_Strafdauer are independent
    ''' integers.
    ''' </summary>
    Private m_Frühstart_Strafe As Integer
    Private m_Frühstart_Strafdauer As Integer
    Private m_Tank_Füllrate As Integer
    ''' <summary>
    ''' Chaosstrafzeit and Chaos_Strafe are two more unrelated integers, declared in the opposite
    ''' order to the Tank_ and Frühstart_ pairs (duration first, then Strafe), which matters for
    ''' positional arguments.
    ''' </summary>
    Private m_Chaosstrafzeit As Integer
    Private m_Chaos_Strafe As Integer
    ''' <summary>
    ''' Füllstandswarnung is an Integer with no range check against any tank value.
    ''' </summary>
    Private m_Füllstandswarnung As Integer
    Private m_Tankverbrauch_TankEIN As Boolean
    ''' <summary>
    ''' Anzahl_Sektoren is not checked against the Count of any kl_Spur.Sektorlänge list, so the two
    ''' can disagree.
    ''' </summary>
    Private m_Anzahl_Sektoren As Integer
    Public Property Anzahl_Spuren As Integer
        Get
            Return m_Anzahl_Spuren
        End Get
        Set(value As Integer)
            m_Anzahl_Spuren = value
        End Set
    End Property
    Public Property Dauer As Double
        Get
            Return m_Dauer
        End Get
        Set(value As Double)
            m_Dauer = value
        End Set
    End Property
    Public Property Rennart As String
        Get
            Return m_Rennart
        End Get
        Set(value As String)
            m_Rennart = value
        End Set
    End Property
    Public Property Ende_Zeit As Integer
        Get
            Return m_Ende_Zeit
        End Get
        Set(value As Integer)
            m_Ende_Zeit = value
        End Set
    End Property
    Public Property Ende_Runden As Integer
        Get
            Return m_Ende_Runden
        End Get
        Set(value As Integer)
            m_Ende_Runden = value
        End Set
    End Property
    Public Property Endezeit As Boolean
        Get
            Return m_Endezeit
        End Get
        Set(value As Boolean)
            m_Endezeit = value
        End Set
    End Property
    Public Property Rennart2 As String
        Get
            Return m_Rennart2
        End Get
        Set(value As String)
            m_Rennart2 = value
        End Set
    End Property
    Public Property Timeout As TimeSpan
        Get
            Return m_Timeout
        End Get
        Set(value As TimeSpan)
            m_Timeout = value
        End Set
    End Property
    Public Property Sensornachlauf As TimeSpan
        Get
            Return m_Sensornachlauf
        End Get
        Set(value As TimeSpan)
            m_Sensornachlauf = value
        End Set
    End Property
    Public Property Rennauswertung_nach As Integer
        Get
            Return m_Rennauswertung_nach
        End Get
        Set(value As Integer)
            m_Rennauswertung_nach = value
        End Set
    End Property
    Public Property Tank_DurchschnittZeit As Decimal
        Get
            Return m_Tank_DurchschnittZeit
        End Get
        Set(value As Decimal)
            m_Tank_DurchschnittZeit = value
        End Set
    End Property
    Public Property Tank_Strafe As Integer
        Get
            Return m_Tank_Strafe
        End Get
        Set(value As Integer)
            m_Tank_Strafe = value
        End Set
    End Property
    Public Property Tank_Strafdauer As Integer
        Get
            Return m_Tank_Strafdauer
        End Get
        Set(value As Integer)
            m_Tank_Strafdauer = value
        End Set
    End Property
    Public Property Frühstart_Strafe As Integer
        Get
            Return m_Frühstart_Strafe
        End Get
        Set(value As Integer)
            m_Frühstart_Strafe = value
        End Set
    End Property
    Public Property Frühstart_Strafdauer As Integer
        Get
            Return m_Frühstart_Strafdauer
        End Get
        Set(value As Integer)
            m_Frühstart_Strafdauer = value
        End Set
    End Property
    Public Property Tank_Füllrate As Integer
        Get
            Return m_Tank_Füllrate
        End Get
        Set(value As Integer)
            m_Tank_Füllrate = value
        End Set
    End Property
    Public Property Chaosstrafzeit As Integer
        Get
            Return m_Chaosstrafzeit
        End Get
        Set(value As Integer)
            m_Chaosstrafzeit = value
        End Set
    End Property
    Public Property Chaos_Strafe As Integer
        Get
            Return m_Chaos_Strafe
        End Get
        Set(value As Integer)
            m_Chaos_Strafe = value
        End Set
    End Property
    Public Property Füllstandswarnung As Integer
        Get
            Return m_Füllstandswarnung
        End Get
        Set(value As Integer)
            m_Füllstandswarnung = value
        End Set
    End Property
    Public Property Tankverbrauch_TankEIN As Boolean
        Get
            Return m_Tankverbrauch_TankEIN
        End Get
        Set(value As Boolean)
            m_Tankverbrauch_TankEIN = value
        End Set
    End Property
    Public Property Anzahl_Sektoren As Integer
        Get
            Return m_Anzahl_Sektoren
        End Get
        Set(value As Integer)
            m_Anzahl_Sektoren = value
        End Set
    End Property
    ''' <summary>
    ''' This constructor takes twenty-one positional parameters with long runs of the same type,
    ''' e.g. eight Integers from p_Tank_Strafe to p_Füllstandswarnung. A swapped argument compiles
    ''' and silently lands in the wrong field, so calls must follow this exact order.
    ''' </summary>
    Public Sub New(ByVal p_Anzahl_Spuren As Integer, ByVal p_Dauer As Double, ByVal p_Rennart As String, ByVal p_Ende_Zeit As Integer, ByVal p_Ende_Runden As Integer, ByVal p_Endezeit As Boolean, ByVal p_Rennart2 As String, ByVal p_Timeout As TimeSpan, ByVal p_Sensornachlauf As TimeSpan, ByVal p_Rennauswertung_nach As Integer, ByVal p_Tank_DurchschnittZeit As Decimal, ByVal p_Tank_Strafe As Integer, ByVal p_Tank_Strafdauer As Integer, ByVal p_Frühstart_Strafe As Integer, ByVal p_Frühstart_Strafdauer As Integer, ByVal p_Tank_Füllrate As Integer, ByVal p_Chaosstrafzeit As Integer, ByVal p_Chaos_Strafe As Integer, ByVal p_Füllstandswarnung As Integer, ByVal p_Tankverbrauch_TankEIN As Boolean, ByVal p_Anzahl_Sektoren As Integer)

        Me.m_Anzahl_Spuren = p_Anzahl_Spuren
        Me.m_Dauer = p_Dauer
        Me.m_Rennart = p_Rennart
        Me.m_Ende_Zeit = p_Ende_Zeit
        Me.m_Ende_Runden = p_Ende_Runden
        Me.m_Endezeit = p_Endezeit
        Me.m_Rennart2 = p_Rennart2
        Me.m_Timeout = p_Timeout
        Me.m_Sensornachlauf = p_Sensornachlauf
        Me.m_Rennauswertung_nach = p_Rennauswertung_nach
        Me.m_Tank_DurchschnittZeit = p_Tank_DurchschnittZeit
        Me.m_Tank_Strafe = p_Tank_Strafe
        Me.m_Tank_Strafdauer = p_Tank_Strafdauer
        Me.m_Frühstart_Strafe = p_Frühstart_Strafe
        Me.m_Frühstart_Strafdauer = p_Frühstart_Strafdauer
        Me.m_Tank_Füllrate = p_Tank_Füllrate
        Me.m_Chaosstrafzeit = p_Chaosstrafzeit
        Me.m_Chaos_Strafe = p_Chaos_Strafe
        Me.m_Füllstandswarnung = p_Füllstandswarnung
        Me.m_Tankverbrauch_TankEIN = p_Tankverbrauch_TankEIN
        Me.m_Anzahl_Sektoren = p_Anzahl_Sektoren

    End Sub
End Class
