Imports System.Drawing.Imaging

''' <summary>The jobs of the operator window, each run in both programs.</summary>
Public Class AblaufTests

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Start_zeigt_die_gespeicherten_Nummern_die_Stellen_und_die_Uhrzeit(name As String)
        ' Programm.Mit runs this body on its own STA thread, in a new data folder with the
        ' settings reset to their defaults. It disposes every open form afterwards and then
        ' rethrows any failure, so each test starts from the same state.
        Programm.Mit(name, Sub(p)
                               p.Starte()
                               ' Three numbers are typed. 002 and 003 are clicked out of the open
                               ' list, then 003 out of the ready list, so that each of the three
                               ' lists holds exactly one number when saving.
                               p.Tippe("1" & vbLf & "2" & vbLf & "3" & vbLf)
                               p.Klicke("ListView1", "002")
                               p.Klicke("ListView1", "003")
                               p.Klicke("ListView2", "003")
                               ' SpeichereDaten is called by reflection, and then the window is
                               ' disposed. The restart below can only find these numbers if they
                               ' were written to the data folder.
                               Programm.Rufe(p.Haupt, "SpeichereDaten")
                               p.Haupt.Dispose()
                               ' Vierstellig is switched on only after saving. The restored
                               ' numbers still read 001, 002 and 003, while Label_stellen must
                               ' already show the new setting with its leading 4-.
                               p.Einstellungen("Vierstellig") = True

                               p.Starte()
                               ' The reloaded lists must mirror the saved state list by list. The
                               ' customer display must show the open number in ListView_big1 and
                               ' the ready one in ListView_big4.
                               Assert.Equal({"001"}, Programm.Nummern(p.Haupt, "ListView1"))
                               Assert.Equal({"002"}, Programm.Nummern(p.Haupt, "ListView2"))
                               Assert.Equal({"003"}, Programm.Nummern(p.Haupt, "ListView3"))
                               Assert.Equal({"001"}, Programm.Nummern(p.Anzeige(), "ListView_big1"))
                               Assert.Equal({"002"}, Programm.Nummern(p.Anzeige(), "ListView_big4"))
                               Assert.StartsWith("4-", Programm.Element(Of Label)(p.Haupt, "Label_stellen").Text)
                               ' The minute can roll over between reading the clock and the tick,
                               ' so the readings from before and after the tick are both accepted.
                               ' Left(…, 5) keeps the HH:mm part of a label text that may carry
                               ' more than that.
                               Dim zeiten = {Format(Now, "HH:mm")}
                               p.Tick()
                               zeiten = zeiten.Append(Format(Now, "HH:mm")).ToArray()
                               Assert.Contains(Left(Programm.Element(Of Label)(p.Haupt, "Label_uhrzeit").Text, 5), zeiten)
                               Assert.Contains(Programm.Element(Of Label)(p.Anzeige(), "Label_Uhrzeit").Text, zeiten)
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Getippte_Nummern_kommen_aufgefuellt_in_die_Listen_doppelte_und_zu_lange_nicht(name As String)
        Programm.Mit(name, Sub(p)
                               p.Starte()
                               ' With the default settings from Mit, a single 7 followed by Enter
                               ' is padded to 007. It must appear at once in both the operator
                               ' list and the customer display.
                               p.Tippe("7" & vbLf)
                               Assert.Equal({"007"}, Programm.Nummern(p.Haupt, "ListView1"))
                               Assert.Equal({"007"}, Programm.Nummern(p.Anzeige(), "ListView_big1"))
                               ' The colour of Label_nummer is kept so that the duplicate below
                               ' can be told apart. A changed colour is the only visible sign this
                               ' test checks for a rejected number.
                               Dim farbe = Programm.Element(Of Label)(p.Haupt, "Label_nummer").ForeColor

                               p.Tippe("7" & vbLf)
                               Assert.NotEqual(farbe, Programm.Element(Of Label)(p.Haupt, "Label_nummer").ForeColor)
                               ' 1234 has four digits, which is too long while Vierstellig is off.
                               ' The list must stay at the single 007, which also shows that the
                               ' duplicate 7 was not added.
                               p.Tippe("1234" & vbLf)
                               Assert.Equal({"007"}, Programm.Nummern(p.Haupt, "ListView1"))
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Die_Importdatei_wird_jeden_zweiten_Tick_gelesen_und_geloescht(name As String)
        Programm.Mit(name, Sub(p)
                               ' Mit makes the data folder the working directory as well, so the
                               ' file is written where the program looks for it. The empty line
                               ' between the two numbers must be skipped.
                               Dim datei = Path.Combine(p.Ordner, "ausgabenummern.txt")
                               File.WriteAllLines(datei, {"123", "", "45"})
                               p.Starte()
                               ' After the first tick the file is still there, so the import does
                               ' not run on every tick. On the second tick 123 and 45 are read, 45
                               ' is padded to 045, and the file is deleted.
                               p.Tick()
                               Assert.True(File.Exists(datei))
                               p.Tick()
                               Assert.False(File.Exists(datei))
                               Assert.Equal({"123", "045"}, Programm.Nummern(p.Haupt, "ListView1"))
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Ein_Klick_auf_eine_offene_Nummer_macht_sie_abholbereit(name As String)
        Programm.Mit(name, Sub(p)
                               p.Starte()
                               ' Five numbers are made ready in order. The customer display puts
                               ' the first four into ListView_big4, and the fifth spills over into
                               ' ListView_big5.
                               p.Tippe("1" & vbLf & "2" & vbLf & "3" & vbLf & "4" & vbLf & "5" & vbLf)
                               For Each nummer In {"001", "002", "003", "004", "005"}
                                   p.Klicke("ListView1", nummer)
                               Next
                               Assert.Empty(Programm.Nummern(p.Haupt, "ListView1"))
                               Assert.Equal(5, Programm.Nummern(p.Haupt, "ListView2").Length)
                               Assert.Equal({"001", "002", "003", "004"}, Programm.Nummern(p.Anzeige(), "ListView_big4"))
                               Assert.Equal({"005"}, Programm.Nummern(p.Anzeige(), "ListView_big5"))

                               ' A collected number entered again is a new open entry of its own.
                               p.Klicke("ListView2", "001")
                               ' The 001 clicked in ListView2 has moved to ListView3. Typing 1
                               ' again is accepted as a new open entry, and once it is made ready
                               ' and collected, ListView3 holds two separate 001 entries.
                               p.Tippe("1" & vbLf)
                               p.Klicke("ListView1", "001")
                               Assert.Empty(Programm.Nummern(p.Haupt, "ListView1"))
                               Assert.Equal({"001"}, Programm.Nummern(p.Haupt, "ListView3"))
                               p.Klicke("ListView2", "001")
                               Assert.Equal({"001", "001"}, Programm.Nummern(p.Haupt, "ListView3"))
                               ' Correction acts on one click, so the first click on a 001 in
                               ' ListView3 moves it back to ListView2. With single delete switched
                               ' on, the next click removes the other 001, leaving ListView3 empty
                               ' while 001 is ready again.
                               p.Knopf("btn_korrektur")
                               p.Klicke("ListView3", "001")
                               p.Knopf("btn_einzelloeschen")
                               p.Klicke("ListView3", "001")
                               Assert.Empty(Programm.Nummern(p.Haupt, "ListView3"))
                               Assert.Contains("001", Programm.Nummern(p.Haupt, "ListView2"))
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Abgeholte_Nummern_bleiben_bis_acht(name As String)
        Programm.Mit(name, Sub(p)
                               p.Starte()
                               ' Ten numbers, 001 to 010, are made ready and then all collected in
                               ' order. ListView3 keeps only the last eight, so 001 and 002 drop
                               ' out, which Skip(2) expresses.
                               Dim nummern = Enumerable.Range(1, 10).Select(Function(i) Format(i, "000")).ToArray()
                               p.Tippe(String.Join(vbLf, Enumerable.Range(1, 10)) & vbLf)
                               For Each nummer In nummern
                                   p.Klicke("ListView1", nummer)
                               Next
                               For Each nummer In nummern
                                   p.Klicke("ListView2", nummer)
                               Next
                               Assert.Empty(Programm.Nummern(p.Haupt, "ListView2"))
                               Assert.Equal(nummern.Skip(2), Programm.Nummern(p.Haupt, "ListView3"))
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Rueckgaengig_wirkt_auf_einen_Klick(name As String)
        Programm.Mit(name, Sub(p)
                               p.Starte()
                               ' The setup leaves 001 open, 002 ready and 003 collected, one
                               ' number in each list, so each correction click below can be
                               ' checked as a single move.
                               p.Tippe("1" & vbLf & "2" & vbLf & "3" & vbLf)
                               p.Klicke("ListView1", "002")
                               p.Klicke("ListView1", "003")
                               p.Klicke("ListView2", "003")

                               ' Correction is pressed again before each click because it covers
                               ' only one click. In ListView1 it removes the number, in ListView2
                               ' it moves it back to open, and in ListView3 it moves it back to
                               ' ready.
                               p.Knopf("btn_korrektur")
                               p.Klicke("ListView1", "001")
                               Assert.Empty(Programm.Nummern(p.Haupt, "ListView1"))
                               p.Knopf("btn_korrektur")
                               p.Klicke("ListView2", "002")
                               Assert.Equal({"002"}, Programm.Nummern(p.Haupt, "ListView1"))
                               p.Knopf("btn_korrektur")
                               p.Klicke("ListView3", "003")
                               Assert.Equal({"003"}, Programm.Nummern(p.Haupt, "ListView2"))
                               Assert.Empty(Programm.Nummern(p.Haupt, "ListView3"))

                               ' Without a new press the next click is a normal one and collects
                               ' 003 again, which shows that correction switched itself off.
                               p.Klicke("ListView2", "003")
                               Assert.Equal({"003"}, Programm.Nummern(p.Haupt, "ListView3"))
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Loeschen_entfernt_abgeholte_Nummern_solange_es_an_ist(name As String)
        Programm.Mit(name, Sub(p)
                               p.Starte()
                               p.Tippe("1" & vbLf & "2" & vbLf & "3" & vbLf)
                               ' Each number is made ready and then collected, so ListView3 holds
                               ' 001, 002 and 003.
                               For Each nummer In {"001", "002", "003"}
                                   p.Klicke("ListView1", nummer)
                                   p.Klicke("ListView2", nummer)
                               Next
                               ' ListView3 must turn red when single delete is switched on, even
                               ' straight after correction. The correction press that follows must
                               ' leave delete off, because the next einzelloeschen press below
                               ' switches it on rather than off.
                               p.Knopf("btn_korrektur")
                               p.Knopf("btn_einzelloeschen")
                               Assert.Equal(Color.Red, Programm.Element(Of ListView)(p.Haupt, "ListView3").BackColor)
                               p.Knopf("btn_korrektur")

                               ' Single delete stays on across clicks, so two clicks remove 001
                               ' and 002. A second press switches it off, and the click on 003
                               ' then leaves 003 in place.
                               p.Knopf("btn_einzelloeschen")
                               p.Klicke("ListView3", "001")
                               p.Klicke("ListView3", "002")
                               Assert.Equal({"003"}, Programm.Nummern(p.Haupt, "ListView3"))
                               p.Knopf("btn_einzelloeschen")
                               p.Klicke("ListView3", "003")
                               Assert.Equal({"003"}, Programm.Nummern(p.Haupt, "ListView3"))
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Die_Bilder_des_Ordners_erscheinen_reihum_und_die_Vorschau_zeigt_die_Anzeige(name As String)
        Programm.Mit(name, Sub(p)
                               ' Pictures of 1x1, 2x2 and 3x3 pixels are written, the two larger
                               ' ones into the subfolder unter, next to a text file. The slideshow
                               ' must therefore include subfolders and pass over files that are
                               ' not pictures.
                               Dim bilder = Directory.CreateDirectory(Path.Combine(p.Ordner, "bilder")).FullName
                               For Each groesse In {1, 2, 3}
                                   Using bild As New Bitmap(groesse, groesse)
                                       bild.Save(Path.Combine(If(groesse > 1, Directory.CreateDirectory(Path.Combine(bilder, "unter")).FullName, bilder), groesse & ".png"), ImageFormat.Png)
                                   End Using
                               Next
                               File.WriteAllText(Path.Combine(bilder, "c.txt"), "kein Bild")
                               p.Einstellungen("Bildordner") = bilder
                               p.Starte()

                               ' Each picture tick shows the next picture; the one before is released.
                               Dim gezeigt As New List(Of Image), vorschauen As New List(Of Image), breiten As New List(Of Integer)
                               ' Thirteen ticks are sampled at ticks 1, 7 and 13, where i Mod 6 is
                               ' 1. The three sampled widths, once sorted, must be 1, 2 and 3, so
                               ' each picture was shown exactly once.
                               For i = 1 To 13
                                   p.Tick()
                                   If i Mod 6 <> 1 Then Continue For
                                   gezeigt.Add(Programm.Element(Of Panel)(p.Anzeige(), "Panel_Video").BackgroundImage)
                                   breiten.Add(gezeigt.Last().Width)
                                   vorschauen.Add(Programm.Element(Of Panel)(p.Haupt, "Panel_VideoThumb").BackgroundImage)
                               Next
                               Assert.Equal({1, 2, 3}, breiten.OrderBy(Function(b) b))
                               ' The first two shown pictures and the first two previews must have
                               ' been disposed when they were replaced. Reading Width on a
                               ' disposed GDI+ Image throws ArgumentException.
                               For Each altes In gezeigt.Take(2).Concat(vorschauen.Take(2))
                                   Assert.Throws(Of ArgumentException)(Function() altes.Width)
                               Next

                               ' Pictures taken out of the folder are no longer shown.
                               Directory.Delete(Path.Combine(bilder, "unter"), True)
                               ' Twelve ticks, two sampling periods, give the slideshow time to
                               ' take in the deleted subfolder. Only the 1x1 picture is left to
                               ' show.
                               For i = 1 To 12
                                   p.Tick()
                               Next
                               Assert.Equal(1, Programm.Element(Of Panel)(p.Anzeige(), "Panel_Video").BackgroundImage.Width)
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Die_Nummern_werden_beim_Moduswechsel_und_vor_den_Einstellungen_gespeichert(name As String)
        Programm.Mit(name, Sub(p)
                               p.Starte()
                               ' Each phase types one number, takes one save path and disposes the
                               ' window without SpeichereDaten, so the restart finds the number
                               ' only if that path saved it. The first path is switching
                               ' correction on.
                               p.Tippe("1" & vbLf)
                               p.Knopf("btn_korrektur")
                               p.Haupt.Dispose()
                               p.Starte()
                               Assert.Equal({"001"}, Programm.Nummern(p.Haupt, "ListView1"))

                               ' Switching single delete on is the second path that must save.
                               p.Tippe("2" & vbLf)
                               p.Knopf("btn_einzelloeschen")
                               p.Haupt.Dispose()
                               p.Starte()
                               Assert.Equal({"001", "002"}, Programm.Nummern(p.Haupt, "ListView1"))

                               p.Tippe("3" & vbLf)
                               ' An empty action just opens the settings dialog and closes it with
                               ' its save button. The typed 3 must already have been saved by
                               ' then.
                               p.Einstellen(Sub(konfig)
                                            End Sub)
                               p.Haupt.Dispose()
                               p.Starte()
                               Assert.Equal({"001", "002", "003"}, Programm.Nummern(p.Haupt, "ListView1"))
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Der_Einstellungsdialog_zeigt_und_speichert_die_Werte(name As String)
        Programm.Mit(name, Sub(p)
                               ' The text is stored before the start, so the dialog must show it.
                               ' lbl_datenordner must show the data folder that Mit set.
                               p.Einstellungen("TextRechtsOben") = "Bitte abholen"
                               p.Starte()
                               p.Einstellen(Sub(konfig)
                                                Assert.Equal("Bitte abholen", Programm.Element(Of TextBox)(konfig, "TextBox_obenrechts").Text)
                                                Assert.Equal(p.Ordner, Programm.Element(Of Label)(konfig, "lbl_datenordner").Text)
                                                Programm.Element(Of TextBox)(konfig, "TextBox_obenlinks").Text = "In Arbeit"
                                                Programm.Element(Of Panel)(konfig, "FarbPanel1").BackColor = Color.Red
                                                Programm.Element(Of TextBox)(konfig, "TextBox_Seriennummer").Text = "81234"
                                                Programm.Element(Of CheckBox)(konfig, "checkbox_KeineVorschau").Checked = True
                                                ' CheckBox_vierstellig is toggled through OnClick
                                                ' rather than Checked, so its click handler runs.
                                                ' The assertions below expect btn_nosync to empty
                                                ' FlexX_Datenverzeichnis and to leave
                                                ' Bildschirmnummer at 0.
                                                Programm.Rufe(Programm.Element(Of CheckBox)(konfig, "CheckBox_vierstellig"), "OnClick", EventArgs.Empty)
                                                Programm.Element(Of Button)(konfig, "btn_nosync").PerformClick()
                                            End Sub)
                               ' After btn_close, the stored settings and the already open
                               ' customer display must both carry the new text and colour. Farbe1
                               ' also colours the open-number list ListView_big1.
                               Assert.Equal("In Arbeit", p.Einstellungen("TextLinksOben"))
                               Assert.Equal(Color.Red, p.Einstellungen("Farbe1"))
                               Assert.Equal("81234", p.Einstellungen("Seriennummer"))
                               Assert.Equal(True, p.Einstellungen("KeineVorschau"))
                               Assert.Equal(True, p.Einstellungen("Vierstellig"))
                               Assert.Equal(0, p.Einstellungen("Bildschirmnummer"))
                               Assert.Equal("", p.Einstellungen("FlexX_Datenverzeichnis"))
                               Assert.Equal("In Arbeit", Programm.Element(Of Label)(p.Anzeige(), "Label1").Text)
                               Assert.Equal(Color.Red, Programm.Element(Of Label)(p.Anzeige(), "Label1").BackColor)
                               Assert.Equal(Color.Red, Programm.Element(Of ListView)(p.Anzeige(), "ListView_big1").ForeColor)

                               ' btn_standard restores the default texts and Navy for Farbe1, and
                               ' closing the dialog saves them.
                               p.Einstellen(Sub(konfig) Programm.Element(Of Button)(konfig, "btn_standard").PerformClick())
                               Assert.Equal("Bestellung in Vorbereitung", p.Einstellungen("TextLinksOben"))
                               Assert.Equal("Bestellung abholbereit", p.Einstellungen("TextRechtsOben"))
                               Assert.Equal(Color.Navy, p.Einstellungen("Farbe1"))
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Ohne_Lizenz_zeigt_die_Anzeige_den_Demohinweis(name As String)
        Programm.Mit(name, Sub(p)
                               ' With this serial and licence pair the display runs as a demo.
                               ' Label4 carries the demo notice while a number is ready and
                               ' returns to its normal text once the number is collected.
                               p.Einstellungen("Seriennummer") = "81234"
                               p.Einstellungen("Lizenz") = "BSS-1-1"
                               p.Starte()
                               p.Tippe("1" & vbLf)
                               p.Klicke("ListView1", "001")
                               Assert.Contains("Demoversion", Programm.Element(Of Label)(p.Anzeige(), "Label4").Text)
                               p.Klicke("ListView2", "001")
                               Assert.Equal("Hier sehen Sie den Status Ihrer Bestellung.", Programm.Element(Of Label)(p.Anzeige(), "Label4").Text)
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Verlassen_schliesst_und_speichert(name As String)
        Programm.Mit(name, Sub(p)
                               p.Starte()
                               ' btn_close must both dispose the operator window and save, since
                               ' the restart finds 005 without SpeichereDaten being called.
                               p.Tippe("5" & vbLf)
                               p.Knopf("btn_close")
                               Assert.True(p.Haupt.IsDisposed)
                               p.Starte()
                               Assert.Equal({"005"}, Programm.Nummern(p.Haupt, "ListView1"))
                           End Sub)
    End Sub

End Class
