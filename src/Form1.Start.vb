' On load, the form sets the company header, switching to demo values when DEMO is "ja", and puts
' the output pictures and panel at fixed positions. It sets the flag
' Werte_des_MusterProjekts_holen to "ja" before calling the project loader. Default dimensions and
' fold values are written into the controls only if the flag does not read "o.k." afterwards. Both
' paths then call Werte_vom_Monitor_holen and finish by writing the project with
' Temp_Datei_Schreiben set to "ja".
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Firmen_Name = "Firma Muster-Klempner"
        Firma_Strasse = "Oberstraße 57"
        Firma_PLZ_Ort = "76543 Ebenda"
        Tel_Fax_usw = "Tel.: 01234 56789, Fax: 01234 98765"
        ' This label is built before the demo check, so it uses the name and town set just above.
        Label_2_Firmenname.Text = Firmen_Name & ".  " & Firma_PLZ_Ort

        If DEMO = "ja" Then
            Firmen_Name = "Beispielhaus, Erika Musterfrau"
            Firma_Strasse = "Lindenallee 12"
            Firma_PLZ_Ort = "12345 Musterstadt"
            Tel_Fax_usw = "Tel.: 09876 54321, Fax: 09876 54322"
            Label18.Text = "Scharenberechnung für Gauben (Demoversion)"
            Label18.Left = 300
        End If


        ' Diese Werte halten, es sei denn, sie erfahren eine Änderung.
        Picture_Ausgabe_Zuschnitt.Top = 270
        ' All four output pictures get the same bounds: top 270, left 336, 550 by 414. They sit on
        ' top of one another.
        Picture_Ausgabe_Zuschnitt.Left = 336
        Picture_Ausgabe_Zuschnitt.Width = 550
        Picture_Ausgabe_Zuschnitt.Height = 414

        Picture_Ausgabe_Uebersicht.Top = 270
        Picture_Ausgabe_Uebersicht.Left = 336
        Picture_Ausgabe_Uebersicht.Width = 550
        Picture_Ausgabe_Uebersicht.Height = 414

        Picture_Ausgabe_Deckflaeche.Top = 270
        Picture_Ausgabe_Deckflaeche.Left = 336
        Picture_Ausgabe_Deckflaeche.Width = 550
        Picture_Ausgabe_Deckflaeche.Height = 414

        Picture_Ausgabe_Kalkulationswerte.Top = 270
        Picture_Ausgabe_Kalkulationswerte.Left = 336
        Picture_Ausgabe_Kalkulationswerte.Width = 550
        Picture_Ausgabe_Kalkulationswerte.Height = 414

        Panel3.Top = 33
        Panel3.Left = 600
        Panel3.Width = 471
        Panel3.Height = 254

        Picture_Falzrichtung_nr.Visible = False
        ' Both fold-direction pictures share the spot 227/645, and only the "nl" picture starts
        ' visible.
        Picture_Falzrichtung_nr.Top = 227
        Picture_Falzrichtung_nr.Left = 645
        Picture_Falzrichtung_nl.Visible = True
        Picture_Falzrichtung_nl.Top = 227
        Picture_Falzrichtung_nl.Left = 645


        Picture_Monitor_Uebersicht.Visible = True

        Werte_des_MusterProjekts_holen = "ja"
        Projekt_von_Datei_Holen_und_auf_Monitor_bringen()


        ' The Then branch is empty, so the defaults below run for any flag value other than
        ' "o.k.", including "ja".
        If Werte_des_MusterProjekts_holen = "o.k." Then
        Else

            Radio_drei_Laengen.Checked = True
            Radio_Falz_nach_vorn.Checked = True
            Radio_rechte_Seite.Checked = True
            Radio_Einheit_cm.Checked = True

            HOEHE = 125
            ' Str puts a leading space before a positive number, so the box reads " 125".
            TextBox_Laenge_vorn.Text = Str(HOEHE)

            LDACH = 300                           ' Länge für äußere Dachkante.
            TextBox_Laenge_unten.Text = Str(LDACH)

            LGAUB = 250           ' Länge für innere Gaubenkante oben an der Gaubenspitze.
            TextBox_Laenge_oben.Text = Str(LGAUB)


            If DEMO <> "ja" Then
                Bandbreite = 60
                TextBox_Bandbreite.Text = Str(Bandbreite)
            Else
                ' The demo fixes the band width at 40 and locks its box, so the widths derived
                ' below are 32.5 instead of 52.5.
                Bandbreite = 40
                TextBox_Bandbreite.Text = Str(Bandbreite)
                TextBox_Bandbreite.Enabled = False
            End If




            Grossfalz = 4.5
            TextBox_gr_Falz.Text = Str(Grossfalz)
            Kleinfalz = 3.5
            TextBox_kl_Falz.Text = Str(Kleinfalz)
            Dehnungsabstand = 0.5
            TextBox_Falzdehnung.Text = Str(Dehnungsabstand)
            ' Example: 60 - 4.5 - 3.5 + 0.5 = 52.5.
            DeckBREITE = Bandbreite - Grossfalz - Kleinfalz + Dehnungsabstand
            TextBox_Deckbreite.Text = Str(DeckBREITE)

            ZUGABS1 = 4.5
            TextBox_Zugabe_vorn.Text = Str(ZUGABS1)
            ZUGABSUNT = 3
            TextBox_Zugabe_unten.Text = Str(ZUGABSUNT)
            ZUGABSOB = 2
            TextBox_Zugabe_oben.Text = Str(ZUGABSOB)

            ' Uses the front allowance instead of the large fold. Both are 4.5 here, so the first
            ' strip also comes to 52.5.
            DeckBREITE1 = Bandbreite - ZUGABS1 - Kleinfalz + Dehnungsabstand
            TextBox_Breite_erste_Schar.Text = Str(DeckBREITE1)

        End If

        ' Called on both paths, after the default branch has filled the controls.
        Werte_vom_Monitor_holen()


        ' The flag is set before the call, the same way the load flag was set to "ja".
        Temp_Datei_Schreiben = "ja"
        Projekt_in_Datei_schreiben()

    End Sub


End Class
