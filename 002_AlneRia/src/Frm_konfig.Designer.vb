<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_konfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_konfig))
        Me.ComboBox_Bildschirm = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.TextBox_obenlinks = New System.Windows.Forms.TextBox()
        Me.TextBox_obenrechts = New System.Windows.Forms.TextBox()
        Me.TextBox_untenmitte = New System.Windows.Forms.TextBox()
        Me.CheckBox_vierstellig = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_datenordner = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FarbPanel1 = New System.Windows.Forms.Panel()
        Me.FarbPanel2 = New System.Windows.Forms.Panel()
        Me.FarbPanel3 = New System.Windows.Forms.Panel()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox_Lizenz = New System.Windows.Forms.TextBox()
        Me.lbl_hardwarecode = New System.Windows.Forms.Label()
        Me.lbl_bildordner = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox_Seriennummer = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.checkbox_KeineVorschau = New System.Windows.Forms.CheckBox()
        Me.btn_nosync = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn_noslideshow = New System.Windows.Forms.Button()
        Me.Button_Bildordner = New System.Windows.Forms.Button()
        Me.btn_Datenordneraendern = New System.Windows.Forms.Button()
        Me.btn_standard = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox_Bildschirm
        '
        Me.ComboBox_Bildschirm.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.ComboBox_Bildschirm.FormattingEnabled = True
        Me.ComboBox_Bildschirm.Location = New System.Drawing.Point(102, 102)
        Me.ComboBox_Bildschirm.Name = "ComboBox_Bildschirm"
        Me.ComboBox_Bildschirm.Size = New System.Drawing.Size(248, 27)
        Me.ComboBox_Bildschirm.TabIndex = 193
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label10.Location = New System.Drawing.Point(12, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 38)
        Me.Label10.TabIndex = 194
        Me.Label10.Text = "Ausgabe-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bildschirm:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(12, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 38)
        Me.Label1.TabIndex = 199
        Me.Label1.Text = "Texte und" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Farbe:"
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.White
        Me.btn_close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_close.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.btn_close.Location = New System.Drawing.Point(12, 312)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(744, 35)
        Me.btn_close.TabIndex = 200
        Me.btn_close.Text = "Speichern und verlassen"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'TextBox_obenlinks
        '
        Me.TextBox_obenlinks.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_obenlinks.Location = New System.Drawing.Point(102, 159)
        Me.TextBox_obenlinks.MaxLength = 255
        Me.TextBox_obenlinks.Name = "TextBox_obenlinks"
        Me.TextBox_obenlinks.Size = New System.Drawing.Size(219, 24)
        Me.TextBox_obenlinks.TabIndex = 201
        Me.TextBox_obenlinks.Text = "Bestellung in Vorbereitung"
        '
        'TextBox_obenrechts
        '
        Me.TextBox_obenrechts.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_obenrechts.Location = New System.Drawing.Point(102, 188)
        Me.TextBox_obenrechts.MaxLength = 255
        Me.TextBox_obenrechts.Name = "TextBox_obenrechts"
        Me.TextBox_obenrechts.Size = New System.Drawing.Size(219, 24)
        Me.TextBox_obenrechts.TabIndex = 202
        Me.TextBox_obenrechts.Text = "Bestellung abholbereit"
        '
        'TextBox_untenmitte
        '
        Me.TextBox_untenmitte.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_untenmitte.Location = New System.Drawing.Point(16, 217)
        Me.TextBox_untenmitte.MaxLength = 255
        Me.TextBox_untenmitte.Name = "TextBox_untenmitte"
        Me.TextBox_untenmitte.Size = New System.Drawing.Size(305, 24)
        Me.TextBox_untenmitte.TabIndex = 203
        Me.TextBox_untenmitte.Text = "Hier sehen Sie den Status Ihrer Bestellung."
        '
        'CheckBox_vierstellig
        '
        Me.CheckBox_vierstellig.AutoSize = True
        Me.CheckBox_vierstellig.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.CheckBox_vierstellig.Location = New System.Drawing.Point(386, 251)
        Me.CheckBox_vierstellig.Name = "CheckBox_vierstellig"
        Me.CheckBox_vierstellig.Size = New System.Drawing.Size(270, 23)
        Me.CheckBox_vierstellig.TabIndex = 204
        Me.CheckBox_vierstellig.Text = "Abholnummern 4-stellig (statt 3-stellig)"
        Me.CheckBox_vierstellig.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(383, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 19)
        Me.Label2.TabIndex = 206
        Me.Label2.Text = "Syncpfad:"
        '
        'lbl_datenordner
        '
        Me.lbl_datenordner.AutoSize = True
        Me.lbl_datenordner.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.lbl_datenordner.Location = New System.Drawing.Point(496, 62)
        Me.lbl_datenordner.Name = "lbl_datenordner"
        Me.lbl_datenordner.Size = New System.Drawing.Size(86, 19)
        Me.lbl_datenordner.TabIndex = 207
        Me.lbl_datenordner.Text = "c:/bonitflexx"
        '
        'FarbPanel1
        '
        Me.FarbPanel1.BackColor = System.Drawing.Color.Navy
        Me.FarbPanel1.Location = New System.Drawing.Point(327, 159)
        Me.FarbPanel1.Name = "FarbPanel1"
        Me.FarbPanel1.Size = New System.Drawing.Size(23, 20)
        Me.FarbPanel1.TabIndex = 208
        '
        'FarbPanel2
        '
        Me.FarbPanel2.BackColor = System.Drawing.Color.Green
        Me.FarbPanel2.Location = New System.Drawing.Point(327, 188)
        Me.FarbPanel2.Name = "FarbPanel2"
        Me.FarbPanel2.Size = New System.Drawing.Size(23, 20)
        Me.FarbPanel2.TabIndex = 209
        '
        'FarbPanel3
        '
        Me.FarbPanel3.BackColor = System.Drawing.Color.Navy
        Me.FarbPanel3.Location = New System.Drawing.Point(327, 217)
        Me.FarbPanel3.Name = "FarbPanel3"
        Me.FarbPanel3.Size = New System.Drawing.Size(23, 20)
        Me.FarbPanel3.TabIndex = 210
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(383, 163)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 19)
        Me.Label3.TabIndex = 211
        Me.Label3.Text = "Lizenzierung:"
        '
        'TextBox_Lizenz
        '
        Me.TextBox_Lizenz.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Lizenz.Location = New System.Drawing.Point(563, 188)
        Me.TextBox_Lizenz.MaxLength = 50
        Me.TextBox_Lizenz.Name = "TextBox_Lizenz"
        Me.TextBox_Lizenz.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox_Lizenz.Size = New System.Drawing.Size(193, 24)
        Me.TextBox_Lizenz.TabIndex = 212
        Me.TextBox_Lizenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_hardwarecode
        '
        Me.lbl_hardwarecode.AutoSize = True
        Me.lbl_hardwarecode.BackColor = System.Drawing.Color.White
        Me.lbl_hardwarecode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_hardwarecode.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.lbl_hardwarecode.Location = New System.Drawing.Point(499, 160)
        Me.lbl_hardwarecode.Name = "lbl_hardwarecode"
        Me.lbl_hardwarecode.Size = New System.Drawing.Size(17, 21)
        Me.lbl_hardwarecode.TabIndex = 213
        Me.lbl_hardwarecode.Text = "-"
        '
        'lbl_bildordner
        '
        Me.lbl_bildordner.AutoSize = True
        Me.lbl_bildordner.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.lbl_bildordner.Location = New System.Drawing.Point(496, 127)
        Me.lbl_bildordner.Name = "lbl_bildordner"
        Me.lbl_bildordner.Size = New System.Drawing.Size(15, 19)
        Me.lbl_bildordner.TabIndex = 216
        Me.lbl_bildordner.Text = "-"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(383, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 19)
        Me.Label5.TabIndex = 215
        Me.Label5.Text = "Slideshow:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Panel1.Location = New System.Drawing.Point(369, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 229)
        Me.Panel1.TabIndex = 219
        '
        'TextBox_Seriennummer
        '
        Me.TextBox_Seriennummer.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Seriennummer.Location = New System.Drawing.Point(499, 188)
        Me.TextBox_Seriennummer.MaxLength = 5
        Me.TextBox_Seriennummer.Name = "TextBox_Seriennummer"
        Me.TextBox_Seriennummer.Size = New System.Drawing.Size(58, 24)
        Me.TextBox_Seriennummer.TabIndex = 221
        Me.TextBox_Seriennummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(496, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(260, 19)
        Me.Label4.TabIndex = 222
        Me.Label4.Text = "Übermitteln Sie beim Kauf den PC-Code!"
        '
        'checkbox_KeineVorschau
        '
        Me.checkbox_KeineVorschau.AutoSize = True
        Me.checkbox_KeineVorschau.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.checkbox_KeineVorschau.Location = New System.Drawing.Point(386, 276)
        Me.checkbox_KeineVorschau.Name = "checkbox_KeineVorschau"
        Me.checkbox_KeineVorschau.Size = New System.Drawing.Size(226, 23)
        Me.checkbox_KeineVorschau.TabIndex = 223
        Me.checkbox_KeineVorschau.Text = "keine Vorschau im Hauptfenster"
        Me.checkbox_KeineVorschau.UseVisualStyleBackColor = True
        '
        'btn_nosync
        '
        Me.btn_nosync.BackColor = System.Drawing.Color.White
        Me.btn_nosync.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_nosync.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.btn_nosync.Image = CType(resources.GetObject("btn_nosync.Image"), System.Drawing.Image)
        Me.btn_nosync.Location = New System.Drawing.Point(721, 24)
        Me.btn_nosync.Name = "btn_nosync"
        Me.btn_nosync.Size = New System.Drawing.Size(35, 35)
        Me.btn_nosync.TabIndex = 220
        Me.btn_nosync.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.DualDisplay
        Me.PictureBox1.Location = New System.Drawing.Point(102, 29)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(248, 67)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 218
        Me.PictureBox1.TabStop = False
        '
        'btn_noslideshow
        '
        Me.btn_noslideshow.BackColor = System.Drawing.Color.White
        Me.btn_noslideshow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_noslideshow.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.btn_noslideshow.Image = CType(resources.GetObject("btn_noslideshow.Image"), System.Drawing.Image)
        Me.btn_noslideshow.Location = New System.Drawing.Point(721, 89)
        Me.btn_noslideshow.Name = "btn_noslideshow"
        Me.btn_noslideshow.Size = New System.Drawing.Size(35, 35)
        Me.btn_noslideshow.TabIndex = 217
        Me.btn_noslideshow.UseVisualStyleBackColor = False
        '
        'Button_Bildordner
        '
        Me.Button_Bildordner.BackColor = System.Drawing.Color.White
        Me.Button_Bildordner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Bildordner.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Button_Bildordner.Image = My.Resources.Resources.foldericonleer
        Me.Button_Bildordner.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Bildordner.Location = New System.Drawing.Point(499, 89)
        Me.Button_Bildordner.Name = "Button_Bildordner"
        Me.Button_Bildordner.Size = New System.Drawing.Size(216, 35)
        Me.Button_Bildordner.TabIndex = 214
        Me.Button_Bildordner.Text = " Ordner für Slideshow"
        Me.Button_Bildordner.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Bildordner.UseVisualStyleBackColor = False
        '
        'btn_Datenordneraendern
        '
        Me.btn_Datenordneraendern.BackColor = System.Drawing.Color.White
        Me.btn_Datenordneraendern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Datenordneraendern.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.btn_Datenordneraendern.Image = My.Resources.Resources.foldericonleer
        Me.btn_Datenordneraendern.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Datenordneraendern.Location = New System.Drawing.Point(499, 24)
        Me.btn_Datenordneraendern.Name = "btn_Datenordneraendern"
        Me.btn_Datenordneraendern.Size = New System.Drawing.Size(216, 35)
        Me.btn_Datenordneraendern.TabIndex = 205
        Me.btn_Datenordneraendern.Text = " Datenpfad ändern"
        Me.btn_Datenordneraendern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_Datenordneraendern.UseVisualStyleBackColor = False
        '
        'btn_standard
        '
        Me.btn_standard.BackColor = System.Drawing.Color.White
        Me.btn_standard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_standard.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.btn_standard.Image = My.Resources.Resources.aktualisieren
        Me.btn_standard.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_standard.Location = New System.Drawing.Point(16, 251)
        Me.btn_standard.Name = "btn_standard"
        Me.btn_standard.Size = New System.Drawing.Size(334, 35)
        Me.btn_standard.TabIndex = 196
        Me.btn_standard.Text = " Standard wiederherstellen"
        Me.btn_standard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_standard.UseVisualStyleBackColor = False
        '
        'Frm_konfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(775, 366)
        Me.Controls.Add(Me.checkbox_KeineVorschau)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox_Seriennummer)
        Me.Controls.Add(Me.btn_nosync)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btn_noslideshow)
        Me.Controls.Add(Me.lbl_bildordner)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button_Bildordner)
        Me.Controls.Add(Me.lbl_hardwarecode)
        Me.Controls.Add(Me.TextBox_Lizenz)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FarbPanel3)
        Me.Controls.Add(Me.FarbPanel2)
        Me.Controls.Add(Me.FarbPanel1)
        Me.Controls.Add(Me.lbl_datenordner)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_Datenordneraendern)
        Me.Controls.Add(Me.CheckBox_vierstellig)
        Me.Controls.Add(Me.TextBox_untenmitte)
        Me.Controls.Add(Me.TextBox_obenrechts)
        Me.Controls.Add(Me.TextBox_obenlinks)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_standard)
        Me.Controls.Add(Me.ComboBox_Bildschirm)
        Me.Controls.Add(Me.Label10)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_konfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TorleVia SelfService Konfiguration"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox_Bildschirm As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents btn_standard As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_close As Button
    Friend WithEvents TextBox_obenlinks As TextBox
    Friend WithEvents TextBox_obenrechts As TextBox
    Friend WithEvents TextBox_untenmitte As TextBox
    Friend WithEvents CheckBox_vierstellig As CheckBox
    Friend WithEvents btn_Datenordneraendern As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents lbl_datenordner As Label
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents FarbPanel1 As Panel
    Friend WithEvents FarbPanel2 As Panel
    Friend WithEvents FarbPanel3 As Panel
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox_Lizenz As TextBox
    Friend WithEvents lbl_hardwarecode As Label
    Friend WithEvents lbl_bildordner As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Button_Bildordner As Button
    Friend WithEvents btn_noslideshow As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btn_nosync As Button
    Friend WithEvents TextBox_Seriennummer As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents checkbox_KeineVorschau As CheckBox
End Class
