''' <summary>
''' Tests the strip-cover view. Each test starts Form1 in a fresh folder, optionally with a project
''' file built by Vorlage, and clicks the view's button first. It then renders the picture box or
''' the printed page into a bitmap and looks for label text pixel by pixel with Zeigt.
''' </summary>
Public Class DeckflaechenTests
    ''' <summary>
    ''' Bold Arial 8, the font the strip labels "Nr n, Br: w" must be drawn in for Zeigt to match
    ''' them.
    ''' </summary>
    Private ReadOnly fett As New Font("Arial", 8, FontStyle.Bold)

    <Fact>
    Sub Deckflaechen_zeichnet_die_Scharen_beider_Seiten_und_folgt_den_Knoepfen()
        Dim f = Starten()
        Klicken(f.Button_Ausgabe_Deckflaeche)
        Assert.True(f.Picture_Ausgabe_Deckflaeche.Visible)
        Dim rechts = Zeichnen(f.Picture_Ausgabe_Deckflaeche)
        Assert.True(Zeigt(rechts, "Nr 1, Br: 32", fett))
        Assert.True(Zeigt(rechts, "Nr 8, Br: 17.4", fett))
        ' The front length label is drawn turned by 270 degrees, so it is searched rotated.
        Assert.True(Zeigt(rechts, " 125 cm", gedreht:=True))
        ' Each zoom, spacing, shift and alignment button must change this view, and "zurücksetzen"
        ' must restore its first drawing.
        Anpassungen_pruefen(f, f.Picture_Ausgabe_Deckflaeche)

        Waehlen(f.Radio_linke_Seite)
        ' Choosing the other side does not redraw the view by itself, so the button is clicked
        ' again.
        Klicken(f.Button_Ausgabe_Deckflaeche)
        Dim links = Zeichnen(f.Picture_Ausgabe_Deckflaeche)
        Assert.True(Zeigt(links, "Nr 1, Br: 32", fett))
        Assert.NotEqual(Abbild(f.Picture_Ausgabe_Deckflaeche), Abbild(f.Picture_Ausgabe_Uebersicht))
        Assert.True(Zeigt(Drucken(f), "Deckflächen der Scharen (linke Seite, ohne Zugaben):", New Font("Arial", 10, FontStyle.Bold)))
        f.Dispose()
    End Sub

    <Fact>
    Sub Schmale_letzte_Schar_wird_auf_Wunsch_weggelassen()
        ' Lengths 125, 242, 300 cm leave a last strip of only 5.5 cm cover.
        Dim f = Starten(Vorlage("", 125, 242, 300))
        Klicken(f.Button_Ausgabe_Deckflaeche)
        ' The answer "Ja" to the question the view asks once: leave the narrow strip out.
        Setze(f, "Weglassen_der_kl_Endschar_anbieten", "nein")
        ' The fields are set by reflection, so the question is not asked. "nein" drops strip 8,
        ' and later "ja" brings it back.
        Setze(f, "schmale_Endschar_ausgeben", "nein")
        Dim ohne = Zeichnen(f.Picture_Ausgabe_Deckflaeche)
        Assert.True(Zeigt(ohne, "8 mit  5.5 cm Deckbreite fehlt."))
        Assert.False(Zeigt(ohne, "Nr 8,", fett))
        Assert.True(Zeigt(ohne, "Nr 7, Br: 32", fett))
        Setze(f, "schmale_Endschar_ausgeben", "ja")
        Dim mit = Zeichnen(f.Picture_Ausgabe_Deckflaeche)
        Assert.True(Zeigt(mit, "Nr 8,", fett))
        Assert.False(Zeigt(mit, "Schar 8 mit"))
        f.Dispose()
    End Sub

    <Fact>
    Sub Druck_rundet_Breite_und_Abfall_der_letzten_Schar_wie_die_Tabelle()
        ' mm, upper pitch negative and lower positive: the last strip is 190.4 mm wide and drops 74.2.
        Dim f = Starten(Vorlage("", 1250, 2800, 3000, mm:=True))
        Klicken(f.Button_Ausgabe_Deckflaeche)
        Dim seite = Drucken(f)
        Assert.True(Zeigt(seite, "Nr 9, Br: 190", fett))
        ' Zeigt also matches a text that only begins the drawn label, so this check proves that no
        ' decimals follow the 190.
        Assert.False(Zeigt(seite, "Nr 9, Br: 190.4", fett))
        ' The drop of 74.2 must print as 74, not 73.
        Assert.True(Zeigt(seite, " 74", gedreht:=True))
        Assert.False(Zeigt(seite, " 73", gedreht:=True))
        f.Dispose()
    End Sub
End Class
