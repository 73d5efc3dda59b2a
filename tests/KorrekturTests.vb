Public Class KorrekturTests
    <Fact>
    Sub Gedruckte_Uebersicht_steht_ganz_auf_der_Seite()
        Dim f = Starten()
        Klicken(f.Button_Ausgabe_Uebersicht)
        Dim seite = Drucken(f)
        ' Strip 1 with the front length label "125" at the left edge of the sketch.
        Assert.True(Zeigt(seite, " 125", gedreht:=True))
        f.Dispose()
    End Sub

    <Fact>
    Sub Kalkulation_mit_beiden_Winkeln_negativ_rechnet_die_Bandlaenge_fuer_beide_Seiten()
        ' Each strip is cut from A plus the size of its negative lower offset: 520 cm in all.
        Dim f = Starten()
        Winkelmodus(f, "125", "-40", "-10")
        For Each seite In {f.Radio_rechte_Seite, f.Radio_linke_Seite}
            Waehlen(seite)
            Klicken(f.Button_Ausgabe_Kalkul_Werte)
            Dim bild = Zeichnen(f.Picture_Ausgabe_Kalkulationswerte)
            Assert.True(Zeigt(bild, "Bandlänge = "))
            Assert.True(Zeigt(bild, " 520  cm"), seite.Name)
            Assert.True(Zeigt(Drucken(f), " 520  cm"), seite.Name)
        Next
        f.Dispose()
    End Sub

    <Fact>
    Sub Eine_einzige_Schar_deckt_die_ganze_Breite()
        ' 24 cm wide, narrower than the first strip of 34.5: its cover is 24 less the 0.5 gap.
        Dim f = Starten(Vorlage("", 50, 30, 40))
        Eingeben(f.TextBox_Zugabe_vorn, "2.5")
        Klicken(f.Button_Ausgabe_Zuschnitte)
        Assert.True(Zeigt(Zeichnen(f.Picture_Ausgabe_Zuschnitt), "Nr 1, Br: 32", New Font("Arial", 8, FontStyle.Bold)))
        Klicken(f.Button_Ausgabe_Kalkul_Werte)
        Assert.True(Zeigt(Zeichnen(f.Picture_Ausgabe_Kalkulationswerte), " 23.5"))
        f.Dispose()
    End Sub

    <Fact>
    Sub Kalkulation_mit_waagerechtem_Dachanschluss_zeigt_die_Versaetze_als_Betrag()
        ' Neigung unten 0, oben -30: C or D is 40 x tan 30 = 23.1 and c or d is 32 x tan 30 = 18.5.
        Dim f = Starten()
        Winkelmodus(f, "125", "-30", "0")
        Klicken(f.Button_Ausgabe_Kalkul_Werte)
        For Each bild In {Zeichnen(f.Picture_Ausgabe_Kalkulationswerte), Drucken(f)}
            Assert.True(Zeigt(bild, " 23.1"))
            Assert.True(Zeigt(bild, " 18.5"))
            Assert.False(Zeigt(bild, "23.5"))
            Assert.False(Zeigt(bild, "18.9"))
        Next
        Waehlen(f.Radio_linke_Seite)
        Klicken(f.Button_Ausgabe_Kalkul_Werte)
        For Each bild In {Zeichnen(f.Picture_Ausgabe_Kalkulationswerte), Drucken(f)}
            Assert.True(Zeigt(bild, " 23.1"))
            Assert.False(Zeigt(bild, "-23.1"))
        Next
        f.Dispose()
    End Sub
End Class
