''' <summary>The rules the jobs rest on, in both programs.</summary>
Public Class RegelTests

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Vierstellig_wird_auf_vier_Stellen_aufgefuellt_und_nur_eine_abgeholte_Nummer_wieder_angenommen(name As String)
        Programm.Mit(name, Sub(p)
                               p.Einstellungen("Vierstellig") = True
                               p.Starte()
                               ' With Vierstellig on, 7 becomes 0007, 1234 fits as it is, and
                               ' 12345 is refused as too long.
                               p.Tippe("7" & vbLf & "1234" & vbLf & "12345" & vbLf)
                               Assert.Equal({"0007", "1234"}, Programm.Nummern(p.Haupt, "ListView1"))

                               ' While 0007 is ready, typing 7 again is rejected. Once it is
                               ' collected into ListView3, the same number is accepted as a new
                               ' open entry after 1234, and the collected copy stays.
                               p.Klicke("ListView1", "0007")
                               p.Tippe("7" & vbLf)
                               Assert.Equal({"1234"}, Programm.Nummern(p.Haupt, "ListView1"))
                               p.Klicke("ListView2", "0007")
                               p.Tippe("7" & vbLf)
                               Assert.Equal({"1234", "0007"}, Programm.Nummern(p.Haupt, "ListView1"))
                               Assert.Equal({"0007"}, Programm.Nummern(p.Haupt, "ListView3"))
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Eine_entfernte_Nummer_hinterlaesst_keine_Luecke(name As String)
        Programm.Mit(name, Sub(p)
                               p.Starte()
                               p.Tippe("1" & vbLf & "2" & vbLf & "3" & vbLf)
                               ' Correction followed by a click in ListView1 removes 002. The next
                               ' typed number is appended after 003 instead of filling the freed
                               ' place.
                               p.Knopf("btn_korrektur")
                               p.Klicke("ListView1", "002")
                               p.Tippe("4" & vbLf)
                               Assert.Equal({"001", "003", "004"}, Programm.Nummern(p.Haupt, "ListView1"))
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Offene_Nummern_stehen_zu_siebt_in_einer_Spalte(name As String)
        Programm.Mit(name, Sub(p)
                               p.Starte()
                               ' Sixteen open numbers fill the customer display in columns of
                               ' seven: 001 to 007, 008 to 014, and 015 to 016.
                               p.Tippe(String.Join(vbLf, Enumerable.Range(1, 16)) & vbLf)
                               Assert.Equal(7, Programm.Nummern(p.Anzeige(), "ListView_big1").Length)
                               Assert.Equal({"008", "009", "010", "011", "012", "013", "014"}, Programm.Nummern(p.Anzeige(), "ListView_big2"))
                               Assert.Equal({"015", "016"}, Programm.Nummern(p.Anzeige(), "ListView_big3"))
                           End Sub)
    End Sub

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Mit_Bildern_stehen_nur_zwei_abholbereite_Nummern_gross(name As String)
        Programm.Mit(name, Sub(p)
                               ' Any folder set as Bildordner makes Frm_anzeige show its picture
                               ' panel. The ready column ListView_big4 then takes only two
                               ' numbers, and the third spills into ListView_big5, while without
                               ' pictures it takes four.
                               p.Einstellungen("Bildordner") = p.Ordner
                               p.Starte()
                               p.Tippe("1" & vbLf & "2" & vbLf & "3" & vbLf)
                               For Each nummer In {"001", "002", "003"}
                                   p.Klicke("ListView1", nummer)
                               Next
                               Assert.Equal({"001", "002"}, Programm.Nummern(p.Anzeige(), "ListView_big4"))
                               Assert.Equal({"003"}, Programm.Nummern(p.Anzeige(), "ListView_big5"))
                           End Sub)
    End Sub

    <Fact>
    Sub AlneRia_zeigt_ohne_Vorschau_keine()
        Programm.Mit("AlneRia", Sub(p)
                                    ' With KeyVorschau set, a tick must leave the preview panel of
                                    ' the operator window without a background picture. Only
                                    ' AlneRia is run here.
                                    p.Einstellungen("KeineVorschau") = True
                                    p.Starte()
                                    p.Tick()
                                    Assert.Null(Programm.Element(Of Panel)(p.Haupt, "Panel_VideoThumb").BackgroundImage)
                                End Sub)
    End Sub

End Class
