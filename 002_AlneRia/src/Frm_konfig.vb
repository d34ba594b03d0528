' Configuration dialog that fills its controls from My.Settings on Load and writes them back on
' FormClosing, which is the only place that calls My.Settings.Save(). The folder buttons and the
' four-digit checkbox write to My.Settings straight away, while texts, colours, licence, serial
' and the preview flag are stored only on close. Because of this, every change, including those
' written straight away, reaches disk only when the form closes.
Option Strict On

Public Class Frm_konfig


    Private Sub Btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click

        ' Copies the screen choice into the remote-display setting. Me.Close() then raises
        ' FormClosing, which stores the same index in Bildschirmnummer and saves both.
        My.Settings.FerndisplayBildschirmNummer = Me.ComboBox_Bildschirm.SelectedIndex
        If My.Settings.FerndisplayBildschirmNummer < 0 Then My.Settings.FerndisplayBildschirmNummer = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every kind of close, including the close button, so the controls' current state is
    ''' always persisted.
    ''' </summary>
    Private Sub Frm_konfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        My.Settings.Bildschirmnummer = Me.ComboBox_Bildschirm.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected, for example with a single screen, where no
        ' items are added; this clamps it to the first screen.
        If My.Settings.Bildschirmnummer < 0 Then My.Settings.Bildschirmnummer = 0
        My.Settings.TextLinksOben = Me.TextBox_obenlinks.Text
        My.Settings.TextRechtsOben = Me.TextBox_obenrechts.Text
        My.Settings.TextMitteUnten = Me.TextBox_untenmitte.Text
        My.Settings.Farbe1 = Me.FarbPanel1.BackColor
        My.Settings.Farbe2 = Me.FarbPanel2.BackColor
        My.Settings.Farbe3 = Me.FarbPanel3.BackColor
        My.Settings.Lizenz = Me.TextBox_Lizenz.Text
        My.Settings.Seriennummer = Me.TextBox_Seriennummer.Text
        My.Settings.KeineVorschau = Me.checkbox_KeineVorschau.Checked

        My.Settings.Save()

    End Sub

    Private Sub Frm_konfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.CheckBox_vierstellig.Checked = My.Settings.Vierstellig
        Me.lbl_datenordner.Text = My.Settings.FlexX_Datenverzeichnis
        Me.lbl_bildordner.Text = My.Settings.Bildordner
        Me.checkbox_KeineVorschau.Checked = My.Settings.KeineVorschau

        Me.TextBox_obenlinks.Text = My.Settings.TextLinksOben
        Me.TextBox_obenrechts.Text = My.Settings.TextRechtsOben
        Me.TextBox_untenmitte.Text = My.Settings.TextMitteUnten

        Me.FarbPanel1.BackColor = My.Settings.Farbe1
        Me.FarbPanel2.BackColor = My.Settings.Farbe2
        Me.FarbPanel3.BackColor = My.Settings.Farbe3

        Me.TextBox_Lizenz.Text = My.Settings.Lizenz
        Me.TextBox_Seriennummer.Text = My.Settings.Seriennummer
        ' The label shows the text returned by GetHDDSerial, prefixed with "PC-Code: ".
        Me.lbl_hardwarecode.Text = "PC-Code: " + GetHDDSerial()

        ' Clearing the list first means repeated loads do not duplicate the screen entries.
        Me.ComboBox_Bildschirm.Items.Clear()

        Dim screencounter As Integer = Screen.AllScreens.Count

        ' With only one screen the list stays empty and only a hint text is shown. The stored
        ' number is forced to 0 to match.
        If screencounter = 1 Then

            Me.ComboBox_Bildschirm.Text = "nur ein Bildschirm vorhanden"
            My.Settings.Bildschirmnummer = 0

        Else

            ' Each entry is built as device name plus width and height of the screen bounds. The
            ' entry whose position equals the stored Bildschirmnummer is also put into the combo
            ' text; for example, with two screens and a stored value of 1, the second entry is
            ' shown.
            For I = 0 To screencounter - 1
                Dim bildschirm As Screen = Screen.AllScreens(I)
                Me.ComboBox_Bildschirm.Items.Add(bildschirm.DeviceName + " (" + bildschirm.Bounds.Width.ToString() + " * " + bildschirm.Bounds.Height.ToString() + ")")
                If I = My.Settings.Bildschirmnummer Then Me.ComboBox_Bildschirm.Text = bildschirm.DeviceName + " (" + bildschirm.Bounds.Width.ToString() + " * " + bildschirm.Bounds.Height.ToString() + ")"
            Next

        End If
    End Sub

    Private Sub CheckBox_vierstellig_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vierstellig.CheckedChanged
    End Sub

    ''' <summary>
    ''' Click is raised after the checkbox has toggled itself, so Checked already holds the new
    ''' state when it is written to the setting.
    ''' </summary>
    Private Sub CheckBox_vierstellig_Click(sender As Object, e As EventArgs) Handles CheckBox_vierstellig.Click
        My.Settings.Vierstellig = Me.CheckBox_vierstellig.Checked
    End Sub

    Private Sub Btn_Datenordneraendern_Click(sender As Object, e As EventArgs) Handles btn_Datenordneraendern.Click
        ' Cancelling the dialog leaves both the setting and the label unchanged.
        If Me.FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Return

        My.Settings.FlexX_Datenverzeichnis = Me.FolderBrowserDialog1.SelectedPath

        Me.lbl_datenordner.Text = My.Settings.FlexX_Datenverzeichnis

    End Sub

    ''' <summary>
    ''' Resets only the controls. The defaults reach My.Settings when the form closes.
    ''' </summary>
    Private Sub Btn_standard_Click(sender As Object, e As EventArgs) Handles btn_standard.Click

        Me.TextBox_obenlinks.Text = "Bestellung in Vorbereitung"
        Me.TextBox_obenrechts.Text = "Bestellung abholbereit"
        Me.TextBox_untenmitte.Text = "Hier sehen Sie den Status Ihrer Bestellung."
        Me.FarbPanel1.BackColor = Color.Navy
        Me.FarbPanel2.BackColor = Color.Green
        Me.FarbPanel3.BackColor = Color.Navy
    End Sub


    ''' <summary>
    ''' The dialog starts with the panel's current colour. Its result is not checked, and the panel
    ''' takes the dialog's Color afterwards.
    ''' </summary>
    Private Sub FarbPanel1_MouseClick(sender As Object, e As MouseEventArgs) Handles FarbPanel1.MouseClick
        Me.ColorDialog1.Color = Me.FarbPanel1.BackColor
        Me.ColorDialog1.ShowDialog()
        Me.FarbPanel1.BackColor = Me.ColorDialog1.Color
    End Sub

    Private Sub FarbPanel2_MouseClick(sender As Object, e As MouseEventArgs) Handles FarbPanel2.MouseClick
        Me.ColorDialog1.Color = Me.FarbPanel2.BackColor
        Me.ColorDialog1.ShowDialog()
        Me.FarbPanel2.BackColor = Me.ColorDialog1.Color
    End Sub

    Private Sub FarbPanel3_MouseClick(sender As Object, e As MouseEventArgs) Handles FarbPanel3.MouseClick
        Me.ColorDialog1.Color = Me.FarbPanel3.BackColor
        Me.ColorDialog1.ShowDialog()
        Me.FarbPanel3.BackColor = Me.ColorDialog1.Color
    End Sub

    Private Sub TextBox_Lizenz_GotFocus(sender As Object, e As EventArgs) Handles TextBox_Lizenz.GotFocus
        ' A null PasswordChar shows the licence text in plain form while the box has focus.
        TextBox_Lizenz.PasswordChar = CChar(vbNullChar)
    End Sub

    Private Sub TextBox_Lizenz_LostFocus(sender As Object, e As EventArgs) Handles TextBox_Lizenz.LostFocus
        ' The text is masked with '*' again as soon as focus leaves the box.
        Me.TextBox_Lizenz.PasswordChar = "*"c
    End Sub

    Private Sub Button_Bildordner_Click(sender As Object, e As EventArgs) Handles Button_Bildordner.Click
        If Me.FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Return

        My.Settings.Bildordner = Me.FolderBrowserDialog1.SelectedPath

        Me.lbl_bildordner.Text = My.Settings.Bildordner
    End Sub

    Private Sub Btn_noslideshow_Click(sender As Object, e As EventArgs) Handles btn_noslideshow.Click
        ' An empty string clears the stored image folder, and the label is emptied to match.
        My.Settings.Bildordner = ""
        Me.lbl_bildordner.Text = ""
    End Sub

    Private Sub Btn_nosync_Click(sender As Object, e As EventArgs) Handles btn_nosync.Click
        My.Settings.FlexX_Datenverzeichnis = ""
        Me.lbl_datenordner.Text = ""
    End Sub

    Private Sub Checkbox_KeineVorschau_CheckedChanged(sender As Object, e As EventArgs) Handles checkbox_KeineVorschau.CheckedChanged

    End Sub
End Class
