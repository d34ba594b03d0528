' Runs an operator screen for a queue of ticket numbers and mirrors it onto the display form
' Frm_anzeige. Numbers arrive by keyboard (KeyPress buffers, KeyUp on Enter) or from an import
' file polled by Timer1, and both routes end in NummerHinzufuegen. Each number lives in a slot of
' NummernListe whose Status moves 1 → 2 → 3 through clicks on the three operator list views. Every
' change runs ListeAufraeumen to compact slots and then ShowListen to redraw all eight list views
' from the array. The array is saved to a local file by SpeichereDaten and reloaded by Ladedaten
' at startup.
Imports System.IO
Imports System.Text

Public Class Frm_hauptform

    ''' <summary>
    ''' Shown in the title bar at load and again whenever a timer tick finds no import file.
    ''' </summary>
    Public VariableProduktVersion As String = "Version 23.10.2023"

    Public MaxNummernListe As Integer = 1000
    ''' <summary>
    ''' Declared with upper bound MaxNummernListe, so indexes run 0..1000; every loop uses 1 To
    ''' MaxNummernListe, so slot 0 is never used.
    ''' </summary>
    Public NummernListe(MaxNummernListe) As ListenStruktur
    ''' <summary>
    ''' Serializable so the whole array can be handed to Serialize in SpeichereDaten and read back
    ''' by Deserialize in Ladedaten.
    ''' </summary>
    <Serializable()>
    Public Structure ListenStruktur
        ''' <summary>
        ''' A free slot holds Nothing or ""; VB's = treats Nothing as equal to "", so fresh slots
        ''' pass the Nummer = "" checks.
        ''' </summary>
        Dim Nummer As String
        ''' <summary>
        ''' Filled from Format(Now, "MMddHHmmss"); month 03, day 07, 09:05:02 gives "0307090502",
        ''' which CLng turns into 307090502.
        ''' </summary>
        Dim Datum As Long
        ''' <summary>
        ''' 1 = first list (ListView1), 2 = second list, 3 = third list, 0 = cleared slot, as set by
        ''' the click handlers.
        ''' </summary>
        Dim Status As Integer
    End Structure
    ''' <summary>
    ''' Counts ticks so the import check runs only on every second tick.
    ''' </summary>
    Public TimerZaehler As Integer = 0
    ''' <summary>
    ''' Import lines are stored from index 1 upward; index 0 stays unused.
    ''' </summary>
    Public InputPufferString(1000) As String
    ''' <summary>
    ''' Starts at 5 so the very first tick already passes Bildtimer &gt; 5 and shows an image and
    ''' thumbnail.
    ''' </summary>
    Public Bildtimer As Integer = 5
    ''' <summary>
    ''' Index in BilderListe where the next image search starts; it survives between cycles so
    ''' images rotate.
    ''' </summary>
    Public AktuellesBild As Integer = 0
    ''' <summary>
    ''' Collects typed characters until Enter; KeyUp empties it when it grows past the allowed digit
    ''' count.
    ''' </summary>
    Public TastaturPuffer As New StringBuilder("", 5)
    Public EingabeString As String = ""


    ''' <summary>
    ''' Refilled from the image folder on every image cycle, so files added or removed there are
    ''' picked up.
    ''' </summary>
    Public BilderListe As New List(Of String)

    ''' <summary>
    ''' Persists the slot array whenever the form closes.
    ''' </summary>
    Private Sub Frm_hauptform_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SpeichereDaten()
    End Sub
    Private Sub Frm_hauptform_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter arrives as a control character, so it is never buffered; KeyUp handles it instead.
        If Not Char.IsControl(e.KeyChar) Then
            TastaturPuffer.Append(e.KeyChar)
        End If
    End Sub
    ''' <summary>
    ''' Data must be loaded before ShowListen runs, and the list views must be reset before
    ''' ShowListen adds items to them.
    ''' </summary>
    Private Sub Frm_hauptform_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = "TorleVia Self Service Display ©" & Year(Now).ToString & " muster-software.example | " & VariableProduktVersion

        'Ladedaten
        Ladedaten()

        ' Vierstellig chooses three- or four-digit numbers; the labels show a matching all-zero
        ' placeholder.
        If My.Settings.Vierstellig Then
            Label_stellen.Text = "4-stellig"
            Label_nummer.Text = "0000"
        Else
            Label_stellen.Text = "3-stellig"
            Label_nummer.Text = "000"
        End If

        'Ausgabefenster vorbereiten
        Frm_anzeige.Show()
        Frm_anzeige.BringToFront()
        ListenInitAusgabe()
        ListenIniteingabe()

        ShowListen()
        btn_fokus.Focus()
        Me.BringToFront()
        Me.TopMost = True

    End Sub
    ''' <summary>
    ''' Updates the clocks on every tick, checks for an import file every second tick, and rotates
    ''' images and refreshes the thumbnail every sixth tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Label_uhrzeit.Text = Format(Now, "HH:mm:ss")
        If Frm_anzeige.Visible Then Frm_anzeige.Label_Uhrzeit.Text = Format(Now, "HH:mm")

        TimerZaehler += 1
        ' TimerZaehler goes 0 → 1 → 2, and on 2 it resets and the import runs, so the import runs
        ' on every second tick.
        If TimerZaehler > 1 Then
            TimerZaehler = 0
            Dim datenfile As String = IO.Path.Combine(My.Settings.FlexX_Datenverzeichnis, "ausgabenummern.txt")

            ' The file is read completely, closed and deleted before any line is processed, so
            ' each file is imported once.
            If File.Exists(datenfile) Then '*** Markierung FlexX
                Me.Text = "TorleVia SelfService file import " & datenfile
                Dim sr As New StreamReader(datenfile)
                Dim inputString As String = ""
                Dim aktuellerZeiger As Integer = 1
                Do
                    inputString = sr.ReadLine()
                    If Not inputString Is Nothing Then
                        ' The buffer grows by doubling; when the pointer reaches 1001, past upper
                        ' bound 1000, the array is resized to 2002 and its contents are kept.
                        If aktuellerZeiger > InputPufferString.GetUpperBound(0) Then
                            ReDim Preserve InputPufferString(aktuellerZeiger * 2)
                        End If
                        InputPufferString(aktuellerZeiger) = inputString
                        aktuellerZeiger += 1
                    End If

                Loop While Not inputString Is Nothing
                sr.Close()
                File.Delete(datenfile)

                ' Each line goes through the same NummerHinzufuegen path as a typed number, so
                ' padding and the duplicate check also apply to imported numbers.
                For i As Integer = 1 To aktuellerZeiger - 1

                    TastaturPuffer.Clear()
                    ' Every imported line is trimmed and cut to four characters. "12345" is stored
                    ' as "1234", and "12" gets the leading-zero padding in NummerHinzufuegen like
                    ' a typed number.
                    TastaturPuffer.Append(Strings.Left(Trim(InputPufferString(i)), 4))

                    ' Lines that are empty or only whitespace are skipped.
                    If Not Trim(TastaturPuffer.ToString) = "" Then
                        NummerHinzufuegen() 'eingefügt
                    Else

                        TastaturPuffer.Clear()
                    End If


                Next
            Else
                Me.Text = "TorleVia SelfService ©" & Year(Now).ToString & " muster-software.example | " & VariableProduktVersion
            End If

        End If

        Bildtimer += 1
        ' Bildtimer runs 0..5 and resets on 6, so this block runs on every sixth tick.
        If Bildtimer > 5 Then
            Bildtimer = 0
            'Videospielen
            If Not My.Settings.Bildordner = "" Then

                BilderListe.Clear()
                ' SeekFiles receives the folder and the list to fill.
                SeekFiles(My.Settings.Bildordner, BilderListe)
                If BilderListe.Count > 0 Then
                    ' AktuellesBild grows for every file checked. With [a.txt, b.jpg, c.png] and
                    ' start 0, a.txt is skipped (1), b.jpg is shown (2) and the loop exits; next
                    ' cycle shows c.png (3), and 3 ≥ Count resets it to 0.
                    For i As Integer = AktuellesBild To BilderListe.Count - 1
                        AktuellesBild += 1
                        ' UCase makes the extension check case-insensitive, so ".jpg" and ".JPG"
                        ' both count.
                        If UCase(BilderListe(i)).EndsWith(".JPG") Or UCase(BilderListe(i)).EndsWith(".GIF") Or UCase(BilderListe(i)).EndsWith(".BMP") Or UCase(BilderListe(i)).EndsWith(".PNG") Then
                            ErsetzeHintergrundbild(Frm_anzeige.Panel_Video, Image.FromFile(BilderListe.Item(i)))
                            Exit For
                        End If
                    Next
                    If AktuellesBild >= BilderListe.Count Then AktuellesBild = 0

                End If

            End If
            ' Pending messages are processed so the display form can repaint with the new
            ' background before the screen is copied.
            Application.DoEvents()

            '2. Screenshot anfertigen 
            Dim Vorschaubild As New Bitmap(Frm_anzeige.Width, Frm_anzeige.Height)
            Dim g As Graphics = Graphics.FromImage(Vorschaubild)
            ' Copies whatever pixels are on screen inside the display form's bounds, so any window
            ' lying over it also ends up in the thumbnail.
            g.CopyFromScreen(Frm_anzeige.Location.X, Frm_anzeige.Location.Y, 0, 0, Frm_anzeige.Size)
            g.Dispose()
            ErsetzeHintergrundbild(Panel_VideoThumb, Vorschaubild)

        End If
    End Sub
    ''' <summary>
    ''' Saves first, and stops the timer so no import or screenshot runs while the modal dialog is
    ''' open. TopMost is dropped so the dialog is not hidden.
    ''' </summary>
    Private Sub Btn_config_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_config.Click
        SpeichereDaten()
        Timer1.Enabled = False
        Frm_anzeige.Close()
        Me.TopMost = False
        Frm_konfig.ShowDialog()
        'Ausgabefenster vorbereiten
        Frm_anzeige.Show()
        Frm_anzeige.BringToFront()

        ListenInitAusgabe()
        ListenIniteingabe()

        ShowListen()
        btn_fokus.Focus()
        Me.BringToFront()
        Me.TopMost = True

        Timer1.Enabled = True
    End Sub
    Private Sub Btn_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clear removes both items and columns, so the column is added again on each call and repeated
    ''' calls don't pile up columns. Lists 1–3 hold first-list numbers and lists 4–5 second-list
    ''' numbers.
    ''' </summary>
    Public Sub ListenInitAusgabe()
        With Frm_anzeige.ListView_big1
            .BorderStyle = BorderStyle.None
            .ForeColor = Color.Navy
            .Clear()
            .HeaderStyle = ColumnHeaderStyle.None
            .Columns.Add("ID", 280, HorizontalAlignment.Center)
            .Font = New Font("Tahoma", 72, FontStyle.Bold)
            ' Overrides the Navy set above; the configured colour is what shows.
            .ForeColor = My.Settings.Farbe1
            .GridLines = False
            .Scrollable = False
        End With

        With Frm_anzeige.ListView_big2
            .BorderStyle = BorderStyle.None
            .ForeColor = Color.Navy
            .Clear()
            .HeaderStyle = ColumnHeaderStyle.None
            .Columns.Add("ID", 280, HorizontalAlignment.Center)
            .Font = New Font("Tahoma", 72, FontStyle.Bold)
            .ForeColor = My.Settings.Farbe1
            .GridLines = False
            .Scrollable = False
        End With

        With Frm_anzeige.ListView_big3
            .BorderStyle = BorderStyle.None
            .ForeColor = Color.Navy
            .Clear()
            .HeaderStyle = ColumnHeaderStyle.None
            .Columns.Add("ID", 280, HorizontalAlignment.Center)
            .Font = New Font("Tahoma", 72, FontStyle.Bold)
            .ForeColor = My.Settings.Farbe1
            .GridLines = False
            .Scrollable = False
        End With
        With Frm_anzeige.ListView_big4
            .BorderStyle = BorderStyle.None
            .ForeColor = Color.Green
            .Clear()
            .HeaderStyle = ColumnHeaderStyle.None
            ' Wider column and larger font than the others, for the leading second-list numbers.
            .Columns.Add("ID", 880, HorizontalAlignment.Center)
            .Font = New Font("Tahoma", 140, FontStyle.Bold)
            .ForeColor = My.Settings.Farbe2
            .GridLines = False
            .Scrollable = False
        End With

        With Frm_anzeige.ListView_big5
            .BorderStyle = BorderStyle.None
            .ForeColor = Color.Green
            .Clear()
            .HeaderStyle = ColumnHeaderStyle.None
            .Columns.Add("ID", 280, HorizontalAlignment.Center)
            .Font = New Font("Tahoma", 72, FontStyle.Bold)
            .ForeColor = My.Settings.Farbe2
            .GridLines = False
            .Scrollable = False
        End With

    End Sub
    ''' <summary>
    ''' The first column is 0 wide, which hides the item text; the visible number is the subitem in
    ''' the second column.
    ''' </summary>
    Public Sub ListenIniteingabe()
        With ListView1
            .ForeColor = Color.Navy
            .Clear()
            .HeaderStyle = ColumnHeaderStyle.None
            .Columns.Add("leer", 0, HorizontalAlignment.Center)
            .Columns.Add("ID", 229, HorizontalAlignment.Center)
        End With

        With ListView2
            .ForeColor = Color.Green
            .Clear()
            .HeaderStyle = ColumnHeaderStyle.None
            .Columns.Add("leer", 0, HorizontalAlignment.Center)
            .Columns.Add("ID", 229, HorizontalAlignment.Center)
        End With

        With ListView3
            .ForeColor = Color.Black
            .Clear()
            .HeaderStyle = ColumnHeaderStyle.None
            .Columns.Add("leer", 0, HorizontalAlignment.Center)
            .Columns.Add("ID", 229, HorizontalAlignment.Center)
        End With
    End Sub

    Private Sub Frm_hauptform_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        ' In three-digit mode a fourth character empties the buffer: after typing "1234", the '4'
        ' is appended by KeyPress and KeyUp then clears it, so entry starts over.
        If TastaturPuffer.Length > 3 And Not My.Settings.Vierstellig Then TastaturPuffer.Clear()
        If TastaturPuffer.Length > 4 And My.Settings.Vierstellig Then TastaturPuffer.Clear()

        btn_nummer.Text = TastaturPuffer.ToString

        ' Enter with an empty buffer does nothing.
        If e.KeyCode = Keys.Enter And TastaturPuffer.Length > 0 Then
            NummerHinzufuegen()
        End If

    End Sub
    ''' <summary>
    ''' Pads the buffer with leading zeros to the configured width: "7" becomes "0007" in four-digit
    ''' mode and "42" becomes "042" in three-digit mode. Longer input is kept as it is, so a
    ''' four-character import line stays four characters in three-digit mode.
    ''' </summary>
    Public Sub NummerHinzufuegen()
        Dim NummerString As String = ""
        If My.Settings.Vierstellig Then
            If TastaturPuffer.Length = 1 Then NummerString = "000" & TastaturPuffer.ToString
            If TastaturPuffer.Length = 2 Then NummerString = "00" & TastaturPuffer.ToString
            If TastaturPuffer.Length = 3 Then NummerString = "0" & TastaturPuffer.ToString
            If TastaturPuffer.Length > 3 Then NummerString = TastaturPuffer.ToString
        Else
            If TastaturPuffer.Length = 1 Then NummerString = "00" & TastaturPuffer.ToString
            If TastaturPuffer.Length = 2 Then NummerString = "0" & TastaturPuffer.ToString
            If TastaturPuffer.Length > 2 Then NummerString = TastaturPuffer.ToString
        End If
        ' The label shows the number before the duplicate check; a duplicate only turns it
        ' OrangeRed.
        Label_nummer.Text = NummerString

        btn_nummer.Text = ""

        ' A number already present with status 1 or 2 is rejected; one in the third list (status
        ' 3) may be entered again.
        For x As Integer = 1 To MaxNummernListe
            If NummernListe(x).Nummer = NummerString And Not NummernListe(x).Status = 3 Then
                NummerString = ""
                Label_nummer.ForeColor = Color.OrangeRed
                Exit For
            End If
        Next

        If NummerString <> "" Then
            ' The number goes into the lowest free slot. When slots 1..1000 are all taken, nothing
            ' is stored and the label colour is left as it was.
            For x As Integer = 1 To MaxNummernListe
                If NummernListe(x).Nummer = "" Then 'neueingabe
                    NummernListe(x).Nummer = NummerString
                    NummernListe(x).Datum = CLng(Format(Now, "MMddHHmmss"))
                    NummernListe(x).Status = 1
                    Label_nummer.ForeColor = Color.White
                    Exit For
                End If
            Next
        End If

        ' The buffer is cleared before compaction and redraw, so the next keystroke starts a fresh
        ' number.
        TastaturPuffer.Clear()
        ListeAufraeumen()
        ShowListen()
        btn_fokus.Focus()
    End Sub
    ''' <summary>
    ''' Rebuilds every list from scratch in slot order, so list order always follows slot order in
    ''' NummernListe.
    ''' </summary>
    Public Sub ShowListen()

        'eingabe

        ListView1.Items.Clear()
        For x As Integer = 1 To MaxNummernListe
            If Not NummernListe(x).Nummer = "" And NummernListe(x).Status = 1 Then
                ' The number is added both as item text, which the click handlers read, and as the
                ' visible subitem.
                With ListView1.Items.Add(NummernListe(x).Nummer)
                    .UseItemStyleForSubItems = False
                    .SubItems.Add(NummernListe(x).Nummer)
                End With
            End If
        Next

        ListView2.Items.Clear()
        For x As Integer = 1 To MaxNummernListe
            If Not NummernListe(x).Nummer = "" And NummernListe(x).Status = 2 Then
                With ListView2.Items.Add(NummernListe(x).Nummer)
                    .UseItemStyleForSubItems = False
                    .SubItems.Add(NummernListe(x).Nummer)
                End With
            End If
        Next

        ListView3.Items.Clear()
        For x As Integer = 1 To MaxNummernListe
            If Not NummernListe(x).Nummer = "" And NummernListe(x).Status = 3 Then
                With ListView3.Items.Add(NummernListe(x).Nummer)
                    .UseItemStyleForSubItems = False
                    .SubItems.Add(NummernListe(x).Nummer)
                End With
            End If
        Next

        'Ausgabe
        Dim Platz As Integer = 1
        Frm_anzeige.ListView_big1.Items.Clear()
        Frm_anzeige.ListView_big2.Items.Clear()
        Frm_anzeige.ListView_big3.Items.Clear()
        For x As Integer = 1 To MaxNummernListe
            If Not NummernListe(x).Nummer = "" And NummernListe(x).Status = 1 Then
                If Platz <= 7 Then
                    Frm_anzeige.ListView_big1.Items.Add(NummernListe(x).Nummer)
                ElseIf Platz > 7 And Platz < 15 Then
                    Frm_anzeige.ListView_big2.Items.Add(NummernListe(x).Nummer)
                ElseIf Platz > 14 Then
                    Frm_anzeige.ListView_big3.Items.Add(NummernListe(x).Nummer)
                End If

                Platz += 1
            End If
        Next

        Platz = 1
        Frm_anzeige.ListView_big4.Items.Clear()
        Frm_anzeige.ListView_big5.Items.Clear()
        For x As Integer = 1 To MaxNummernListe
            If Not NummernListe(x).Nummer = "" And NummernListe(x).Status = 2 Then
                ' With the video panel visible, only the first two second-list numbers go into the
                ' large big4 list, otherwise the first four; the rest go to big5.
                If Frm_anzeige.Panel_Video.Visible Then
                    If Platz <= 2 Then
                        Frm_anzeige.ListView_big4.Items.Add(NummernListe(x).Nummer)
                    ElseIf Platz > 2 Then
                        Frm_anzeige.ListView_big5.Items.Add(NummernListe(x).Nummer)
                    End If
                Else
                    If Platz <= 4 Then
                        Frm_anzeige.ListView_big4.Items.Add(NummernListe(x).Nummer)
                    ElseIf Platz > 4 Then
                        Frm_anzeige.ListView_big5.Items.Add(NummernListe(x).Nummer)
                    End If
                End If


                Platz += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the first slot whose number matches is changed.
    ''' </summary>
    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListView1.Click
        If ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim AktuelleZeichenkette As String = ListView1.SelectedItems.Item(0).Text

        ' A red ListView1 means correction mode: the click clears the slot entirely. Otherwise the
        ' number moves to the second list.
        For x As Integer = 1 To MaxNummernListe
            If NummernListe(x).Nummer = AktuelleZeichenkette And NummernListe(x).Status = 1 Then
                'ab Status 2 ändern
                If ListView1.BackColor = Color.Red Then
                    NummernListe(x).Status = 0
                    NummernListe(x).Nummer = ""
                    NummernListe(x).Datum = 0
                    Exit For
                Else
                    'übernehmen
                    NummernListe(x).Status = 2
                End If
                Exit For
            End If
        Next


        ' Any click ends correction mode by resetting all three backgrounds.
        ListView1.BackColor = Color.White
        ListView2.BackColor = Color.White
        ListView3.BackColor = Color.White

        ListeAufraeumen()
        ShowListen()
        btn_fokus.Focus()
    End Sub
    Private Sub ListView2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListView2.Click
        If ListView2.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim AktuelleZeichenkette As String = ListView2.SelectedItems.Item(0).Text

        For x As Integer = 1 To MaxNummernListe
            ' Correction mode is read from ListView1's colour: the number goes back to the first
            ' list; otherwise it moves on to the third list.
            If NummernListe(x).Nummer = AktuelleZeichenkette And NummernListe(x).Status = 2 Then
                'löschen
                If ListView1.BackColor = Color.Red Then
                    NummernListe(x).Status = 1 'löschen
                Else
                    'übernehmen
                    NummernListe(x).Status = 3 'löschen
                End If
                Exit For
            End If
        Next


        ListView1.BackColor = Color.White
        ListView2.BackColor = Color.White
        ListView3.BackColor = Color.White

        ListeAufraeumen()
        ShowListen()
        btn_fokus.Focus()
    End Sub

    Private Sub ListView3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListView3.Click
        If ListView3.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim AktuelleZeichenkette As String = ListView3.SelectedItems.Item(0).Text

        For x As Integer = 1 To MaxNummernListe
            ' In correction mode the number returns to the second list. In Khaki single-delete
            ' mode the slot is cleared. A plain click changes no data.
            If NummernListe(x).Nummer = AktuelleZeichenkette And NummernListe(x).Status = 3 Then
                'wieder aufmachen
                If ListView1.BackColor = Color.Red Then
                    NummernListe(x).Status = 2 'löschen
                Else
                    'löschen
                    If ListView3.BackColor = Color.Khaki Then
                        NummernListe(x).Datum = 0 'löschen
                        NummernListe(x).Nummer = "" 'löschen
                        NummernListe(x).Status = 0 'löschen
                    End If
                End If

                Exit For
            End If
        Next


        ' Khaki mode stays on after a deletion, so several numbers can be removed in a row.
        If Not ListView3.BackColor = Color.Khaki Then
            ListView1.BackColor = Color.White
            ListView2.BackColor = Color.White
            ListView3.BackColor = Color.White
        End If

        ListeAufraeumen()
        ShowListen()
        btn_fokus.Focus()
    End Sub

    ''' <summary>
    ''' Toggles correction mode by colouring all three lists red or white, then saves.
    ''' </summary>
    Private Sub Btn_korrektur_Click(sender As Object, e As EventArgs) Handles btn_korrektur.Click
        If ListView1.BackColor = Color.Red Then
            ListView1.BackColor = Color.White
            ListView2.BackColor = Color.White
            ListView3.BackColor = Color.White
        Else
            ListView1.BackColor = Color.Red
            ListView2.BackColor = Color.Red
            ListView3.BackColor = Color.Red
        End If
        btn_fokus.Focus()
        SpeichereDaten()
    End Sub

    ''' <summary>
    ''' At each empty slot, the entries that follow are shifted down by one up to the next empty
    ''' slot, and the last moved position is reset to empty. With slots "101", "", "102", "": at
    ''' x=2, "102" moves to slot 2 and slot 3 is emptied (AktuellesElement = 3).
    ''' </summary>
    Public Sub ListeAufraeumen()

        'korrektur
        'status 1 = wartend
        'status 2 = ist in der Warteliste wartend und geht auf warte status ist in liste 2
        'status 3 = ist in abholliste ist in liste 3 
        'status 0 = beim einlesen der dateien und beim löschen auf 0
        Dim LoeschenVerschieben As Integer = 0
        Dim AktuellesElement As Integer = 0
        Dim AnzahlAbgeholt As Integer = 0

        For x As Integer = 1 To MaxNummernListe
            If NummernListe(x).Status = 3 Then
                AnzahlAbgeholt += 1
            End If

            'wenn Position leer ist dann
            If NummernListe(x).Nummer = "" Then
                'Liste verschieben
                For o As Integer = x To MaxNummernListe
                    If NummernListe(o + 1).Nummer = "" Then
                        NummernListe(o).Nummer = ""
                        NummernListe(o).Datum = 0
                        ' A reset slot gets Status 1, not 0; it still counts as free because
                        ' Nummer is "".
                        NummernListe(o).Status = 1
                        AktuellesElement = o
                        Exit For
                    End If

                    NummernListe(o) = NummernListe(o + 1)


                Next
                LoeschenVerschieben += 1

            End If
            ' Only two gaps are closed per call, so AnzahlAbgeholt counts collected entries only
            ' among the slots scanned up to this point.
            If LoeschenVerschieben > 1 Then
                Exit For
            End If
        Next

        ' With more than 8 collected entries, the lowest-placed collected one is cleared and the
        ' slots up to AktuellesElement shift down over it. AktuellesElement stays 0 when no gap
        ' was found, and then nothing is removed.
        If AnzahlAbgeholt > 8 Then
            'wenn status = 3 zähle -> wenn über 8 lösche davon die erste nummer und Liste verschieben
            For b As Integer = 1 To AktuellesElement
                ' Since AktuellesElement stays 0 without a gap, this loop then has no range to run
                ' over.
                If NummernListe(b).Status = 3 Then
                    NummernListe(b).Nummer = ""
                    NummernListe(b).Datum = 0
                    NummernListe(b).Status = 0
                    For d As Integer = b To AktuellesElement
                        NummernListe(d) = NummernListe(d + 1)

                    Next
                    Exit For
                End If

            Next

        End If


    End Sub

    ''' <summary>
    ''' Ignored during correction mode; otherwise toggles the third list between white and the Khaki
    ''' single-delete mode, then saves.
    ''' </summary>
    Private Sub Btn_einzelloeschen_Click(sender As Object, e As EventArgs) Handles btn_einzelloeschen.Click

        If ListView3.BackColor = Color.Red Then
            Exit Sub

        End If
        If ListView3.BackColor = Color.White Then
            ListView3.BackColor = Color.Khaki
        Else
            ListView3.BackColor = Color.White
        End If
        btn_fokus.Focus()
        SpeichereDaten()
    End Sub

    ''' <summary>
    ''' Only returns focus, so clicking the number display doesn't leave focus on it.
    ''' </summary>
    Private Sub Btn_nummer_Click(sender As Object, e As EventArgs) Handles btn_nummer.Click
        btn_fokus.Focus()
    End Sub
    ''' <summary>
    ''' The file name is relative, so it resolves against the current working directory;
    ''' FileMode.Create overwrites the previous save. Saving happens only through the calls in this
    ''' class, not after each added number.
    ''' </summary>
    Public Sub SpeichereDaten()
        'speichere daten
        Dim myStream = New FileStream("AlneRiaDaten.dat", FileMode.Create, FileAccess.Write)
        Serialize(myStream, NummernListe)
        myStream.Dispose()
    End Sub
    Public Sub Ladedaten()
        'Lade daten
        ReDim NummernListe(MaxNummernListe)
        If File.Exists("AlneRiaDaten.dat") Then
            Dim myStream = New FileStream("AlneRiaDaten.dat", FileMode.Open, FileAccess.Read)
            NummernListe = Deserialize(Of ListenStruktur())(myStream)
            myStream.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Selecting in the second list sets the display label from the TextMitteUnten setting.
    ''' </summary>
    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged
        Frm_anzeige.Label4.Text = My.Settings.TextMitteUnten
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        ' When IstDemo returns true, selecting in the first list replaces the display label text
        ' with a demo notice.
        If IstDemo() Then
            'demoinfo
            'demo beschränkung und einblendung
            Frm_anzeige.Label4.Text = "Unlizenzierte Demoversion von TorleVia Self Service Display!"
        End If
    End Sub
End Class
