<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_msgAusgabe
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_msgAusgabe))
        Me.lbl_Titel = New System.Windows.Forms.Label()
        Me.btn_ja = New System.Windows.Forms.Button()
        Me.btn_nein = New System.Windows.Forms.Button()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.btn_abbruch = New System.Windows.Forms.Button()
        Me.lbl_text = New System.Windows.Forms.Label()
        Me.pic_Hint = New System.Windows.Forms.PictureBox()
        Me.pic_Question = New System.Windows.Forms.PictureBox()
        Me.pic_Error = New System.Windows.Forms.PictureBox()
        Me.btn_ende_ohne_speichern = New System.Windows.Forms.Button()
        CType(Me.pic_Hint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Question, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Error, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Titel
        '
        Me.lbl_Titel.AutoSize = True
        Me.lbl_Titel.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.lbl_Titel.Location = New System.Drawing.Point(157, 34)
        Me.lbl_Titel.Name = "lbl_Titel"
        Me.lbl_Titel.Size = New System.Drawing.Size(100, 29)
        Me.lbl_Titel.TabIndex = 1
        Me.lbl_Titel.Text = "lbl_Titel"
        '
        'btn_ja
        '
        Me.btn_ja.Location = New System.Drawing.Point(36, 252)
        Me.btn_ja.Name = "btn_ja"
        Me.btn_ja.Size = New System.Drawing.Size(161, 45)
        Me.btn_ja.TabIndex = 2
        Me.btn_ja.Text = "Ja"
        Me.btn_ja.UseVisualStyleBackColor = True
        Me.btn_ja.Visible = False
        '
        'btn_nein
        '
        Me.btn_nein.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_nein.Location = New System.Drawing.Point(215, 252)
        Me.btn_nein.Name = "btn_nein"
        Me.btn_nein.Size = New System.Drawing.Size(161, 45)
        Me.btn_nein.TabIndex = 3
        Me.btn_nein.Text = "Nein"
        Me.btn_nein.UseVisualStyleBackColor = True
        Me.btn_nein.Visible = False
        '
        'btn_ok
        '
        Me.btn_ok.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_ok.Location = New System.Drawing.Point(382, 252)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(161, 45)
        Me.btn_ok.TabIndex = 4
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        Me.btn_ok.Visible = False
        '
        'btn_abbruch
        '
        Me.btn_abbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abbruch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_abbruch.Location = New System.Drawing.Point(560, 252)
        Me.btn_abbruch.Name = "btn_abbruch"
        Me.btn_abbruch.Size = New System.Drawing.Size(161, 45)
        Me.btn_abbruch.TabIndex = 5
        Me.btn_abbruch.Text = "Abbruch"
        Me.btn_abbruch.UseVisualStyleBackColor = True
        Me.btn_abbruch.Visible = False
        '
        'lbl_text
        '
        Me.lbl_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!)
        Me.lbl_text.Location = New System.Drawing.Point(56, 92)
        Me.lbl_text.Name = "lbl_text"
        Me.lbl_text.Size = New System.Drawing.Size(685, 128)
        Me.lbl_text.TabIndex = 6
        Me.lbl_text.Text = "Label1"
        Me.lbl_text.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Hint
        '
        Me.pic_Hint.Image = CType(resources.GetObject("pic_Hint.Image"), System.Drawing.Image)
        Me.pic_Hint.Location = New System.Drawing.Point(62, 22)
        Me.pic_Hint.Name = "pic_Hint"
        Me.pic_Hint.Size = New System.Drawing.Size(56, 52)
        Me.pic_Hint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Hint.TabIndex = 7
        Me.pic_Hint.TabStop = False
        '
        'pic_Question
        '
        Me.pic_Question.Image = CType(resources.GetObject("pic_Question.Image"), System.Drawing.Image)
        Me.pic_Question.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pic_Question.Location = New System.Drawing.Point(62, 22)
        Me.pic_Question.Name = "pic_Question"
        Me.pic_Question.Size = New System.Drawing.Size(56, 52)
        Me.pic_Question.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Question.TabIndex = 8
        Me.pic_Question.TabStop = False
        '
        'pic_Error
        '
        Me.pic_Error.Image = CType(resources.GetObject("pic_Error.Image"), System.Drawing.Image)
        Me.pic_Error.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pic_Error.Location = New System.Drawing.Point(62, 22)
        Me.pic_Error.Name = "pic_Error"
        Me.pic_Error.Size = New System.Drawing.Size(56, 52)
        Me.pic_Error.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Error.TabIndex = 9
        Me.pic_Error.TabStop = False
        '
        'btn_ende_ohne_speichern
        '
        Me.btn_ende_ohne_speichern.Location = New System.Drawing.Point(36, 252)
        Me.btn_ende_ohne_speichern.Name = "btn_ende_ohne_speichern"
        Me.btn_ende_ohne_speichern.Size = New System.Drawing.Size(221, 45)
        Me.btn_ende_ohne_speichern.TabIndex = 10
        Me.btn_ende_ohne_speichern.Text = "Ende ohne Speichern"
        Me.btn_ende_ohne_speichern.UseVisualStyleBackColor = True
        Me.btn_ende_ohne_speichern.Visible = False
        '
        'form_msgAusgabe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.btn_abbruch
        Me.ClientSize = New System.Drawing.Size(765, 348)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_abbruch)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.btn_nein)
        Me.Controls.Add(Me.btn_ja)
        Me.Controls.Add(Me.pic_Error)
        Me.Controls.Add(Me.pic_Question)
        Me.Controls.Add(Me.pic_Hint)
        Me.Controls.Add(Me.lbl_text)
        Me.Controls.Add(Me.lbl_Titel)
        Me.Controls.Add(Me.btn_ende_ohne_speichern)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "form_msgAusgabe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Light & Time"
        Me.TopMost = True
        CType(Me.pic_Hint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Question, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Error, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Titel As Label
    Friend WithEvents btn_ja As Button
    Friend WithEvents btn_nein As Button
    Friend WithEvents btn_ok As Button
    Friend WithEvents btn_abbruch As Button
    Friend WithEvents lbl_text As Label
    Friend WithEvents pic_Hint As PictureBox
    Friend WithEvents pic_Question As PictureBox
    Friend WithEvents pic_Error As PictureBox
    Friend WithEvents btn_ende_ohne_speichern As Button
End Class
