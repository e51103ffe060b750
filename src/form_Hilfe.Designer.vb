<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Hilfe
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Hilfe))
        Me.txt_Hilfetext = New System.Windows.Forms.TextBox()
        Me.btn_schließen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txt_Hilfetext
        '
        Me.txt_Hilfetext.Location = New System.Drawing.Point(12, 12)
        Me.txt_Hilfetext.Multiline = True
        Me.txt_Hilfetext.Name = "txt_Hilfetext"
        Me.txt_Hilfetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Hilfetext.Size = New System.Drawing.Size(750, 592)
        Me.txt_Hilfetext.TabIndex = 1
        '
        'btn_schließen
        '
        Me.btn_schließen.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_schließen.Location = New System.Drawing.Point(516, 626)
        Me.btn_schließen.Name = "btn_schließen"
        Me.btn_schließen.Size = New System.Drawing.Size(220, 54)
        Me.btn_schließen.TabIndex = 0
        Me.btn_schließen.Text = "schließen"
        Me.btn_schließen.UseVisualStyleBackColor = True
        '
        'form_Hilfe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(777, 713)
        Me.Controls.Add(Me.btn_schließen)
        Me.Controls.Add(Me.txt_Hilfetext)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "form_Hilfe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hilfefenster"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Hilfetext As TextBox
    Friend WithEvents btn_schließen As Button
End Class
