''' <summary>
''' Starting the operator window must also open the customer display, visible and showing the
''' default texts in its top-left label and bottom status line, in both programs.
''' </summary>
Public Class StartTests

    <Theory, InlineData("AlneRia"), InlineData("CysaVo")>
    Sub Hauptfenster_zeigt_die_Kundenanzeige(name As String)
        Programm.Mit(name, Sub(p)
                               p.Starte()
                               Assert.True(p.Anzeige().Visible)
                               Assert.Equal("Bestellung in Vorbereitung", Programm.Element(Of Label)(p.Anzeige(), "Label1").Text)
                               Assert.Equal("Hier sehen Sie den Status Ihrer Bestellung.", Programm.Element(Of Label)(p.Anzeige(), "Label4").Text)
                           End Sub)
    End Sub

End Class
