Imports System.IO

''' <summary>
''' Each test builds a form with Starten or New Form1, drives its controls, reads results through
''' the boxes or through named fields, and disposes the form at the end.
''' </summary>
Public Class AufgabenTests
    ''' <summary>
    ''' Val reads the leading number with a dot as decimal separator whatever the culture, and gives
    ''' 0 for text that does not start with a number, so a blanked box makes the range checks fail.
    ''' </summary>
    Private Shared Function Zahl(feld As TextBox) As Double
        Return Val(feld.Text)
    End Function

    <Fact>
    Sub Eingabearten_rechnen_die_fehlenden_Masse_und_ordnen_die_Felder()
        Dim f = Starten()
        ' Front 125 with angles 11 and 35.1 should give an upper length near 250 and a lower
        ' length near 300, and the ranges allow for the rounding of the shown values.
        Winkelmodus(f, "125", "11", "35.1")
        Assert.False(f.TextBox_Laenge_oben.Enabled)
        Assert.True(f.TextBox_aussen_Winkel_oben.Enabled)
        ' Switching the input mode also moves the angle panel, so its position is part of what the
        ' mode sets.
        Assert.Equal(72, f.Panel_Winkel_oben.Top)
        Assert.InRange(Zahl(f.TextBox_Laenge_oben), 249, 251)
        Assert.InRange(Zahl(f.TextBox_Laenge_unten), 299, 301)

        Waehlen(f.Radio_Laenge_und_Winkel_oben)
        Assert.True(f.TextBox_Laenge_oben.Enabled)
        Assert.False(f.TextBox_Laenge_unten.Enabled)
        Assert.Equal(92, f.TextBox_Laenge_oben.Top)
        Eingeben(f.TextBox_Laenge_oben, "250")
        ' This range is wider at the top because the lower length is now derived from the typed
        ' 250 and not from the original angles.
        Assert.InRange(Zahl(f.TextBox_Laenge_unten), 299, 302)
        Assert.InRange(Zahl(f.TextBox_aussen_Winkel_unten), 34.9, 35.3)

        Waehlen(f.Radio_Laenge_und_Winkel_unten)
        Assert.True(f.TextBox_Laenge_unten.Enabled)
        Assert.False(f.TextBox_Laenge_oben.Enabled)
        Assert.Equal(92, f.TextBox_Laenge_unten.Top)
        Eingeben(f.TextBox_Laenge_unten, "300")
        Assert.InRange(Zahl(f.TextBox_Laenge_oben), 249, 251)
        Assert.InRange(Zahl(f.TextBox_aussen_Winkel_oben), 10.8, 11.2)
        f.Dispose()
    End Sub

    <Fact>
    Sub Geaenderte_Masse_rechnen_neu_und_kein_Dreieck_sperrt_die_Ausgaben()
        Dim f = Starten()
        Eingeben(f.TextBox_Laenge_oben, "260")
        ' Typing a new upper length must recompute the upper angle, so it no longer reads the 11
        ' it started with.
        Assert.NotEqual("11", f.TextBox_aussen_Winkel_oben.Text.Trim())
        Eingeben(f.TextBox_gr_Falz, "5")
        ' The cover width follows the fold input, and a fold of 5 gives 32.
        Assert.Equal("32", f.TextBox_Deckbreite.Text.Trim())

        ' An upper length of 50 is expected to fail the triangle check, which must show the
        ' message and block every output view.
        Eingeben(f.TextBox_Laenge_oben, "50")
        Assert.True(f.Textbox_Fehlermeldung.Visible)
        Assert.Equal("Die Maße ergeben kein Dreieck.", f.Textbox_Fehlermeldung.Text)
        For Each knopf In {f.Button_Ausgabe_Uebersicht, f.Button_Ausgabe_Deckflaeche, f.Button_Ausgabe_Zuschnitte, f.Button_Ausgabe_Kalkul_Werte}
            Klicken(knopf)
        Next
        ' Or evaluates all four visibilities, so any view that opened despite the error fails the
        ' test.
        Assert.False(f.Picture_Ausgabe_Uebersicht.Visible Or f.Picture_Ausgabe_Deckflaeche.Visible Or
                     f.Picture_Ausgabe_Zuschnitt.Visible Or f.Picture_Ausgabe_Kalkulationswerte.Visible)
        f.Dispose()
    End Sub

    <Fact>
    Sub Innenwinkel_wird_gelesen_und_die_Neigung_abgeleitet()
        Dim f = Starten()
        Winkelmodus(f, "125", "11", "35.1")
        Waehlen(f.Radio_InnenWinkel_oben)
        Assert.True(f.TextBox_innen_Winkel_oben.Enabled)
        Assert.False(f.TextBox_aussen_Winkel_oben.Enabled)
        Eingeben(f.TextBox_innen_Winkel_oben, "100")
        ' For the upper side the outer angle is the inner angle minus 90: 100 gives 10.
        Assert.Equal("10", f.TextBox_aussen_Winkel_oben.Text.Trim())
        Waehlen(f.Radio_InnenWinkel_unten)
        Eingeben(f.TextBox_innen_Winkel_unten, "50")
        ' For the lower side the outer angle is 90 minus the inner angle: 50 gives 40.
        Assert.Equal("40", f.TextBox_aussen_Winkel_unten.Text.Trim())
        ' The modes with one known angle keep the chosen inner angle box, and its outer box off.
        For Each modus In {f.Radio_Laenge_und_Winkel_oben, f.Radio_Laenge_und_Winkel_unten}
            Waehlen(modus)
            Assert.False(f.TextBox_aussen_Winkel_oben.Enabled Or f.TextBox_aussen_Winkel_unten.Enabled)
        Next

        Waehlen(f.Radio_vorn_plus_2Winkel)
        Waehlen(f.Radio_Neigung_oben)
        Eingeben(f.TextBox_aussen_Winkel_oben, "12")
        ' In the reverse direction a pitch of 12 gives the upper inner angle 90 + 12 = 102.
        Assert.Equal("102", f.TextBox_innen_Winkel_oben.Text.Trim())
        f.Dispose()
    End Sub

    <Fact>
    Sub Zahlenfelder_nehmen_das_Komma_als_Punkt()
        Dim f = Starten()
        ' ChrW(8) is backspace, so the loop checks that editing keys still pass while the comma is
        ' swapped.
        For Each taste In {","c, "7"c, ChrW(8)}
            Dim args As New KeyPressEventArgs(taste)
            Ausloesen(f.TextBox_Laenge_vorn, "OnKeyPress", args)
            ' Only the comma is rewritten to a dot, and nothing is marked handled, so every key
            ' still reaches the box.
            Assert.Equal(If(taste = ","c, "."c, taste), args.KeyChar)
            Assert.False(args.Handled)
        Next
        f.Dispose()
    End Sub

    <Fact>
    Sub Seite_und_Falzrichtung_wechseln_erste_Schar_und_Bild()
        Dim f = Starten()
        Waehlen(f.Radio_Falz_nach_hinten)
        ' Feld reads the form's state by name, so the test sees the stored direction and not only
        ' the radio button.
        Assert.Equal("nach hinten", Feld(f, "FALZRICHTUNG"))
        ' With the fold turned backwards the first sheet is expected to be 31.5 wide.
        Assert.Equal("31.5", f.TextBox_Breite_erste_Schar.Text.Trim())
        Assert.True(f.Picture_Falzrichtung_nr.Visible)
        Assert.False(f.Picture_Falzrichtung_nl.Visible)

        ' Changing the side swaps which fold-direction picture is shown, even though the direction
        ' stays backwards.
        Waehlen(f.Radio_linke_Seite)
        Assert.Equal("links", Feld(f, "SEITE"))
        Assert.True(f.Picture_Falzrichtung_nl.Visible)
        Assert.False(f.Picture_Falzrichtung_nr.Visible)
        f.Dispose()
    End Sub

    <Fact>
    Sub Einheit_mm_schaltet_Beschriftung_Rundung_und_Hinweis()
        Dim f = Starten()
        Waehlen(f.Radio_Einheit_mm)
        Assert.Equal("2. Gaubenmaße (mm)", f.GroupBox1.Text)
        ' In mm the rounding factor becomes 1, and the band width is shown as 400, ten times the
        ' 40 it has in cm.
        Assert.Equal(1.0F, Feld(f, "Rund_fak"))
        Assert.Equal("400", f.TextBox_Bandbreite.Text.Trim())
        Assert.True(f.Text_Einheitenhinweis.Visible)
        ' Moving the mouse over the unit hint dismisses it.
        Maus(f.Text_Einheitenhinweis)
        Assert.False(f.Text_Einheitenhinweis.Visible)

        ' Back to cm: the demo's fixed width and the cover width computed from it agree again.
        Waehlen(f.Radio_Einheit_cm)
        Assert.Equal("2. Gaubenmaße (cm)", f.GroupBox1.Text)
        Assert.Equal("40", f.TextBox_Bandbreite.Text.Trim())
        Assert.Equal("32.5", f.TextBox_Deckbreite.Text.Trim())
        f.Dispose()
    End Sub

    <Fact>
    Sub Erweiterte_Objektdaten_gehen_beim_Schliessen_ins_Projekt()
        Dim f = Starten()
        Klicken(f.Button_Eingabe_Projektdaten_erweitern)
        Assert.True(f.Panel3.Visible)
        ' While the extra object data are open, the same button reads "zurück" and closes them
        ' again.
        Assert.Equal("zurück", f.Button_Eingabe_Projektdaten_erweitern.Text)
        ' The box is focused before its text is set, matching a user typing into it.
        f.Text_Objekt_Ort.Focus()
        f.Text_Objekt_Ort.Text = "Musterort"
        Klicken(f.Button_Eingabe_Projektdaten_erweitern)
        Assert.False(f.Panel3.Visible)
        ' Closing the panel is what copies the place into the project field.
        Assert.Equal("Musterort", Feld(f, "Objekt_Ort"))
        ' With this flag the write goes to Arbeitswerte.tmp, and its fourth line, index 3, holds
        ' the place.
        Setze(f, "Temp_Datei_Schreiben", "ja")
        Rufe(f, "Projekt_in_Datei_schreiben")
        Assert.Equal("Musterort", File.ReadAllLines("Arbeitswerte.tmp", Text.Encoding.Default)(3))
        f.Dispose()
    End Sub

    <Fact>
    Sub Ausgaben_oeffnen_und_zeichnen()
        Dim f = Starten()
        Klicken(f.Button_Ausgabe_Uebersicht)
        Assert.True(f.Picture_Ausgabe_Uebersicht.Visible)
        ' The header is matched together with its font, so a change of style fails the check as
        ' well as a change of wording.
        Assert.True(Zeigt(Zeichnen(f.Picture_Ausgabe_Uebersicht), "Übersichts-Skizze der Gaubenbacke (rechte Seite):", New Font("Arial", 8, FontStyle.Bold)))

        Klicken(f.Button_Ausgabe_Zuschnitte)
        Assert.True(f.Picture_Ausgabe_Zuschnitt.Visible)
        Assert.False(f.Picture_Ausgabe_Uebersicht.Visible)
        Assert.True(Zeigt(Zeichnen(f.Picture_Ausgabe_Zuschnitt), "Zuschnitte der Scharen", New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)))

        Klicken(f.Button_Ausgabe_Kalkul_Werte)
        Assert.True(f.Picture_Ausgabe_Kalkulationswerte.Visible)
        Assert.True(f.Text_h_bis_Wasserlauf.Visible)
        Dim seitenbacke As New Font("Arial", 10)
        ' Until a height to the water run is entered, the side cheek area is not drawn.
        Assert.False(Zeigt(Zeichnen(f.Picture_Ausgabe_Kalkulationswerte), "Fläche der Seitenbacke", seitenbacke))
        Eingeben(f.Text_h_bis_Wasserlauf, "10")
        Assert.True(f.Picture_Ausgabe_Kalkulationswerte.Visible)
        Dim bild = Zeichnen(f.Picture_Ausgabe_Kalkulationswerte)
        Assert.True(Zeigt(bild, "Fläche der Seitenbacke", seitenbacke))
        ' The drawn text carries two spaces before the height, and the match is on that exact
        ' text.
        Assert.True(Zeigt(bild, "bei  10 cm Abstand"))
        f.Dispose()
    End Sub

    <Fact>
    Sub Zuschnitte_folgen_den_Anpassungsknoepfen()
        Dim f = Starten()
        Klicken(f.Button_Ausgabe_Zuschnitte)
        Anpassungen_pruefen(f, f.Picture_Ausgabe_Zuschnitt)
        f.Dispose()
    End Sub

    <Fact>
    Sub Druck_gibt_die_sichtbare_Ansicht_mit_Firmen_und_Objektdaten_aus()
        ' Vorlage supplies the object name "Musterhaus" with the lengths 125, 250 and 300.
        Dim f = Starten(Vorlage("Musterhaus", 125, 250, 300))
        Dim fett As New Font("Arial", 10, FontStyle.Bold)
        Dim ohneAnsicht = Drucken(f)
        ' Company data are printed even when no output view is open, but no view title is.
        Assert.True(Zeigt(ohneAnsicht, "Beispielhaus, Erika Musterfrau", fett))
        Assert.False(Zeigt(ohneAnsicht, "(rechte Seite", fett))

        Klicken(f.Button_Ausgabe_Zuschnitte)
        Dim seite = Drucken(f)
        Assert.True(Zeigt(seite, "Beispielhaus, Erika Musterfrau", fett))
        Assert.True(Zeigt(seite, "Musterhaus", New Font("Arial", 10)))
        Assert.True(Zeigt(seite, "Zuschnitt der Scharen (rechte Seite, incl. aller Zugaben):", fett))
        ' A print holds only the view that is currently visible, so the calculation table title is
        ' missing here.
        Assert.False(Zeigt(seite, "Scharenmaße tabellarisch", fett))

        Klicken(f.Button_Ausgabe_Kalkul_Werte)
        Assert.True(Zeigt(Drucken(f), "Scharenmaße tabellarisch und Werte für die Kalkulation", fett))
        f.Dispose()
    End Sub

    <Fact>
    Sub Neues_Projekt_leert_Objektdaten_und_Masse()
        Dim f = Starten(Vorlage("Musterhaus", 125, 250, 300))
        ' What "Neues Projekt" runs after its question is answered with "Ja".
        Rufe(f, "Alle_Ausgabefelder_ausschalten")
        Rufe(f, "Projekt_zuruecksetzen")
        Rufe(f, "Berechnung_starten")
        Assert.Equal("", f.Text_Objekt_Name.Text)
        Assert.Equal("", f.Text_Objekt_Ort.Text)
        Assert.Equal("", f.TextBox_Laenge_vorn.Text)
        ' After a reset the empty lengths must report the missing side rather than a triangle
        ' error.
        Assert.Equal("Das Maß mindestens einer Seite fehlt.", f.Textbox_Fehlermeldung.Text)
        f.Dispose()
    End Sub

    <Fact>
    Sub Projektdatei_stellt_alle_Angaben_wieder_her()
        Dim f = Starten(Vorlage("Musterhaus", 125, 250, 300))
        Waehlen(f.Radio_Laenge_und_Winkel_oben)
        Waehlen(f.Radio_InnenWinkel_oben)
        Eingeben(f.TextBox_innen_Winkel_oben, "95")
        Waehlen(f.Radio_linke_Seite)
        Waehlen(f.Radio_Falz_nach_hinten)
        Eingeben(f.TextBox_Zugabe_oben, "2.7")
        Klicken(f.Button_Ausgabe_Kalkul_Werte)
        Eingeben(f.Text_h_bis_Wasserlauf, "12")
        Zeichnen(f.Picture_Ausgabe_Kalkulationswerte)
        ' The file a save writes; its dialog only picks the name.
        Setze(f, "Temp_Datei_Schreiben", "ja")
        Rufe(f, "Projekt_in_Datei_schreiben")
        ' Copying the temporary file to MusterGaube.dat makes the next New Form1 start from it.
        File.Copy("Arbeitswerte.tmp", "MusterGaube.dat", True)
        f.Dispose()

        Dim g As New Form1()
        g.Show()
        Assert.Equal("Musterhaus", g.Text_Objekt_Name.Text)
        ' "Ort" is not typed by the test, so the place must come from the template and survive the
        ' save.
        Assert.Equal("Ort", g.Text_Objekt_Ort.Text)
        Assert.True(g.Radio_Laenge_und_Winkel_oben.Checked)
        Assert.True(g.Radio_InnenWinkel_oben.Checked)
        Assert.True(g.Radio_linke_Seite.Checked)
        Assert.True(g.Radio_Falz_nach_hinten.Checked)
        Assert.True(g.Radio_Einheit_cm.Checked)
        Assert.Equal("95", g.TextBox_innen_Winkel_oben.Text.Trim())
        Assert.Equal("250", g.TextBox_Laenge_oben.Text.Trim())
        Assert.Equal("2.7", g.TextBox_Zugabe_oben.Text.Trim())
        ' The height to the water run is restored too, since it was entered in the calculation
        ' view before saving.
        Assert.Equal("12", g.Text_h_bis_Wasserlauf.Text.Trim())
        g.Dispose()

        ' A file with a different header is not loaded: the name stays empty and the front length
        ' keeps 125 rather than 150.
        Dim h = Starten(Vorlage("Fremd", 150, 280, 320, kopf:="Eine andere Datei"))
        Assert.Equal("", h.Text_Objekt_Name.Text)
        Assert.Equal("125", h.TextBox_Laenge_vorn.Text.Trim())
        h.Dispose()
    End Sub

    <Fact>
    Sub Vorlage_speichern_gilt_beim_naechsten_Start()
        Dim f = Starten()
        Eingeben(f.TextBox_Laenge_vorn, "140")
        ' What "als Vorlage speichern" runs after its question is answered with "Ja".
        Setze(f, "Muster_uebernehmen", "ja")
        Rufe(f, "Projekt_in_Datei_schreiben")
        Assert.True(File.Exists("MusterGaube.dat"))
        f.Dispose()

        Dim g As New Form1()
        g.Show()
        Assert.Equal("140", g.TextBox_Laenge_vorn.Text.Trim())
        g.Dispose()
    End Sub

    <Fact>
    Sub Aenderungen_werden_vor_dem_Beenden_erkannt()
        Dim f = Starten()
        ' A freshly started form must not count as changed.
        Rufe(f, "Wertangaben_Aenderung_pruefen")
        Assert.Equal("nein", Feld(f, "Werte_wurden_geaendert"))

        ' Right after a save nothing counts as changed, also for values such as 0.2.
        Eingeben(f.TextBox_Falzdehnung, "0.2")
        Setze(f, "Temp_Datei_Schreiben", "ja")
        Rufe(f, "Projekt_in_Datei_schreiben")
        Rufe(f, "Wertangaben_Aenderung_pruefen")
        Assert.Equal("nein", Feld(f, "Werte_wurden_geaendert"))

        Eingeben(f.TextBox_Laenge_vorn, "130")
        Rufe(f, "Wertangaben_Aenderung_pruefen")
        Assert.Equal("ja", Feld(f, "Werte_wurden_geaendert"))
        ' Putting the length back to 125 does not clear the flag, because the object name now
        ' differs as well.
        Eingeben(f.TextBox_Laenge_vorn, "125")
        f.Text_Objekt_Name.Text = "Neu"
        Rufe(f, "Wertangaben_Aenderung_pruefen")
        Assert.Equal("ja", Feld(f, "Werte_wurden_geaendert"))

        ' A roof pitch typed in the modes that read it, with the window closed before leaving the box.
        For Each modus In {f.Radio_vorn_plus_2Winkel, f.Radio_Laenge_und_Winkel_unten}
            Waehlen(modus)
            Setze(f, "Temp_Datei_Schreiben", "ja")
            Rufe(f, "Projekt_in_Datei_schreiben")
            ' The text is set without leaving the box, so the check must read the pitch from the
            ' box itself.
            f.TextBox_aussen_Winkel_unten.Text = "30"
            Rufe(f, "Wertangaben_Aenderung_pruefen")
            Assert.Equal("ja", Feld(f, "Werte_wurden_geaendert"))
            ' Restoring 35.1 gives the next mode the same starting pitch, so only the typed 30
            ' counts as a change.
            f.TextBox_aussen_Winkel_unten.Text = "35.1"
        Next
        f.Dispose()
    End Sub
End Class
