<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Bestzeiten_Detailansicht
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Bestzeiten_Detailansicht))
        Me.lbl_Überschrift = New System.Windows.Forms.Label()
        Me.cbo_Spurwahl = New System.Windows.Forms.ComboBox()
        Me.lbl_Spurwahl = New System.Windows.Forms.Label()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_abbrechen = New System.Windows.Forms.Button()
        Me.lsv_Detailansicht = New System.Windows.Forms.ListView()
        Me.clm_Fahrername = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clm_Fahrzeug = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clm_Spur = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clm_Zeit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clm_Datum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btn_löschen = New System.Windows.Forms.Button()
        Me.btn_alleLöschen = New System.Windows.Forms.Button()
        Me.btn_bearbeiten = New System.Windows.Forms.Button()
        Me.btn_wiederherstellen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Überschrift
        '
        Me.lbl_Überschrift.AutoSize = True
        Me.lbl_Überschrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Überschrift.Location = New System.Drawing.Point(34, 34)
        Me.lbl_Überschrift.Name = "lbl_Überschrift"
        Me.lbl_Überschrift.Size = New System.Drawing.Size(270, 24)
        Me.lbl_Überschrift.TabIndex = 2
        Me.lbl_Überschrift.Text = "Streckenrekorde bearbeiten"
        '
        'cbo_Spurwahl
        '
        Me.cbo_Spurwahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Spurwahl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbo_Spurwahl.FormattingEnabled = True
        Me.cbo_Spurwahl.Items.AddRange(New Object() {"Spur 1", "Spur 2", "Spur 3", "Spur 4", "Spur 5", "Spur 6"})
        Me.cbo_Spurwahl.Location = New System.Drawing.Point(1050, 26)
        Me.cbo_Spurwahl.Name = "cbo_Spurwahl"
        Me.cbo_Spurwahl.Size = New System.Drawing.Size(116, 32)
        Me.cbo_Spurwahl.TabIndex = 3
        '
        'lbl_Spurwahl
        '
        Me.lbl_Spurwahl.AutoSize = True
        Me.lbl_Spurwahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Spurwahl.Location = New System.Drawing.Point(860, 29)
        Me.lbl_Spurwahl.Name = "lbl_Spurwahl"
        Me.lbl_Spurwahl.Size = New System.Drawing.Size(166, 24)
        Me.lbl_Spurwahl.TabIndex = 4
        Me.lbl_Spurwahl.Text = "Spur auswählen:"
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(993, 757)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(185, 56)
        Me.btn_OK.TabIndex = 16
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbrechen.Location = New System.Drawing.Point(802, 757)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(185, 56)
        Me.btn_abbrechen.TabIndex = 15
        Me.btn_abbrechen.Text = "abbrechen"
        Me.btn_abbrechen.UseVisualStyleBackColor = True
        '
        'lsv_Detailansicht
        '
        Me.lsv_Detailansicht.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clm_Fahrername, Me.clm_Fahrzeug, Me.clm_Spur, Me.clm_Zeit, Me.clm_Datum})
        Me.lsv_Detailansicht.FullRowSelect = True
        Me.lsv_Detailansicht.GridLines = True
        Me.lsv_Detailansicht.HideSelection = False
        Me.lsv_Detailansicht.Location = New System.Drawing.Point(63, 100)
        Me.lsv_Detailansicht.Name = "lsv_Detailansicht"
        Me.lsv_Detailansicht.Size = New System.Drawing.Size(1102, 605)
        Me.lsv_Detailansicht.TabIndex = 1
        Me.lsv_Detailansicht.UseCompatibleStateImageBehavior = False
        Me.lsv_Detailansicht.View = System.Windows.Forms.View.Details
        '
        'clm_Fahrername
        '
        Me.clm_Fahrername.Text = "Fahrer"
        Me.clm_Fahrername.Width = 300
        '
        'clm_Fahrzeug
        '
        Me.clm_Fahrzeug.Text = "Fahrzeug"
        Me.clm_Fahrzeug.Width = 300
        '
        'clm_Spur
        '
        Me.clm_Spur.Text = "Spur"
        Me.clm_Spur.Width = 72
        '
        'clm_Zeit
        '
        Me.clm_Zeit.Text = "Zeit"
        Me.clm_Zeit.Width = 200
        '
        'clm_Datum
        '
        Me.clm_Datum.Text = "Datum"
        Me.clm_Datum.Width = 200
        '
        'btn_löschen
        '
        Me.btn_löschen.Location = New System.Drawing.Point(229, 757)
        Me.btn_löschen.Name = "btn_löschen"
        Me.btn_löschen.Size = New System.Drawing.Size(185, 56)
        Me.btn_löschen.TabIndex = 12
        Me.btn_löschen.Text = "löschen"
        Me.btn_löschen.UseVisualStyleBackColor = True
        '
        'btn_alleLöschen
        '
        Me.btn_alleLöschen.Location = New System.Drawing.Point(420, 757)
        Me.btn_alleLöschen.Name = "btn_alleLöschen"
        Me.btn_alleLöschen.Size = New System.Drawing.Size(185, 56)
        Me.btn_alleLöschen.TabIndex = 13
        Me.btn_alleLöschen.Text = "alle löschen"
        Me.btn_alleLöschen.UseVisualStyleBackColor = True
        '
        'btn_bearbeiten
        '
        Me.btn_bearbeiten.Location = New System.Drawing.Point(38, 757)
        Me.btn_bearbeiten.Name = "btn_bearbeiten"
        Me.btn_bearbeiten.Size = New System.Drawing.Size(185, 56)
        Me.btn_bearbeiten.TabIndex = 10
        Me.btn_bearbeiten.Text = "bearbeiten"
        Me.btn_bearbeiten.UseVisualStyleBackColor = True
        '
        'btn_wiederherstellen
        '
        Me.btn_wiederherstellen.Location = New System.Drawing.Point(611, 757)
        Me.btn_wiederherstellen.Name = "btn_wiederherstellen"
        Me.btn_wiederherstellen.Size = New System.Drawing.Size(185, 56)
        Me.btn_wiederherstellen.TabIndex = 14
        Me.btn_wiederherstellen.Text = "wiederherstellen"
        Me.btn_wiederherstellen.UseVisualStyleBackColor = True
        '
        'form_Bestzeiten_Detailansicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_abbrechen
        Me.ClientSize = New System.Drawing.Size(1261, 876)
        Me.Controls.Add(Me.btn_wiederherstellen)
        Me.Controls.Add(Me.btn_bearbeiten)
        Me.Controls.Add(Me.btn_alleLöschen)
        Me.Controls.Add(Me.btn_löschen)
        Me.Controls.Add(Me.lsv_Detailansicht)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.lbl_Spurwahl)
        Me.Controls.Add(Me.cbo_Spurwahl)
        Me.Controls.Add(Me.lbl_Überschrift)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_Bestzeiten_Detailansicht"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bestzeiten und Rekorde - Detailansicht"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Überschrift As Label
    Friend WithEvents cbo_Spurwahl As ComboBox
    Friend WithEvents lbl_Spurwahl As Label
    Friend WithEvents btn_OK As Button
    Friend WithEvents btn_abbrechen As Button
    Friend WithEvents lsv_Detailansicht As ListView
    Friend WithEvents clm_Fahrername As ColumnHeader
    Friend WithEvents clm_Fahrzeug As ColumnHeader
    Friend WithEvents clm_Spur As ColumnHeader
    Friend WithEvents clm_Zeit As ColumnHeader
    Friend WithEvents clm_Datum As ColumnHeader
    Friend WithEvents btn_löschen As Button
    Friend WithEvents btn_alleLöschen As Button
    Friend WithEvents btn_bearbeiten As Button
    Friend WithEvents btn_wiederherstellen As Button
End Class
