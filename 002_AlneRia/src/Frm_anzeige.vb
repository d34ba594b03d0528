Public Class Frm_anzeige

    ''' <summary>
    ''' Fills the screen chosen in Frm_konfig, or the primary screen where that one is missing, and
    ''' takes the texts and colours from the settings. The picture panel is shown only with a
    ''' slideshow folder.
    ''' </summary>
    Private Sub Frm_anzeige_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim bildschirm As Screen = Screen.PrimaryScreen
        If My.Settings.FerndisplayBildschirmNummer < Screen.AllScreens.Length Then bildschirm = Screen.AllScreens(My.Settings.FerndisplayBildschirmNummer)
        Me.Bounds = bildschirm.Bounds

        Label1.Text = My.Settings.TextLinksOben
        Label1.BackColor = My.Settings.Farbe1
        Label2.Text = My.Settings.TextRechtsOben
        Label2.BackColor = My.Settings.Farbe2
        Label4.Text = My.Settings.TextMitteUnten
        Label4.BackColor = My.Settings.Farbe3

        Panel_Video.Visible = My.Settings.Bildordner <> ""

    End Sub

End Class
