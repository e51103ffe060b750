<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Rennende_Metereingabe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Rennende_Metereingabe))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgv_Metereingabe = New System.Windows.Forms.DataGridView()
        Me.col_Spur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Fahrer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Meter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_abbruch = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        CType(Me.dgv_Metereingabe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 18)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(342, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "zusätzliche, gefahrene Meter eingeben:"
        '
        'dgv_Metereingabe
        '
        Me.dgv_Metereingabe.AllowUserToAddRows = False
        Me.dgv_Metereingabe.AllowUserToDeleteRows = False
        Me.dgv_Metereingabe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Metereingabe.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Spur, Me.col_Fahrer, Me.col_Meter})
        Me.dgv_Metereingabe.Location = New System.Drawing.Point(12, 55)
        Me.dgv_Metereingabe.MultiSelect = False
        Me.dgv_Metereingabe.Name = "dgv_Metereingabe"
        Me.dgv_Metereingabe.RowHeadersVisible = False
        Me.dgv_Metereingabe.RowTemplate.Height = 35
        Me.dgv_Metereingabe.ShowCellErrors = False
        Me.dgv_Metereingabe.Size = New System.Drawing.Size(508, 252)
        Me.dgv_Metereingabe.TabIndex = 3
        '
        'col_Spur
        '
        Me.col_Spur.HeaderText = "Spur"
        Me.col_Spur.Name = "col_Spur"
        Me.col_Spur.Width = 80
        '
        'col_Fahrer
        '
        Me.col_Fahrer.HeaderText = "Fahrer"
        Me.col_Fahrer.MaxInputLength = 50
        Me.col_Fahrer.Name = "col_Fahrer"
        Me.col_Fahrer.ReadOnly = True
        Me.col_Fahrer.Width = 300
        '
        'col_Meter
        '
        Me.col_Meter.HeaderText = "Meter"
        Me.col_Meter.MaxInputLength = 10
        Me.col_Meter.Name = "col_Meter"
        Me.col_Meter.Width = 120
        '
        'btn_abbruch
        '
        Me.btn_abbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbruch.Location = New System.Drawing.Point(103, 328)
        Me.btn_abbruch.Name = "btn_abbruch"
        Me.btn_abbruch.Size = New System.Drawing.Size(136, 56)
        Me.btn_abbruch.TabIndex = 4
        Me.btn_abbruch.Text = "abbrechen"
        Me.btn_abbruch.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(271, 328)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(136, 56)
        Me.btn_OK.TabIndex = 5
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'form_Rennende_Metereingabe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_abbruch
        Me.ClientSize = New System.Drawing.Size(534, 432)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.btn_abbruch)
        Me.Controls.Add(Me.dgv_Metereingabe)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_Rennende_Metereingabe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Metereingabe"
        CType(Me.dgv_Metereingabe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgv_Metereingabe As System.Windows.Forms.DataGridView
    Friend WithEvents btn_abbruch As System.Windows.Forms.Button
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents col_Spur As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Fahrer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Meter As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
