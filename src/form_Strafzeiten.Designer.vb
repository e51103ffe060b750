<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Strafzeiten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Strafzeiten))
        Me.grp_ChaosStrafzeiten = New System.Windows.Forms.GroupBox()
        Me.btn_Strafzeiten_aus = New System.Windows.Forms.Button()
        Me.lbl_Strafzeit = New System.Windows.Forms.Label()
        Me.txt_Chaosstrafzeit = New System.Windows.Forms.TextBox()
        Me.chk_Fahrer6 = New System.Windows.Forms.CheckBox()
        Me.chk_Fahrer5 = New System.Windows.Forms.CheckBox()
        Me.chk_Fahrer4 = New System.Windows.Forms.CheckBox()
        Me.chk_Fahrer3 = New System.Windows.Forms.CheckBox()
        Me.chk_Fahrer2 = New System.Windows.Forms.CheckBox()
        Me.chk_Fahrer1 = New System.Windows.Forms.CheckBox()
        Me.grp_ChaosStrafzeiten.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_ChaosStrafzeiten
        '
        Me.grp_ChaosStrafzeiten.BackColor = System.Drawing.SystemColors.Control
        Me.grp_ChaosStrafzeiten.Controls.Add(Me.btn_Strafzeiten_aus)
        Me.grp_ChaosStrafzeiten.Controls.Add(Me.lbl_Strafzeit)
        Me.grp_ChaosStrafzeiten.Controls.Add(Me.txt_Chaosstrafzeit)
        Me.grp_ChaosStrafzeiten.Controls.Add(Me.chk_Fahrer6)
        Me.grp_ChaosStrafzeiten.Controls.Add(Me.chk_Fahrer5)
        Me.grp_ChaosStrafzeiten.Controls.Add(Me.chk_Fahrer4)
        Me.grp_ChaosStrafzeiten.Controls.Add(Me.chk_Fahrer3)
        Me.grp_ChaosStrafzeiten.Controls.Add(Me.chk_Fahrer2)
        Me.grp_ChaosStrafzeiten.Controls.Add(Me.chk_Fahrer1)
        Me.grp_ChaosStrafzeiten.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_ChaosStrafzeiten.Location = New System.Drawing.Point(12, 8)
        Me.grp_ChaosStrafzeiten.Name = "grp_ChaosStrafzeiten"
        Me.grp_ChaosStrafzeiten.Size = New System.Drawing.Size(435, 493)
        Me.grp_ChaosStrafzeiten.TabIndex = 18
        Me.grp_ChaosStrafzeiten.TabStop = False
        Me.grp_ChaosStrafzeiten.Text = "Chaosunterbrechung - Strafzeiten"
        '
        'btn_Strafzeiten_aus
        '
        Me.btn_Strafzeiten_aus.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Strafzeiten_aus.Location = New System.Drawing.Point(24, 435)
        Me.btn_Strafzeiten_aus.Name = "btn_Strafzeiten_aus"
        Me.btn_Strafzeiten_aus.Size = New System.Drawing.Size(379, 45)
        Me.btn_Strafzeiten_aus.TabIndex = 8
        Me.btn_Strafzeiten_aus.Text = "Strafzeiten schließen"
        Me.btn_Strafzeiten_aus.UseVisualStyleBackColor = True
        '
        'lbl_Strafzeit
        '
        Me.lbl_Strafzeit.AutoSize = True
        Me.lbl_Strafzeit.Location = New System.Drawing.Point(129, 389)
        Me.lbl_Strafzeit.Name = "lbl_Strafzeit"
        Me.lbl_Strafzeit.Size = New System.Drawing.Size(232, 29)
        Me.lbl_Strafzeit.TabIndex = 7
        Me.lbl_Strafzeit.Text = "Sekunden Strafzeit"
        '
        'txt_Chaosstrafzeit
        '
        Me.txt_Chaosstrafzeit.Location = New System.Drawing.Point(35, 386)
        Me.txt_Chaosstrafzeit.MaxLength = 5
        Me.txt_Chaosstrafzeit.Name = "txt_Chaosstrafzeit"
        Me.txt_Chaosstrafzeit.Size = New System.Drawing.Size(73, 35)
        Me.txt_Chaosstrafzeit.TabIndex = 6
        Me.txt_Chaosstrafzeit.Text = "X"
        '
        'chk_Fahrer6
        '
        Me.chk_Fahrer6.AutoSize = True
        Me.chk_Fahrer6.Location = New System.Drawing.Point(66, 330)
        Me.chk_Fahrer6.Name = "chk_Fahrer6"
        Me.chk_Fahrer6.Size = New System.Drawing.Size(177, 33)
        Me.chk_Fahrer6.TabIndex = 5
        Me.chk_Fahrer6.Text = "chk_Fahrer6"
        Me.chk_Fahrer6.UseVisualStyleBackColor = True
        Me.chk_Fahrer6.Visible = False
        '
        'chk_Fahrer5
        '
        Me.chk_Fahrer5.AutoSize = True
        Me.chk_Fahrer5.Location = New System.Drawing.Point(66, 276)
        Me.chk_Fahrer5.Name = "chk_Fahrer5"
        Me.chk_Fahrer5.Size = New System.Drawing.Size(177, 33)
        Me.chk_Fahrer5.TabIndex = 4
        Me.chk_Fahrer5.Text = "chk_Fahrer5"
        Me.chk_Fahrer5.UseVisualStyleBackColor = True
        Me.chk_Fahrer5.Visible = False
        '
        'chk_Fahrer4
        '
        Me.chk_Fahrer4.AutoSize = True
        Me.chk_Fahrer4.Location = New System.Drawing.Point(66, 222)
        Me.chk_Fahrer4.Name = "chk_Fahrer4"
        Me.chk_Fahrer4.Size = New System.Drawing.Size(177, 33)
        Me.chk_Fahrer4.TabIndex = 3
        Me.chk_Fahrer4.Text = "chk_Fahrer4"
        Me.chk_Fahrer4.UseVisualStyleBackColor = True
        Me.chk_Fahrer4.Visible = False
        '
        'chk_Fahrer3
        '
        Me.chk_Fahrer3.AutoSize = True
        Me.chk_Fahrer3.Location = New System.Drawing.Point(66, 168)
        Me.chk_Fahrer3.Name = "chk_Fahrer3"
        Me.chk_Fahrer3.Size = New System.Drawing.Size(177, 33)
        Me.chk_Fahrer3.TabIndex = 2
        Me.chk_Fahrer3.Text = "chk_Fahrer3"
        Me.chk_Fahrer3.UseVisualStyleBackColor = True
        Me.chk_Fahrer3.Visible = False
        '
        'chk_Fahrer2
        '
        Me.chk_Fahrer2.AutoSize = True
        Me.chk_Fahrer2.Location = New System.Drawing.Point(66, 114)
        Me.chk_Fahrer2.Name = "chk_Fahrer2"
        Me.chk_Fahrer2.Size = New System.Drawing.Size(177, 33)
        Me.chk_Fahrer2.TabIndex = 1
        Me.chk_Fahrer2.Text = "chk_Fahrer2"
        Me.chk_Fahrer2.UseVisualStyleBackColor = True
        Me.chk_Fahrer2.Visible = False
        '
        'chk_Fahrer1
        '
        Me.chk_Fahrer1.AutoSize = True
        Me.chk_Fahrer1.Location = New System.Drawing.Point(66, 60)
        Me.chk_Fahrer1.Name = "chk_Fahrer1"
        Me.chk_Fahrer1.Size = New System.Drawing.Size(177, 33)
        Me.chk_Fahrer1.TabIndex = 0
        Me.chk_Fahrer1.Text = "chk_Fahrer1"
        Me.chk_Fahrer1.UseVisualStyleBackColor = True
        Me.chk_Fahrer1.Visible = False
        '
        'form_Strafzeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(14.0!, 29.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(459, 513)
        Me.ControlBox = False
        Me.Controls.Add(Me.grp_ChaosStrafzeiten)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(7)
        Me.Name = "form_Strafzeiten"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Strafzeiten"
        Me.TopMost = True
        Me.grp_ChaosStrafzeiten.ResumeLayout(False)
        Me.grp_ChaosStrafzeiten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grp_ChaosStrafzeiten As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Strafzeiten_aus As System.Windows.Forms.Button
    Friend WithEvents lbl_Strafzeit As System.Windows.Forms.Label
    Friend WithEvents txt_Chaosstrafzeit As System.Windows.Forms.TextBox
    Friend WithEvents chk_Fahrer6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Fahrer5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Fahrer4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Fahrer3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Fahrer2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Fahrer1 As System.Windows.Forms.CheckBox
End Class
