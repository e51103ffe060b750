' Partial Windows form holding settable Anzahl, Laufnummer, Spuren and runden_zu_ab properties
' with defaults, plus screen-size fields; the constructor builds the designer controls, and
' Dispose frees the component container before the base form.
Partial Public Class form_Auswertung_Detailansicht
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Public lsv_Runden() As ListView = {lsv_Runden1, lsv_Runden2, lsv_Runden3, lsv_Runden4, lsv_Runden5, lsv_Runden6}

    'nur als Dummy angelegt und noch nicht gebraucht!
    Dim zwischenzeiten As Boolean = False


    ''' <summary>
    ''' Width and height are read once, when this instance's fields initialise, from the bounds of
    ''' the screen containing the form.
    ''' </summary>
    Dim bildschirmbreite As Double = Screen.FromControl(Me).Bounds.Width
    Dim bildschirmhöhe As Double = Screen.FromControl(Me).Bounds.Height

    Public Property Anzahl As Integer = 0
    Public Property Laufnummer As Integer = 0
    Public Property Spuren As String = "XX"
    Public Property runden_zu_ab As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is released only on an explicit Dispose call, and the Finally still
            ' disposes the base form if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
