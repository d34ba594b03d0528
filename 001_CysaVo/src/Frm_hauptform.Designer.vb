<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_hauptform
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_hauptform))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.LBL_Nachträglich = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.Label_uhrzeit = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label_nummer = New System.Windows.Forms.Label()
        Me.Label_stellen = New System.Windows.Forms.Label()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_einzelloeschen = New System.Windows.Forms.Button()
        Me.btn_fokus = New System.Windows.Forms.Button()
        Me.Panel_VideoThumb = New System.Windows.Forms.Panel()
        Me.btn_config = New System.Windows.Forms.Button()
        Me.btn_nummer = New System.Windows.Forms.Button()
        Me.btn_korrektur = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListView1.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(12, 92)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(250, 616)
        Me.ListView1.TabIndex = 168
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'LBL_Nachträglich
        '
        Me.LBL_Nachträglich.BackColor = System.Drawing.Color.DodgerBlue
        Me.LBL_Nachträglich.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LBL_Nachträglich.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Nachträglich.ForeColor = System.Drawing.Color.White
        Me.LBL_Nachträglich.Location = New System.Drawing.Point(12, 8)
        Me.LBL_Nachträglich.Name = "LBL_Nachträglich"
        Me.LBL_Nachträglich.Size = New System.Drawing.Size(250, 80)
        Me.LBL_Nachträglich.TabIndex = 170
        Me.LBL_Nachträglich.Text = "offen"
        Me.LBL_Nachträglich.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(268, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 80)
        Me.Label3.TabIndex = 172
        Me.Label3.Text = "abholen"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView2
        '
        Me.ListView2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListView2.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(268, 92)
        Me.ListView2.MultiSelect = False
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(249, 616)
        Me.ListView2.TabIndex = 171
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.OrangeRed
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(524, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(250, 80)
        Me.Label4.TabIndex = 174
        Me.Label4.Text = "fertig"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView3
        '
        Me.ListView3.BackColor = System.Drawing.Color.White
        Me.ListView3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListView3.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(523, 92)
        Me.ListView3.MultiSelect = False
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(251, 460)
        Me.ListView3.TabIndex = 173
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'Label_uhrzeit
        '
        Me.Label_uhrzeit.AutoSize = True
        Me.Label_uhrzeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_uhrzeit.Font = New System.Drawing.Font("Microsoft YaHei UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_uhrzeit.ForeColor = System.Drawing.Color.White
        Me.Label_uhrzeit.Location = New System.Drawing.Point(809, 503)
        Me.Label_uhrzeit.Name = "Label_uhrzeit"
        Me.Label_uhrzeit.Size = New System.Drawing.Size(170, 48)
        Me.Label_uhrzeit.TabIndex = 192
        Me.Label_uhrzeit.Text = "00:00:00"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Label_nummer
        '
        Me.Label_nummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_nummer.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_nummer.ForeColor = System.Drawing.Color.White
        Me.Label_nummer.Location = New System.Drawing.Point(792, 8)
        Me.Label_nummer.Name = "Label_nummer"
        Me.Label_nummer.Size = New System.Drawing.Size(302, 122)
        Me.Label_nummer.TabIndex = 197
        Me.Label_nummer.Text = "0000"
        Me.Label_nummer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_stellen
        '
        Me.Label_stellen.AutoSize = True
        Me.Label_stellen.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_stellen.ForeColor = System.Drawing.Color.White
        Me.Label_stellen.Location = New System.Drawing.Point(1192, 203)
        Me.Label_stellen.Name = "Label_stellen"
        Me.Label_stellen.Size = New System.Drawing.Size(50, 16)
        Me.Label_stellen.TabIndex = 199
        Me.Label_stellen.Text = "3-stellig"
        Me.Label_stellen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.White
        Me.btn_close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_close.Font = New System.Drawing.Font("Microsoft YaHei UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Location = New System.Drawing.Point(1010, 558)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(245, 150)
        Me.btn_close.TabIndex = 200
        Me.btn_close.Text = "verlassen"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'btn_einzelloeschen
        '
        Me.btn_einzelloeschen.BackColor = System.Drawing.Color.OrangeRed
        Me.btn_einzelloeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_einzelloeschen.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_einzelloeschen.ForeColor = System.Drawing.Color.White
        Me.btn_einzelloeschen.Location = New System.Drawing.Point(523, 558)
        Me.btn_einzelloeschen.Name = "btn_einzelloeschen"
        Me.btn_einzelloeschen.Size = New System.Drawing.Size(251, 150)
        Me.btn_einzelloeschen.TabIndex = 201
        Me.btn_einzelloeschen.Text = "löschen"
        Me.btn_einzelloeschen.UseVisualStyleBackColor = False
        '
        'btn_fokus
        '
        Me.btn_fokus.Location = New System.Drawing.Point(8000, 421)
        Me.btn_fokus.Name = "btn_fokus"
        Me.btn_fokus.Size = New System.Drawing.Size(80, 23)
        Me.btn_fokus.TabIndex = 202
        Me.btn_fokus.Text = "nurfürfocus"
        Me.btn_fokus.UseVisualStyleBackColor = True
        '
        'Panel_VideoThumb
        '
        Me.Panel_VideoThumb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel_VideoThumb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_VideoThumb.Location = New System.Drawing.Point(814, 249)
        Me.Panel_VideoThumb.Name = "Panel_VideoThumb"
        Me.Panel_VideoThumb.Size = New System.Drawing.Size(441, 248)
        Me.Panel_VideoThumb.TabIndex = 203
        '
        'btn_config
        '
        Me.btn_config.BackColor = System.Drawing.Color.White
        Me.btn_config.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btn_config.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn_config.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_config.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_config.Image = My.Resources.Resources.zahnrad
        Me.btn_config.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_config.Location = New System.Drawing.Point(1010, 503)
        Me.btn_config.Name = "btn_config"
        Me.btn_config.Size = New System.Drawing.Size(245, 49)
        Me.btn_config.TabIndex = 191
        Me.btn_config.Text = "Einstellungen"
        Me.btn_config.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_config.UseVisualStyleBackColor = False
        '
        'btn_nummer
        '
        Me.btn_nummer.BackColor = System.Drawing.Color.White
        Me.btn_nummer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btn_nummer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btn_nummer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_nummer.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!)
        Me.btn_nummer.Image = My.Resources.Resources.keypad
        Me.btn_nummer.Location = New System.Drawing.Point(814, 134)
        Me.btn_nummer.Name = "btn_nummer"
        Me.btn_nummer.Size = New System.Drawing.Size(441, 95)
        Me.btn_nummer.TabIndex = 194
        Me.btn_nummer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_nummer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_nummer.UseVisualStyleBackColor = False
        '
        'btn_korrektur
        '
        Me.btn_korrektur.BackColor = System.Drawing.Color.Orange
        Me.btn_korrektur.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_korrektur.Font = New System.Drawing.Font("Microsoft YaHei UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_korrektur.ForeColor = System.Drawing.Color.White
        Me.btn_korrektur.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_korrektur.Location = New System.Drawing.Point(814, 558)
        Me.btn_korrektur.Name = "btn_korrektur"
        Me.btn_korrektur.Size = New System.Drawing.Size(190, 150)
        Me.btn_korrektur.TabIndex = 180
        Me.btn_korrektur.Text = " rück-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " gängig"
        Me.btn_korrektur.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_korrektur.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(811, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 16)
        Me.Label1.TabIndex = 204
        Me.Label1.Text = "Letzte Eingabe:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(815, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 205
        Me.Label2.Text = "Vorschau:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frm_hauptform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label_uhrzeit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_stellen)
        Me.Controls.Add(Me.Panel_VideoThumb)
        Me.Controls.Add(Me.btn_fokus)
        Me.Controls.Add(Me.btn_einzelloeschen)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.Label_nummer)
        Me.Controls.Add(Me.btn_config)
        Me.Controls.Add(Me.btn_nummer)
        Me.Controls.Add(Me.btn_korrektur)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.LBL_Nachträglich)
        Me.Controls.Add(Me.ListView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Frm_hauptform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TorleVia SelfService 2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ListView1 As ListView
    Friend WithEvents LBL_Nachträglich As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents ListView2 As ListView
    Friend WithEvents Label4 As Label
    Friend WithEvents ListView3 As ListView
    Friend WithEvents btn_korrektur As Button
    Friend WithEvents btn_config As Button
    Friend WithEvents Label_uhrzeit As Label
    Friend WithEvents btn_nummer As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Label_nummer As Label
    Friend WithEvents Label_stellen As Label
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_einzelloeschen As Button
    Friend WithEvents btn_fokus As Button
    Friend WithEvents Panel_VideoThumb As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
