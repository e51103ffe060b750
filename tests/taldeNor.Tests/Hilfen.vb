Imports System.Threading
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared helpers of the tests: the program's default form instances, answering a modal dialog
''' from a timer, and a fresh data folder.
''' </summary>
Module Hilfen

    Public ReadOnly Property Formulare As taldeNor.My.MyProject.MyForms
        Get
            Return taldeNor.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs aktion while a 50 ms timer calls tick, paused during each call, until tick returns True.</summary>
    Private Sub MitUhr(aktion As Action, tick As Func(Of Boolean))
        Dim uhr As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler uhr.Tick, Sub()
                                 uhr.Stop()
                                 If Not tick() Then uhr.Start()
                             End Sub
        uhr.Start()
        Try
            aktion()
        Finally
            uhr.Stop()
            uhr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs aktion; while it runs, the first open form of type T is handed to antwort (which
    ''' presses a button or closes it). Modal dialogs so never hang a test.
    ''' </summary>
    Public Sub MitAntwort(Of T As Form)(aktion As Action, antwort As Action(Of T))
        MitUhr(aktion, Function()
                           Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible)
                           If f Is Nothing Then Return False
                           antwort(f)
                           Return True
                       End Function)
    End Sub

    ''' <summary>Answers every message box with OK (or the given button) while aktion runs.</summary>
    Public Sub MeldungenBestätigen(aktion As Action, Optional knopf As String = "btn_ok")
        MitUhr(aktion, Function()
                           Dim f As form_msgAusgabe = Application.OpenForms.OfType(Of form_msgAusgabe).FirstOrDefault(Function(x) x.Visible)
                           If f Is Nothing Then Return False
                           Dim b As Button = DirectCast(f.Controls.Find(knopf, True).FirstOrDefault(), Button)
                           If b IsNot Nothing AndAlso b.Visible Then b.PerformClick() Else f.Close()
                           Return False
                       End Function)
    End Sub

    ''' <summary>Starts Form1 as a first start does and finishes the setup wizard, after wahl where given.</summary>
    Public Sub Erster_Start(Optional wahl As Action(Of form_erster_Programmstart) = Nothing)
        Programmstart = True
        MitAntwort(Of form_erster_Programmstart)(
            Sub()
                Formulare.Form1.Show()
                Warten(Function() Not Programmstart)
            End Sub,
            Sub(f)
                If wahl IsNot Nothing Then wahl(f)
                f.btn_Fertig.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Lets the program's timers run until bis holds, at most the given seconds.</summary>
    Public Sub Warten(bis As Func(Of Boolean), Optional sekunden As Integer = 20)
        Dim ende As Date = Date.Now.AddSeconds(sekunden)
        Do Until bis() OrElse Date.Now > ende
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Calls a form's own (also private) handler or timer tick by name.</summary>
    Public Function Aufruf(ziel As Object, name As String, ParamArray werte() As Object) As Object
        Try
            Return ziel.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(ziel, werte)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Presses "Lauf starten" on the race screen and runs its start lights to green.</summary>
    Public Sub Start_bis_Grün(r As form_Rennbildschirm)
        r.btn_Lauf_starten.PerformClick()
        For Each t In {"tmr_Ampel_R1_Tick", "tmr_Ampel_R2_Tick", "tmr_Ampel_R3_Tick", "tmr_Ampel_R4_Tick", "tmr_Ampel_R5_Tick", "tmr_Ampel_Grün_Tick", "tmr_Ampel_aus_Tick"}
            Aufruf(r, t, Nothing, EventArgs.Empty)
        Next
    End Sub

    ''' <summary>Confirms the file dialog that aktion opens with the given file name typed in.</summary>
    Public Sub Datei_öffnen(aktion As Action, datei As String)
        Dateidialog_beantworten(aktion, "Open", datei)
    End Sub

    ''' <summary>Clicks knopf ("Open" or "Save") in the file dialog that aktion opens, with datei typed in unless it is Nothing (its own timer: a timer does not tick inside its own handler).</summary>
    Public Sub Dateidialog_beantworten(aktion As Action, knopf As String, Optional datei As String = Nothing)
        Dim uhr2 As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler uhr2.Tick, Sub()
                                  For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                      If f.Visible AndAlso f.GetType().Name = "DialogForm" Then
                                          uhr2.Stop()
                                          ' Mono's file dialog lists its folder on a worker thread; a file name typed and
                                          ' opened before that ends hangs the program, so it gets a second first.
                                          If datei IsNot Nothing Then Warten(Function() False, 1)
                                          Dim alle = f.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(c.Controls.Cast(Of Control))).ToList()
                                          If datei IsNot Nothing Then alle.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = datei
                                          alle.OfType(Of Button)().First(Function(b) b.Text.Contains(knopf)).PerformClick()
                                      End If
                                  Next
                              End Sub
        uhr2.Start()
        Try
            aktion()
        Finally
            uhr2.Dispose()
        End Try
    End Sub

    Public Function NeuerOrdner() As String
        Dim pfad As String = Path.Combine(Path.GetTempPath(), "taldeNor-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(pfad)
        Return pfad
    End Function
End Module
