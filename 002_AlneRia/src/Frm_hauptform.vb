' Runs a number board: numbers come from the keyboard or from a text file dropped into a data
' folder, and each moves through three states, open, ready and done, by clicks on three lists. All
' states live in one array, NummernListe. Every change runs ListeAufraeumen to close gaps and trim
' old done entries, then ShowListen to redraw this form's lists and the large lists on
' Frm_anzeige. A timer drives the clock, the file import, a picture slideshow and a
' screen-captured preview. The array is saved on close, before configuration and when the
' correction and delete modes are toggled, and read back on load.
Imports System.IO
Imports System.Text

Public Class Frm_hauptform

	Public VariableProduktVersion As String = "Version 28.07.2021"

	''' <summary>
	''' Written whole to AlneRiaDaten.dat and read back on start. Status 0 is empty, 1 open, 2
	''' ready, 3 done, matching ListView1 to ListView3.
	''' </summary>
	<Serializable>
	Structure ListenStruktur
		Public Nummer As String
		Public Datum As Long
		Public Status As Integer
	End Structure

	Public MaxNummernListe As Integer = 1000

	''' <summary>
	''' Holds MaxNummernListe + 1 slots, 0 to 1000, but every loop runs from 1, so slot 0 is only
	''' ever saved and loaded. A slot counts as empty when Nummer is "", whatever its Status,
	''' because ListeAufraeumen leaves freed slots with Status 1.
	''' </summary>
	Public NummernListe(MaxNummernListe) As ListenStruktur

	''' <summary>
	''' Counts timer ticks so the file import runs on every second tick.
	''' </summary>
	Public TimerZaehler As Integer = 0
	''' <summary>
	''' Lines of the import file, from index 1 up; it doubles in size when a file has more lines
	''' than fit.
	''' </summary>
	Public InputPufferString(1000) As String
	''' <summary>
	''' Starts at 5 so the first tick already passes the "&gt; 5" test and shows a picture at once;
	''' after that it fires every sixth tick.
	''' </summary>
	Public Bildtimer As Integer = 5
	''' <summary>
	''' Index in BilderListe where the next picture search starts; it ends one past the picture just
	''' shown.
	''' </summary>
	Public AktuellesBild As Integer = 0
	''' <summary>
	''' Collects the typed characters until Enter; the 5 is only the starting capacity, and the
	''' length limits are enforced in KeyUp.
	''' </summary>
	Public TastaturPuffer As New StringBuilder("", 5)
	Public EingabeString As String = ""

	Public BilderListe As New List(Of String)

	Private Sub Frm_hauptform_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		SpeichereDaten()
	End Sub

	Private Sub Frm_hauptform_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
		' Every printable character is kept, not only digits. Enter is a control character, so it
		' never enters the buffer and KeyUp can act on it.
		If Not Char.IsControl(e.KeyChar) Then TastaturPuffer.Append(e.KeyChar)
	End Sub

	Private Sub Frm_hauptform_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		Me.Text = "AlneRia Display ©" & Year(Now).ToString & " " & "kassenanbieter.example | " & VariableProduktVersion

		' Loads the list before the lists are drawn, so the first ShowListen already shows the
		' saved numbers.
		Ladedaten()

		If My.Settings.Vierstellig = True Then
			Label_stellen.Text = "4-" & vbCrLf & "stellig"
			Label_nummer.Text = "0000"
		Else
			Label_stellen.Text = "3-" & vbCrLf & "stellig"
			Label_nummer.Text = "000"
		End If

		Frm_anzeige.Show()
		Frm_anzeige.BringToFront()

		ListenInitAusgabe()
		ListenIniteingabe()

		ShowListen()

		btn_fokus.Focus()

		Me.BringToFront()
		' Keeps this form above the display form, which was brought to front just before.
		Me.TopMost = True

	End Sub

	Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

		' The clock updates on every tick; the import and the pictures run only on their own tick
		' counts below.
		Label_uhrzeit.Text = Format(Now, "HH:mm")
		If Frm_anzeige.Visible = True Then Frm_anzeige.Label_Uhrzeit.Text = Format(Now, "HH:mm")

		TimerZaehler += 1

		If TimerZaehler > 1 Then

			TimerZaehler = 0

			Dim datenfile As String = IO.Path.Combine(My.Settings.FlexX_Datenverzeichnis, "ausgabenummern.txt")
			If IO.File.Exists(datenfile) Then
				Me.Text = "TorleVia SelfService file import " & datenfile
				Dim EinzelZeile As String = ""
				' The whole file is read first and deleted before any line is added, so a file
				' that is written again later is picked up as new input on a later tick.
				Dim sr As New StreamReader(datenfile)
				Dim aktuellerZeiger As Integer = 1
				Do
					EinzelZeile = sr.ReadLine
					If EinzelZeile IsNot Nothing Then
						' Grows the buffer as needed: at the 1001st line the array is resized to
						' 2002 slots, keeping the lines already read.
						If aktuellerZeiger > InputPufferString.GetUpperBound(0) Then ReDim Preserve InputPufferString(aktuellerZeiger * 2)
						InputPufferString(aktuellerZeiger) = EinzelZeile
						aktuellerZeiger += 1
					End If
				Loop Until EinzelZeile Is Nothing
				sr.Close()

				System.IO.File.Delete(datenfile)

				' aktuellerZeiger is one past the last stored line, so this covers exactly the
				' lines just read.
				For a = 1 To aktuellerZeiger - 1

					TastaturPuffer.Clear()
					' Each imported line is trimmed and cut to four characters: "0123456" gives
					' "0123", "42" stays "42" and is zero-padded like a typed entry. Blank lines
					' are skipped below.
					TastaturPuffer.Append(Microsoft.VisualBasic.Left(Trim(InputPufferString(a)), 4))

					If Trim(TastaturPuffer.ToString) = "" Then
						TastaturPuffer.Clear()
					Else
						NummerHinzufuegen()
					End If


				Next

			Else
				Me.Text = "TorleVia SelfService ©" & Year(Now).ToString & " " & "kassenanbieter.example | " & VariableProduktVersion
			End If

		End If

		Bildtimer += 1

		If Bildtimer > 5 Then

			Bildtimer = 0

			If My.Settings.Bildordner <> "" Then

				BilderListe.Clear()
				' The list is rebuilt from the folder on each run, so pictures that are added or
				' removed show up without a restart.
				SeekFiles(My.Settings.Bildordner, BilderListe)

				If BilderListe.Count > 0 Then
					' Each file checked moves AktuellesBild on by one, and files that are not
					' pictures are passed over. Example: with a.txt, b.jpg, c.png and a start at
					' 0, a.txt gives 1, b.jpg gives 2 and is shown; the next run shows c.png and
					' wraps to 0.
					For i = AktuellesBild To BilderListe.Count - 1
						AktuellesBild += 1
						If UCase(BilderListe(i)).EndsWith(".JPG") Or UCase(BilderListe(i)).EndsWith(".GIF") Or UCase(BilderListe(i)).EndsWith(".BMP") Or UCase(BilderListe(i)).EndsWith(".PNG") Then
							ErsetzeHintergrundbild(Frm_anzeige.Panel_Video, Image.FromFile(BilderListe(i)))
							Exit For
						End If
					Next

					' Wraps back to the first picture once the last entry has been passed.
					If AktuellesBild >= BilderListe.Count Then

						AktuellesBild = 0

					End If
				End If

			End If

			If Not My.Settings.KeineVorschau Then

				' Lets the display form repaint before it is captured. CopyFromScreen copies
				' whatever is on screen in that rectangle, including any window lying over it.
				Application.DoEvents()

				Dim Vorschaubild As New Bitmap(Frm_anzeige.Width, Frm_anzeige.Height)
				Dim g As Graphics = Graphics.FromImage(Vorschaubild)
				g.CopyFromScreen(Frm_anzeige.Location.X, Frm_anzeige.Location.Y, 0, 0, Frm_anzeige.Size)
				g.Dispose()
				ErsetzeHintergrundbild(Panel_VideoThumb, Vorschaubild)

			End If

		End If

	End Sub

	Private Sub Btn_config_Click(sender As Object, e As EventArgs) Handles btn_config.Click

		SpeichereDaten()

		' Stops the timer so no import or picture change runs while the configuration dialog is
		' open.
		Timer1.Enabled = False

		Frm_anzeige.Close()

		' Without this the dialog could end up behind this topmost form.
		Me.TopMost = False

		Frm_konfig.ShowDialog()

		Frm_anzeige.Show()
		Frm_anzeige.BringToFront()

		' Both lists are rebuilt after the dialog, so colors from the settings are applied again.
		ListenInitAusgabe()
		ListenIniteingabe()

		ShowListen()

		btn_fokus.Focus()

		Me.BringToFront()
		Me.TopMost = True

		Timer1.Enabled = True

	End Sub

	Private Sub Btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click

		Me.Close()

	End Sub

	''' <summary>
	''' ListView.Clear also removes the columns, so each call adds exactly one column again and this
	''' can run after every configuration. The first ForeColor is overridden by the setting a few
	''' lines later.
	''' </summary>
	Sub ListenInitAusgabe()

		With Frm_anzeige.ListView_big1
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
	''' Sets up the three operator lists: open (ListView1), ready (ListView2) and done (ListView3).
	''' </summary>
	Sub ListenIniteingabe()

		With ListView1
			.ForeColor = Color.Navy
			.Clear()
			.HeaderStyle = ColumnHeaderStyle.None
			.Columns.Add("ID", 158, HorizontalAlignment.Center)
			.Font = New Font("Tahoma", 24, FontStyle.Bold)
		End With

		With ListView2
			.ForeColor = Color.Green
			.Clear()
			.HeaderStyle = ColumnHeaderStyle.None
			.Columns.Add("ID", 158, HorizontalAlignment.Center)
			.Font = New Font("Tahoma", 24, FontStyle.Bold)
		End With

		With ListView3
			.ForeColor = Color.Black
			.Clear()
			.HeaderStyle = ColumnHeaderStyle.None
			.Columns.Add("ID", 158, HorizontalAlignment.Center)
			.Font = New Font("Tahoma", 24, FontStyle.Bold)
		End With


	End Sub

	Private Sub Frm_hauptform_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp

		' KeyPress has already appended the character, so the character that goes over the limit
		' empties the buffer. Example: in three-digit mode, typing 1, 2, 3, 4 leaves an empty
		' buffer.
		If TastaturPuffer.Length > 3 And Not My.Settings.Vierstellig Then TastaturPuffer.Clear()
		If TastaturPuffer.Length > 4 And My.Settings.Vierstellig Then TastaturPuffer.Clear()
		btn_nummer.Text = TastaturPuffer.ToString & vbCrLf & "manuell"

		If e.KeyCode = Keys.Enter And TastaturPuffer.Length > 0 Then _
			NummerHinzufuegen()

	End Sub

	''' <summary>
	''' Pads the buffer to the configured width: "7" becomes "0007" or "007", and "42" becomes "042"
	''' in three-digit mode. A longer buffer is kept as it is, so a four-character import line stays
	''' four characters even in three-digit mode.
	''' </summary>
	Sub NummerHinzufuegen()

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

		Label_nummer.Text = NummerString
		btn_nummer.Text = vbCrLf & "manuell"

		' A number already present and not done is refused and shown in red. Once its entry is
		' done (status 3), the same number can be entered again.
		For index = 1 To MaxNummernListe

			If NummernListe(index).Nummer = NummerString And NummernListe(index).Status <> 3 Then
				NummerString = ""
				Label_nummer.ForeColor = Color.Red
				Exit For
			End If

		Next

		If NummerString = "" Then
			'nichts
		Else

			' Takes the first empty slot; because ListeAufraeumen keeps entries packed, new
			' numbers end up behind the existing ones. If all slots are full, the number is
			' dropped without a message.
			For index = 1 To MaxNummernListe

				If NummernListe(index).Nummer = "" Then

					NummernListe(index).Nummer = NummerString
					' Packs month, day, hour, minute and second as digits into a Long; a leading
					' zero in the month disappears in the conversion.
					NummernListe(index).Datum = CLng(Format(Now, "MMddHHmmss"))
					NummernListe(index).Status = 1
					Label_nummer.ForeColor = Color.Green

					Exit For

				End If

			Next

		End If

		TastaturPuffer.Clear()

		ListeAufraeumen()
		ShowListen()

		btn_fokus.Focus()


	End Sub

	''' <summary>
	''' Each status gets its own pass in array order, so every list shows entries in the order they
	''' were added.
	''' </summary>
	Sub ShowListen()

		ListView1.Items.Clear()
		For cc = 1 To MaxNummernListe
			If NummernListe(cc).Nummer <> "" And NummernListe(cc).Status = 1 Then ListView1.Items.Add(NummernListe(cc).Nummer)
		Next

		ListView2.Items.Clear()
		For cc = 1 To MaxNummernListe
			If NummernListe(cc).Nummer <> "" And NummernListe(cc).Status = 2 Then ListView2.Items.Add(NummernListe(cc).Nummer)
		Next

		ListView3.Items.Clear()
		For cc = 1 To MaxNummernListe
			If NummernListe(cc).Nummer <> "" And NummernListe(cc).Status = 3 Then ListView3.Items.Add(NummernListe(cc).Nummer)
		Next


		Dim Platz As Integer = 1
		Frm_anzeige.ListView_big1.Items.Clear()
		Frm_anzeige.ListView_big2.Items.Clear()
		Frm_anzeige.ListView_big3.Items.Clear()

		For cc = 1 To MaxNummernListe
			If NummernListe(cc).Nummer <> "" And NummernListe(cc).Status = 1 Then
				' The open numbers fill the display columns in blocks: entries 1 to 7 go to big1,
				' 8 to 14 to big2 and all later ones to big3. For example, 10 open numbers give 7
				' in big1 and 3 in big2.
				If Platz <= 7 Then
					Frm_anzeige.ListView_big1.Items.Add(NummernListe(cc).Nummer)
				ElseIf Platz > 7 And Platz < 15 Then
					Frm_anzeige.ListView_big2.Items.Add(NummernListe(cc).Nummer)
				ElseIf Platz > 14 Then
					Frm_anzeige.ListView_big3.Items.Add(NummernListe(cc).Nummer)
				End If
				Platz += 1
			End If
		Next

		Platz = 1
		Frm_anzeige.ListView_big4.Items.Clear()
		Frm_anzeige.ListView_big5.Items.Clear()

		For cc = 1 To MaxNummernListe
			If NummernListe(cc).Nummer <> "" And NummernListe(cc).Status = 2 Then
				' While the video panel is visible, only the first 2 ready numbers go into the
				' large big4 list instead of 4; the rest go to big5.
				If Frm_anzeige.Panel_Video.Visible = True Then
					If Platz <= 2 Then
						Frm_anzeige.ListView_big4.Items.Add(NummernListe(cc).Nummer)
					ElseIf Platz > 2 Then
						Frm_anzeige.ListView_big5.Items.Add(NummernListe(cc).Nummer)
					End If
				Else
					If Platz <= 4 Then
						Frm_anzeige.ListView_big4.Items.Add(NummernListe(cc).Nummer)
					ElseIf Platz > 4 Then
						Frm_anzeige.ListView_big5.Items.Add(NummernListe(cc).Nummer)
					End If
				End If
				Platz += 1
			End If
		Next

	End Sub

	''' <summary>
	''' A red ListView1 marks correction mode. There a click on an open number removes it entirely;
	''' otherwise the number moves to ready.
	''' </summary>
	Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click

		If ListView1.SelectedItems.Count = 0 Then Exit Sub

		Dim AktuelleZeichenkette As String = ListView1.SelectedItems(0).Text

		For cc = 1 To MaxNummernListe
			If NummernListe(cc).Nummer = AktuelleZeichenkette And NummernListe(cc).Status = 1 Then
				If ListView1.BackColor = Color.Red Then
					NummernListe(cc).Status = 0
					NummernListe(cc).Nummer = ""
					NummernListe(cc).Datum = 0
				Else
					NummernListe(cc).Status = 2
				End If
				Exit For
			End If
		Next

		' Every action leaves correction mode, and delete mode as well.
		ListView1.BackColor = Color.White
		ListView2.BackColor = Color.White
		ListView3.BackColor = Color.White

		ListeAufraeumen()
		ShowListen()

		btn_fokus.Focus()


	End Sub

	Private Sub ListView2_Click(sender As Object, e As EventArgs) Handles ListView2.Click

		If ListView2.SelectedItems.Count = 0 Then Exit Sub

		Dim AktuelleZeichenkette As String = ListView2.SelectedItems(0).Text

		For cc = 1 To MaxNummernListe
			If NummernListe(cc).Nummer = AktuelleZeichenkette And NummernListe(cc).Status = 2 Then
				' In correction mode a ready number goes back to open; otherwise it becomes done.
				If ListView1.BackColor = Color.Red Then
					NummernListe(cc).Status = 1
				Else
					NummernListe(cc).Status = 3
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


	Private Sub ListView3_Click(sender As Object, e As EventArgs) Handles ListView3.Click

		If ListView3.SelectedItems.Count = 0 Then Exit Sub

		Dim AktuelleZeichenkette As String = ListView3.SelectedItems(0).Text

		For cc = 1 To MaxNummernListe
			' In correction mode a done number goes back to ready. With ListView3 in khaki delete
			' mode it is removed, and otherwise the click changes nothing.
			If NummernListe(cc).Nummer = AktuelleZeichenkette And NummernListe(cc).Status = 3 Then
				If ListView1.BackColor = Color.Red Then
					NummernListe(cc).Status = 2
				Else
					If ListView3.BackColor = Color.Khaki Then
						NummernListe(cc).Datum = 0
						NummernListe(cc).Nummer = ""
						NummernListe(cc).Status = 0
					End If
				End If
				Exit For
			End If
		Next

		' Delete mode stays on after a removal, so several done numbers can be removed in a row
		' until the delete button is pressed again.
		If ListView3.BackColor <> Color.Khaki Then
			ListView1.BackColor = Color.White
			ListView2.BackColor = Color.White
			ListView3.BackColor = Color.White
		End If

		ListeAufraeumen()
		ShowListen()

		btn_fokus.Focus()

	End Sub

	''' <summary>
	''' Toggles correction mode on all three lists; ListView1's color is what the click handlers
	''' test.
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
	''' Closes gaps: each run of entries after an empty slot moves up one place, keeping entry
	''' order, and it stops at the second empty slot.
	''' Example: A,_,B,C,_ becomes A,B,C,_,_ with AktuellesElement = 4, the first free slot.
	''' </summary>
	Sub ListeAufraeumen()

		' Stays 0 when no empty slot is found, which skips the trimming below.
		Dim AktuellesElement As Integer = 0
		Dim LoeschenVerschieben As Integer = 0
		' Counts done entries only in the slots scanned before the loop stops.
		Dim AnzahlAbgeholt As Integer = 0

		For tx1 = 1 To MaxNummernListe

			If NummernListe(tx1).Status = 3 Then AnzahlAbgeholt += 1

			If NummernListe(tx1).Nummer = "" Then

				For tx2 = tx1 To MaxNummernListe

					' When the next slot is empty, this slot is cleared and recorded as the first
					' free slot, which ends the shift.
					If NummernListe(tx2 + 1).Nummer = "" Then

						NummernListe(tx2).Nummer = ""
						NummernListe(tx2).Datum = 0
						NummernListe(tx2).Status = 1
						AktuellesElement = tx2
						Exit For

					End If

					NummernListe(tx2) = NummernListe(tx2 + 1)

				Next

				LoeschenVerschieben += 1

			End If

			' Stops once a second empty slot has been reached, so each call closes at most one run
			' of gaps.
			If LoeschenVerschieben > 1 Then Exit For

		Next

		' With more than 8 done entries counted, the first done entry in the packed part is
		' removed and the entries behind it move up one. Only one entry goes per call, so 9 done
		' entries drop to 8.
		If AnzahlAbgeholt > 8 Then

			For ff = 1 To AktuellesElement

				If NummernListe(ff).Status = 3 Then

					NummernListe(ff).Nummer = ""
					NummernListe(ff).Datum = 0
					NummernListe(ff).Status = 0

					For tx1 = ff To AktuellesElement

						NummernListe(tx1) = NummernListe(tx1 + 1)

					Next

					Exit For

				End If

			Next

		End If

	End Sub

	Private Sub Btn_einzelloeschen_Click(sender As Object, e As EventArgs) Handles btn_einzelloeschen.Click

		' Delete mode cannot be switched while correction mode is on.
		If ListView3.BackColor = Color.Red Then Exit Sub

		If ListView3.BackColor = Color.White Then

			ListView3.BackColor = Color.Khaki

		Else

			ListView3.BackColor = Color.White

		End If

		btn_fokus.Focus()

		SpeichereDaten()

	End Sub

	Private Sub Btn_nummer_Click(sender As Object, e As EventArgs) Handles btn_nummer.Click

		btn_fokus.Focus()

	End Sub

	''' <summary>
	''' The relative path resolves against the working directory, and FileMode.Create replaces the
	''' previous file on every save.
	''' </summary>
	Sub SpeichereDaten()

		Dim myStream As New FileStream("AlneRiaDaten.dat", FileMode.Create, FileAccess.Write)
		Serialize(myStream, NummernListe)
		myStream.Dispose()
	End Sub

	Sub Ladedaten()

		' Gives a blank list of the full size when no file exists. A loaded array replaces it and
		' must have at least MaxNummernListe + 1 slots, or the loops that run up to
		' MaxNummernListe would go past its end.
		ReDim NummernListe(MaxNummernListe)

		If Not IO.File.Exists("AlneRiaDaten.dat") Then Exit Sub

		Dim myStream As New FileStream("AlneRiaDaten.dat", FileMode.Open, FileAccess.Read)
		NummernListe = Deserialize(Of ListenStruktur())(myStream)
		myStream.Dispose()

	End Sub

	Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged
		Frm_anzeige.Label4.Text = My.Settings.TextMitteUnten
	End Sub

	Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

		' In demo mode, clicking in the open list replaces the display's bottom text with the demo
		' notice.
		If IstDemo() = True Then
			Frm_anzeige.Label4.Text = "Unlizenzierte Demoversion von AlneRia Display!"
		End If

	End Sub

End Class
