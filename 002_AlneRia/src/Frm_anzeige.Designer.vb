<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_anzeige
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
        Me.Panel_links = New System.Windows.Forms.Panel()
        Me.ListView_big3 = New System.Windows.Forms.ListView()
        Me.ListView_big2 = New System.Windows.Forms.ListView()
        Me.ListView_big1 = New System.Windows.Forms.ListView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel_rechts = New System.Windows.Forms.Panel()
        Me.ListView_big4 = New System.Windows.Forms.ListView()
        Me.Panel_Video = New System.Windows.Forms.Panel()
        Me.ListView_big5 = New System.Windows.Forms.ListView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel_unten = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Uhrzeit = New System.Windows.Forms.Label()
        Me.Panel_links.SuspendLayout()
        Me.Panel_rechts.SuspendLayout()
        Me.Panel_unten.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_links
        '
        Me.Panel_links.Controls.Add(Me.ListView_big3)
        Me.Panel_links.Controls.Add(Me.ListView_big2)
        Me.Panel_links.Controls.Add(Me.ListView_big1)
        Me.Panel_links.Controls.Add(Me.Label1)
        Me.Panel_links.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_links.Location = New System.Drawing.Point(0, 0)
        Me.Panel_links.Name = "Panel_links"
        Me.Panel_links.Size = New System.Drawing.Size(880, 990)
        Me.Panel_links.TabIndex = 0
        '
        'ListView_big1
        '
        Me.ListView_big1.Location = New System.Drawing.Point(10, 100)
        Me.ListView_big1.Name = "ListView_big1"
        Me.ListView_big1.Size = New System.Drawing.Size(280, 880)
        Me.ListView_big1.TabIndex = 1
        Me.ListView_big1.UseCompatibleStateImageBehavior = False
        Me.ListView_big1.View = System.Windows.Forms.View.Details
        '
        'ListView_big2
        '
        Me.ListView_big2.Location = New System.Drawing.Point(300, 100)
        Me.ListView_big2.Name = "ListView_big2"
        Me.ListView_big2.Size = New System.Drawing.Size(280, 880)
        Me.ListView_big2.TabIndex = 2
        Me.ListView_big2.UseCompatibleStateImageBehavior = False
        Me.ListView_big2.View = System.Windows.Forms.View.Details
        '
        'ListView_big3
        '
        Me.ListView_big3.Location = New System.Drawing.Point(590, 100)
        Me.ListView_big3.Name = "ListView_big3"
        Me.ListView_big3.Size = New System.Drawing.Size(280, 880)
        Me.ListView_big3.TabIndex = 3
        Me.ListView_big3.UseCompatibleStateImageBehavior = False
        Me.ListView_big3.View = System.Windows.Forms.View.Details
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(880, 90)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_rechts
        '
        Me.Panel_rechts.Controls.Add(Me.ListView_big4)
        Me.Panel_rechts.Controls.Add(Me.Panel_Video)
        Me.Panel_rechts.Controls.Add(Me.ListView_big5)
        Me.Panel_rechts.Controls.Add(Me.Label2)
        Me.Panel_rechts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_rechts.Location = New System.Drawing.Point(880, 0)
        Me.Panel_rechts.Name = "Panel_rechts"
        Me.Panel_rechts.Size = New System.Drawing.Size(1040, 990)
        Me.Panel_rechts.TabIndex = 1
        '
        'ListView_big4
        '
        Me.ListView_big4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_big4.Location = New System.Drawing.Point(0, 90)
        Me.ListView_big4.Name = "ListView_big4"
        Me.ListView_big4.Size = New System.Drawing.Size(760, 440)
        Me.ListView_big4.TabIndex = 1
        Me.ListView_big4.UseCompatibleStateImageBehavior = False
        Me.ListView_big4.View = System.Windows.Forms.View.Details
        '
        'Panel_Video
        '
        Me.Panel_Video.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel_Video.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Video.Location = New System.Drawing.Point(0, 530)
        Me.Panel_Video.Name = "Panel_Video"
        Me.Panel_Video.Size = New System.Drawing.Size(760, 460)
        Me.Panel_Video.TabIndex = 2
        '
        'ListView_big5
        '
        Me.ListView_big5.Dock = System.Windows.Forms.DockStyle.Right
        Me.ListView_big5.Location = New System.Drawing.Point(760, 90)
        Me.ListView_big5.Name = "ListView_big5"
        Me.ListView_big5.Size = New System.Drawing.Size(280, 900)
        Me.ListView_big5.TabIndex = 3
        Me.ListView_big5.UseCompatibleStateImageBehavior = False
        Me.ListView_big5.View = System.Windows.Forms.View.Details
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1040, 90)
        Me.Label2.TabIndex = 0
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_unten
        '
        Me.Panel_unten.Controls.Add(Me.Label4)
        Me.Panel_unten.Controls.Add(Me.Label_Uhrzeit)
        Me.Panel_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_unten.Location = New System.Drawing.Point(0, 990)
        Me.Panel_unten.Name = "Panel_unten"
        Me.Panel_unten.Size = New System.Drawing.Size(1920, 90)
        Me.Panel_unten.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 28.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1720, 90)
        Me.Label4.TabIndex = 0
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Uhrzeit
        '
        Me.Label_Uhrzeit.BackColor = System.Drawing.Color.Black
        Me.Label_Uhrzeit.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label_Uhrzeit.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold)
        Me.Label_Uhrzeit.ForeColor = System.Drawing.Color.White
        Me.Label_Uhrzeit.Location = New System.Drawing.Point(1720, 0)
        Me.Label_Uhrzeit.Name = "Label_Uhrzeit"
        Me.Label_Uhrzeit.Size = New System.Drawing.Size(200, 90)
        Me.Label_Uhrzeit.TabIndex = 1
        Me.Label_Uhrzeit.Text = "00:00"
        Me.Label_Uhrzeit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm_anzeige
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1920, 1080)
        Me.Controls.Add(Me.Panel_rechts)
        Me.Controls.Add(Me.Panel_links)
        Me.Controls.Add(Me.Panel_unten)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_anzeige"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Frm_anzeige"
        Me.Panel_links.ResumeLayout(False)
        Me.Panel_rechts.ResumeLayout(False)
        Me.Panel_unten.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel_links As Panel
    Friend WithEvents ListView_big1 As ListView
    Friend WithEvents ListView_big2 As ListView
    Friend WithEvents ListView_big3 As ListView
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel_rechts As Panel
    Friend WithEvents ListView_big4 As ListView
    Friend WithEvents Panel_Video As Panel
    Friend WithEvents ListView_big5 As ListView
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel_unten As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents Label_Uhrzeit As Label
End Class
