<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Treiberinstaller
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_Treiberinstaller))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_schließen = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn_digital = New System.Windows.Forms.Button()
        Me.btn_analog = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.GerätemanagerÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsVersionAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lsv_Treiberliste = New System.Windows.Forms.ListView()
        Me.Nummer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Treibername = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Treiberversion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.WinVersion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Treiberpfad = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Autoinstall = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lbl_Überschrift = New System.Windows.Forms.Label()
        Me.btn_installieren = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.btn_schließen)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.btn_digital)
        Me.Panel1.Controls.Add(Me.btn_analog)
        Me.Panel1.Location = New System.Drawing.Point(0, -2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 642)
        Me.Panel1.TabIndex = 0
        '
        'btn_schließen
        '
        Me.btn_schließen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_schließen.Location = New System.Drawing.Point(31, 546)
        Me.btn_schließen.Name = "btn_schließen"
        Me.btn_schließen.Size = New System.Drawing.Size(176, 52)
        Me.btn_schließen.TabIndex = 50
        Me.btn_schließen.Text = "schließen"
        Me.btn_schließen.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.ErrorImage = CType(resources.GetObject("PictureBox1.ErrorImage"), System.Drawing.Image)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(209, 134)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 49
        Me.PictureBox1.TabStop = False
        '
        'btn_digital
        '
        Me.btn_digital.Location = New System.Drawing.Point(31, 371)
        Me.btn_digital.Name = "btn_digital"
        Me.btn_digital.Size = New System.Drawing.Size(176, 52)
        Me.btn_digital.TabIndex = 1
        Me.btn_digital.Text = "digital"
        Me.btn_digital.UseVisualStyleBackColor = True
        '
        'btn_analog
        '
        Me.btn_analog.Location = New System.Drawing.Point(31, 299)
        Me.btn_analog.Name = "btn_analog"
        Me.btn_analog.Size = New System.Drawing.Size(176, 52)
        Me.btn_analog.TabIndex = 0
        Me.btn_analog.Text = "analog"
        Me.btn_analog.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.MenuStrip1)
        Me.Panel2.Controls.Add(Me.lsv_Treiberliste)
        Me.Panel2.Location = New System.Drawing.Point(260, 59)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(737, 470)
        Me.Panel2.TabIndex = 4
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GerätemanagerÖffnenToolStripMenuItem, Me.WindowsVersionAnzeigenToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(737, 33)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'GerätemanagerÖffnenToolStripMenuItem
        '
        Me.GerätemanagerÖffnenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GerätemanagerÖffnenToolStripMenuItem.Name = "GerätemanagerÖffnenToolStripMenuItem"
        Me.GerätemanagerÖffnenToolStripMenuItem.Size = New System.Drawing.Size(215, 29)
        Me.GerätemanagerÖffnenToolStripMenuItem.Text = "Gerätemanager öffnen"
        '
        'WindowsVersionAnzeigenToolStripMenuItem
        '
        Me.WindowsVersionAnzeigenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowsVersionAnzeigenToolStripMenuItem.Name = "WindowsVersionAnzeigenToolStripMenuItem"
        Me.WindowsVersionAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(255, 29)
        Me.WindowsVersionAnzeigenToolStripMenuItem.Text = "Windows-Version anzeigen"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(63, 29)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'lsv_Treiberliste
        '
        Me.lsv_Treiberliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Nummer, Me.Treibername, Me.Treiberversion, Me.WinVersion, Me.Treiberpfad, Me.Autoinstall})
        Me.lsv_Treiberliste.FullRowSelect = True
        Me.lsv_Treiberliste.GridLines = True
        Me.lsv_Treiberliste.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsv_Treiberliste.HideSelection = False
        Me.lsv_Treiberliste.Location = New System.Drawing.Point(19, 57)
        Me.lsv_Treiberliste.MultiSelect = False
        Me.lsv_Treiberliste.Name = "lsv_Treiberliste"
        Me.lsv_Treiberliste.Size = New System.Drawing.Size(686, 400)
        Me.lsv_Treiberliste.TabIndex = 4
        Me.lsv_Treiberliste.UseCompatibleStateImageBehavior = False
        Me.lsv_Treiberliste.View = System.Windows.Forms.View.Details
        '
        'Nummer
        '
        Me.Nummer.Text = "#"
        Me.Nummer.Width = 25
        '
        'Treibername
        '
        Me.Treibername.Text = "Treibername"
        Me.Treibername.Width = 350
        '
        'Treiberversion
        '
        Me.Treiberversion.DisplayIndex = 3
        Me.Treiberversion.Text = "Treiberversion"
        Me.Treiberversion.Width = 150
        '
        'WinVersion
        '
        Me.WinVersion.DisplayIndex = 2
        Me.WinVersion.Text = "Windows"
        Me.WinVersion.Width = 150
        '
        'Treiberpfad
        '
        Me.Treiberpfad.Text = "Treiberpfad"
        Me.Treiberpfad.Width = 0
        '
        'Autoinstall
        '
        Me.Autoinstall.Text = "Autoinstall"
        Me.Autoinstall.Width = 0
        '
        'lbl_Überschrift
        '
        Me.lbl_Überschrift.AutoSize = True
        Me.lbl_Überschrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Überschrift.Location = New System.Drawing.Point(275, 12)
        Me.lbl_Überschrift.Name = "lbl_Überschrift"
        Me.lbl_Überschrift.Size = New System.Drawing.Size(555, 24)
        Me.lbl_Überschrift.TabIndex = 5
        Me.lbl_Überschrift.Text = "Treiber für analoge Rennbahnen mit AT-USB Zeitmessung"
        '
        'btn_installieren
        '
        Me.btn_installieren.Location = New System.Drawing.Point(279, 544)
        Me.btn_installieren.Name = "btn_installieren"
        Me.btn_installieren.Size = New System.Drawing.Size(685, 52)
        Me.btn_installieren.TabIndex = 6
        Me.btn_installieren.Text = "ausgewählten Treiber installieren"
        Me.btn_installieren.UseVisualStyleBackColor = True
        '
        'form_Treiberinstaller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_schließen
        Me.ClientSize = New System.Drawing.Size(1009, 638)
        Me.Controls.Add(Me.btn_installieren)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lbl_Überschrift)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_Treiberinstaller"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Light & Time Treiberinstaller"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_digital As System.Windows.Forms.Button
    Friend WithEvents btn_analog As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_schließen As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GerätemanagerÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsVersionAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lsv_Treiberliste As System.Windows.Forms.ListView
    Friend WithEvents lbl_Überschrift As System.Windows.Forms.Label
    Friend WithEvents Nummer As System.Windows.Forms.ColumnHeader
    Friend WithEvents Treibername As System.Windows.Forms.ColumnHeader
    Friend WithEvents Treiberversion As System.Windows.Forms.ColumnHeader
    Friend WithEvents WinVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents Treiberpfad As System.Windows.Forms.ColumnHeader
    Friend WithEvents Autoinstall As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_installieren As System.Windows.Forms.Button
End Class
