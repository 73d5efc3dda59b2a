' Validates the triangle measures entered on the form, derives missing sides and slopes with the
' laws of sines and cosines, and draws a scaled sketch of the triangle in
' Picture_Monitor_Uebersicht. Four mode radios choose which values are given: three sides, the
' front side with both slopes, or the front side with the upper or the lower side and its slope.
' All methods share form-level fields: HOEHE, LDACH and LGAUB for the three side lengths, NDACH
' and NGAUB for the slopes, W_unten and W_oben for the interior angles at the front side, and
' Dreieck_Kontroll_Ergebnis for the check result. Input events run Berechnung_starten to read and
' validate the inputs. They then toggle the picture box so its Paint handler redraws from whatever
' the shared fields hold at that moment.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears only the triangle inputs and the object description fields; other inputs such as
    ''' TextBox_Bandbreite and the Zugabe boxes keep their text. Afterwards Val reads every cleared
    ''' measure as 0, which Dreieck_Masse_Pruefen reports as missing.
    ''' </summary>
    Private Sub Projekt_zuruecksetzen()
        TextBox_Laenge_vorn.Text = ""
        TextBox_Laenge_oben.Text = ""
        TextBox_Laenge_unten.Text = ""
        TextBox_aussen_Winkel_oben.Text = ""
        TextBox_aussen_Winkel_unten.Text = ""
        TextBox_innen_Winkel_oben.Text = ""
        TextBox_innen_Winkel_unten.Text = ""
        Text_Objekt_Name.Text = ""
        Text_Objekt_Anschrift.Text = ""
        Text_Objekt_Ort.Text = ""
        Text_Objekt_Tel_Fax.Text = ""
        Text_Objekt_Bemerkung_1.Text = ""
        Text_Objekt_Bemerkung_2.Text = ""
        Text_Objekt_Bemerkung_3.Text = ""
        Text_Objekt_Bemerkung_4.Text = ""
    End Sub

    ''' <summary>
    ''' Checks the inputs of the checked mode radio and leaves the outcome in
    ''' Dreieck_Kontroll_Ergebnis: either an error text or exactly "in Ordnung", the string
    ''' Berechnung_starten compares against. The values read are copied into the shared fields
    ''' before any test, so the fields change even when the check fails. Each failed test exits at
    ''' once, so only the first problem is reported. If no mode radio is checked, the result keeps
    ''' its previous value.
    ''' </summary>
    Private Sub Dreieck_Masse_Pruefen()
        If Radio_drei_Laengen.Checked = True Then
            ' Val parses the leading number of the text and gives 0 for empty or non-numeric
            ' input, which is why 0 stands for a missing measure below.
            HOEHE = Val(TextBox_Laenge_vorn.Text)
            LDACH = Val(TextBox_Laenge_unten.Text)
            LGAUB = Val(TextBox_Laenge_oben.Text)

            If HOEHE = 0 Or LDACH = 0 Or LGAUB = 0 Then
                Dreieck_Kontroll_Ergebnis = "Das Maß mindestens einer Seite fehlt."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If

            ' Triangle inequality in all three orderings; using <= also rejects flat triangles.
            ' Example: sides 3, 4 and 7 fail whichever field holds the 7, because 3 + 4 <= 7,
            ' while 3, 4 and 5 pass all three tests.
            If HOEHE + LDACH <= LGAUB Then
                Dreieck_Kontroll_Ergebnis = "Die Maße ergeben kein Dreieck."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If

            If HOEHE + LGAUB <= LDACH Then
                Dreieck_Kontroll_Ergebnis = "Die Maße ergeben kein Dreieck."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If

            If LDACH + LGAUB <= HOEHE Then
                Dreieck_Kontroll_Ergebnis = "Die Maße ergeben kein Dreieck."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If
        End If

        ' This mode reads only the front length and the two outer slopes from the aussen boxes;
        ' the inner-angle boxes are not read here.
        If Radio_vorn_plus_2Winkel.Checked = True Then
            HOEHE = Val(TextBox_Laenge_vorn.Text)
            NDACH = Val(TextBox_aussen_Winkel_unten.Text)
            NGAUB = Val(TextBox_aussen_Winkel_oben.Text)

            If HOEHE = 0 Then
                Dreieck_Kontroll_Ergebnis = "Maß der Vorderseite fehlt."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If

            ' Slopes are limited to ±89 degrees, so the interior angle 90 + NGAUB or 90 − NDACH at
            ' the front side stays between 1 and 179 degrees.
            If NGAUB < -89 Or NGAUB > 89 Then
                Dreieck_Kontroll_Ergebnis = "Der obere Winkel liegt außerhalb des zulässigen Bereichs."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If

            If NDACH < -89 Or NDACH > 89 Then
                Dreieck_Kontroll_Ergebnis = "Der untere Winkel liegt außerhalb des zulässigen Bereichs."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If

            ' X simplifies to NDACH − NGAUB, the third angle of the triangle, opposite the front
            ' side. Berechnung_LDACH_LGAUB divides by its sine, so keeping it within 2 to 178
            ' degrees keeps that divisor away from zero. Example: NDACH 45 and NGAUB 15 give X =
            ' 30 and pass; NDACH 10 and NGAUB 20 give X = −10 and fail.
            Dim X As Single = 180 - (90 + NGAUB + (90 - NDACH))
            If X < 2 Or X > 178 Then
                Dreieck_Kontroll_Ergebnis = "Die Winkelangaben sind nicht im zulässigen Bereich (2 bis 178°)"
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If
        End If

        ' The upper slope comes from TextBox_aussen_Winkel_oben; the inner-angle box is not read
        ' in this mode.
        If Radio_Laenge_und_Winkel_oben.Checked = True Then
            HOEHE = Val(TextBox_Laenge_vorn.Text)
            LGAUB = Val(TextBox_Laenge_oben.Text)
            NGAUB = Val(TextBox_aussen_Winkel_oben.Text)

            If HOEHE = 0 Or LGAUB = 0 Then
                Dreieck_Kontroll_Ergebnis = "Maß der vorderen, der oberen Seite oder der obere Winkel fehlt."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If

            If NGAUB < -89 Or NGAUB > 89 Then
                Dreieck_Kontroll_Ergebnis = "Der obere Winkel liegt außerhalb des zulässigen Bereichs."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If

            ' W_oben is the shared field as it stands; this method does not set it, so it holds
            ' the value stored by the last calculation that wrote it, such as 90 + NGAUB from
            ' Berechnung_LDACH_NDACH.
            If W_oben < 2 Or W_oben > 178 Then
                Dreieck_Kontroll_Ergebnis = "Der obere Winkel liegt nicht im zulässigen Bereich."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If
        End If

        If Radio_Laenge_und_Winkel_unten.Checked = True Then
            HOEHE = Val(TextBox_Laenge_vorn.Text)
            LDACH = Val(TextBox_Laenge_unten.Text)
            NDACH = Val(TextBox_aussen_Winkel_unten.Text)

            If HOEHE = 0 Or LDACH = 0 Then
                Dreieck_Kontroll_Ergebnis = "Maß der vorderen, der unteren Seite oder der untere Winkel fehlt."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If

            If NDACH < -89 Or NDACH > 89 Then
                Dreieck_Kontroll_Ergebnis = "Der untere Winkel liegt außerhalb des zulässigen Bereichs."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If

            ' As above, W_unten is not set here; Berechnung_LGAUB_NGAUB is one method that stores
            ' 90 − NDACH in it.
            If W_unten < 2 Or W_unten > 178 Then
                Dreieck_Kontroll_Ergebnis = "Der untere Winkel liegt nicht im zulässigen Bereich."
                Exit Sub
            Else
                Dreieck_Kontroll_Ergebnis = "in Ordnung"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Three-sides case: derives both slopes from HOEHE, LDACH and LGAUB with the law of cosines.
    ''' ww1 is the cosine of the angle between LDACH and HOEHE (W_unten), ww2 that of the angle
    ''' between LGAUB and HOEHE (W_oben). It expects a triangle that passed Dreieck_Masse_Pruefen; a
    ''' zero side makes the floating-point divisions yield infinity or NaN rather than raise an
    ''' error.
    ''' </summary>
    Private Sub Berechnung_NDACH_NGAUB()
        Dim a, b, c, ww1, ww2 As Single
        a = LGAUB
        b = LDACH
        c = HOEHE

        ww1 = ((Math.Pow(b, 2) + Math.Pow(c, 2) - Math.Pow(a, 2)) / (2 * b * c))
        ww2 = ((Math.Pow(a, 2) + Math.Pow(c, 2) - Math.Pow(b, 2)) / (2 * a * c))

        Dim sin1, sin2 As Single
        ' The sine comes from sin² + cos² = 1 and is taken as non-negative, which fits interior
        ' angles between 0 and 180 degrees.
        sin1 = Math.Sqrt(1 - Math.Pow(ww1, 2))
        sin2 = Math.Sqrt(1 - Math.Pow(ww2, 2))

        ' A cosine of exactly 0 would make sin/cos divide by zero, so a right angle is set
        ' directly. Example: HOEHE 3, LDACH 5, LGAUB 4 give ww1 = (25 + 9 − 16) / 30 = 0.6 and ww2
        ' = (16 + 9 − 25) / 24 = 0, so W_oben = 90 and W_unten = atan(0.8 / 0.6) ≈ 53.13.
        If ww1 = 0 Then
            W_unten = 90
            W_oben = Math.Atan(sin2 / ww2) * 180 / PI
        Else
            If ww2 = 0 Then
                W_oben = 90
                W_unten = Math.Atan(sin1 / ww1) * 180 / PI
            Else
                W_unten = Math.Atan(sin1 / ww1) * 180 / PI
                W_oben = Math.Atan(sin2 / ww2) * 180 / PI
            End If
        End If
        ' Atan only returns −90 to 90 degrees; a negative result belongs to an obtuse angle, so
        ' 180 is added. Example: ww1 = −0.5 gives atan(0.866 / −0.5) = −60, corrected to 120.
        If W_unten < 0 Then W_unten = 180 + W_unten
        If W_oben < 0 Then W_oben = 180 + W_oben

        ' Slopes are measured from the right angle at the front side: the example's W_unten 53.13
        ' gives NDACH 36.87, and W_oben 90 gives NGAUB 0. The other calculation methods use the
        ' inverse conversions 90 − NDACH and 90 + NGAUB.
        NDACH = 90 - W_unten
        NGAUB = W_oben - 90
    End Sub

    ''' <summary>
    ''' Front-plus-two-slopes case, law of sines: HOEHE lies opposite the third angle NDACH − NGAUB,
    ''' LDACH opposite W_oben = 90 + NGAUB, and LGAUB opposite W_unten = 90 − NDACH. Relies on
    ''' Dreieck_Masse_Pruefen keeping NDACH − NGAUB between 2 and 178, since its sine is the
    ''' divisor.
    ''' </summary>
    Private Sub Berechnung_LDACH_LGAUB()
        Dim sin3, sin4, sin5, sin6 As Single
        sin3 = Math.Sin((90 + NGAUB) * PI / 180)
        sin4 = Math.Sin((NDACH - NGAUB) * PI / 180)

        ' Example: HOEHE 3, NDACH 36.87, NGAUB 0 give the divisor sin(36.87) = 0.6 and sin3 =
        ' sin(90) = 1, so LDACH = 3 × 1 / 0.6 = 5.
        LDACH = HOEHE * sin3 / sin4


        sin5 = Math.Sin((90 - NDACH) * PI / 180)
        sin6 = Math.Sin((NDACH - NGAUB) * PI / 180)

        ' Same example: sin5 = sin(53.13) = 0.8, so LGAUB = 3 × 0.8 / 0.6 = 4, reproducing the
        ' 3-4-5 triangle of Berechnung_NDACH_NGAUB.
        LGAUB = HOEHE * sin5 / sin6
    End Sub

    ''' <summary>
    ''' Front, upper side and upper slope given: W_oben is the angle between LGAUB and HOEHE, so the
    ''' law of cosines yields the opposite side LDACH, and the lower angle then follows from all
    ''' three sides.
    ''' </summary>
    Private Sub Berechnung_LDACH_NDACH()
        W_oben = 90 + NGAUB
        Dim cw1 As Single
        cw1 = Math.Cos(W_oben * PI / 180)
        ' Example: LGAUB 4, HOEHE 3, NGAUB 0 give W_oben 90, cw1 = 0 and LDACH = sqrt(16 + 9) = 5.
        LDACH = Math.Sqrt(Math.Pow(LGAUB, 2) + Math.Pow(HOEHE, 2) - (2 * LGAUB * HOEHE * cw1))

        Dim a, b, c, ww1 As Single

        a = LGAUB
        b = LDACH
        c = HOEHE

        ww1 = ((Math.Pow(b, 2) + Math.Pow(c, 2) - Math.Pow(a, 2)) / (2 * b * c))

        ' Acos already returns 0 to 180 degrees, so the obtuse correction of
        ' Berechnung_NDACH_NGAUB is not needed. Example: ww1 = (25 + 9 − 16) / 30 = 0.6 gives
        ' W_unten ≈ 53.13 and NDACH ≈ 36.87.
        W_unten = Math.Acos(ww1) * 180 / PI
        NDACH = 90 - W_unten
    End Sub

    ''' <summary>
    ''' Counterpart of Berechnung_LDACH_NDACH for the lower side: W_unten = 90 − NDACH is the angle
    ''' between LDACH and HOEHE, giving the opposite side LGAUB, then W_oben and NGAUB.
    ''' </summary>
    Private Sub Berechnung_LGAUB_NGAUB()
        W_unten = 90 - NDACH
        Dim cw2 As Single
        cw2 = Math.Cos(W_unten * PI / 180)
        ' Example: LDACH 5, HOEHE 3, NDACH 36.87 give W_unten 53.13, cw2 = 0.6 and LGAUB = sqrt(25
        ' + 9 − 18) = 4; then ww2 = 0, W_oben = 90 and NGAUB = 0.
        LGAUB = Math.Sqrt(Math.Pow(LDACH, 2) + Math.Pow(HOEHE, 2) - (2 * LDACH * HOEHE * cw2))

        Dim a, b, c, ww2 As Single

        a = LGAUB
        b = LDACH
        c = HOEHE

        ww2 = ((Math.Pow(a, 2) + Math.Pow(c, 2) - Math.Pow(b, 2)) / (2 * a * c))

        W_oben = Math.Acos(ww2) * 180 / PI

        NGAUB = W_oben - 90
    End Sub

    ''' <summary>
    ''' Draws the triangle from the shared LDACH, LGAUB, NDACH and NGAUB fields in whatever state
    ''' they are; HOEHE is not read. Corner coordinates are computed in measurement units and scaled
    ''' to fit 280 by 200 pixels with the aspect ratio kept. They are shifted in Y when the lowest
    ''' corner is negative and mirrored horizontally when Radio_linke_Seite is checked. Red lines
    ''' mark the sides given in the current mode, black lines the derived ones.
    ''' </summary>
    Private Sub Picture_Monitor_Uebersicht_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture_Monitor_Uebersicht.Paint

#Region "1. Schrift festlegen"
        Dim Schrift_Normal As New Font("Arial", 10) ' (Das ist die Schriftart, die Größe)
#End Region
        schwarzeLinie.Width = 1
        roteLinie.Width = 1

#Region "2. Normierung der Koordinaten"
        Dim W_Breite_Monitor As Single
        Dim W_Hoehe_Monitor As Single
        Dim W_Faktor_Verkleinern As Single

        Dim W_Skizze_links As Single
        Dim W_Skizze_oben As Single
        Dim W_Skizze_rechts As Single
        Dim W_Skizze_unten As Single

        Dim W_Skizze_obenlinks_X As Single
        Dim W_Skizze_obenlinks_Y As Single
        Dim W_Skizze_untenlinks_X As Single
        Dim W_Skizze_untenlinks_Y As Single
        Dim W_Skizze_untenrechts_X As Single
        Dim W_Skizze_untenrechts_Y As Single
        Dim W_Skizze_Verschieben As Single

        Dim W_Bild_obenlinks_X As Single
        Dim W_Bild_obenlinks_Y As Single
        Dim W_Bild_untenlinks_X As Single
        Dim W_Bild_untenlinks_Y As Single
        Dim W_Bild_untenrechts_X As Single
        Dim W_Bild_untenrechts_Y As Single
        Dim W_Text_Versatz As Single

        ' Both left corners lie on X = 0, so the front side joins them vertically; the lower-right
        ' corner lies on Y = 0. Example with LDACH 5, NDACH 36.87, LGAUB 4, NGAUB 0: obenlinks (0,
        ' 3), untenlinks (0, 0), untenrechts (4, 0).
        W_Skizze_obenlinks_X = 0
        W_Skizze_untenlinks_X = 0
        W_Skizze_untenrechts_X = LDACH * CSng(Math.Cos(NDACH * PI / 180))
        W_Skizze_obenlinks_Y = LDACH * CSng(Math.Sin(NDACH * PI / 180))
        W_Skizze_untenlinks_Y = LGAUB * CSng(Math.Sin(NGAUB * PI / 180))
        W_Skizze_untenrechts_Y = 0

        ' W_Skizze_oben and W_Skizze_unten receive the largest and smallest X of the three
        ' corners, and W_Breite_Monitor the span between them; in the example 4 − 0 = 4.
        If W_Skizze_obenlinks_X > W_Skizze_untenlinks_X Then
            W_Skizze_oben = W_Skizze_obenlinks_X
        Else
            W_Skizze_oben = W_Skizze_untenlinks_X
        End If
        If W_Skizze_untenrechts_X > W_Skizze_oben Then W_Skizze_oben = W_Skizze_untenrechts_X

        If W_Skizze_obenlinks_X < W_Skizze_untenlinks_X Then
            W_Skizze_unten = W_Skizze_obenlinks_X
        Else
            W_Skizze_unten = W_Skizze_untenlinks_X
        End If
        If W_Skizze_untenrechts_X < W_Skizze_unten Then W_Skizze_unten = W_Skizze_untenrechts_X

        W_Breite_Monitor = W_Skizze_oben - W_Skizze_unten
#End Region
#Region "3. Umrechnungsfaktor ermitteln"
        ' W_Skizze_rechts and W_Skizze_links receive the largest and smallest Y, and
        ' W_Hoehe_Monitor the span between them; in the example 3 − 0 = 3.
        If W_Skizze_obenlinks_Y > W_Skizze_untenlinks_Y Then
            W_Skizze_rechts = W_Skizze_obenlinks_Y
        Else
            W_Skizze_rechts = W_Skizze_untenlinks_Y
        End If
        If W_Skizze_untenrechts_Y > W_Skizze_rechts Then W_Skizze_rechts = W_Skizze_untenrechts_Y

        If W_Skizze_obenlinks_Y < W_Skizze_untenlinks_Y Then
            W_Skizze_links = W_Skizze_obenlinks_Y
        Else
            W_Skizze_links = W_Skizze_untenlinks_Y
        End If
        If W_Skizze_untenrechts_Y < W_Skizze_links Then W_Skizze_links = W_Skizze_untenrechts_Y

        W_Hoehe_Monitor = W_Skizze_rechts - W_Skizze_links

        Dim w1 As Single
        Dim w2 As Single

        ' Taking the smaller factor makes the sketch fit both 280 pixels across and 200 down
        ' without distortion. Example: 280 / 4 = 70 and 200 / 3 ≈ 66.67, so the factor is 66.67
        ' and the sketch becomes about 267 by 200 pixels. A zero width or height makes this Single
        ' division return infinity rather than raise an error.
        w1 = 280 / W_Breite_Monitor
        w2 = 200 / W_Hoehe_Monitor
        If w1 < w2 Then
            W_Faktor_Verkleinern = w1
        Else
            W_Faktor_Verkleinern = w2
        End If

        ' Both variables are reused from here on as scaled sizes; W_Skizze_rechts becomes the
        ' scaled width that serves as mirror axis in the left-side view.
        W_Skizze_rechts = W_Breite_Monitor * W_Faktor_Verkleinern
        W_Skizze_unten = W_Hoehe_Monitor * W_Faktor_Verkleinern
#End Region


        ' Right-side view: corners are only scaled. In the example they land at (0, 200), (0, 0)
        ' and (266.7, 0); since GDI+ Y grows downward, obenlinks is drawn at the bottom.
        If Radio_rechte_Seite.Checked = True Then
            W_Bild_obenlinks_X = W_Skizze_obenlinks_X * W_Faktor_Verkleinern
            W_Bild_untenlinks_X = W_Skizze_untenlinks_X * W_Faktor_Verkleinern
            W_Bild_untenrechts_X = W_Skizze_untenrechts_X * W_Faktor_Verkleinern
            W_Bild_obenlinks_Y = W_Skizze_obenlinks_Y * W_Faktor_Verkleinern
            W_Bild_untenlinks_Y = W_Skizze_untenlinks_Y * W_Faktor_Verkleinern
            W_Bild_untenrechts_Y = W_Skizze_untenrechts_Y * W_Faktor_Verkleinern
            W_Text_Versatz = 0
            ' A negative smallest Y, which a negative NGAUB gives the lower-left corner, is
            ' subtracted from every Y so the sketch starts at 0. Example: LGAUB 4 and NGAUB −30
            ' put that corner at Y −2; with factor 50 every Y rises by 100 pixels.
            If W_Skizze_links < 0 Then
                W_Skizze_Verschieben = W_Skizze_links * W_Faktor_Verkleinern
                W_Bild_obenlinks_Y = W_Bild_obenlinks_Y - W_Skizze_Verschieben
                W_Bild_untenlinks_Y = W_Bild_untenlinks_Y - W_Skizze_Verschieben
                W_Bild_untenrechts_Y = W_Bild_untenrechts_Y - W_Skizze_Verschieben
            End If
        End If

        ' Left-side view: each X becomes scaled width minus scaled X, so the example's left
        ' corners move to about X 266.7 and the right corner to 0; W_Text_Versatz of −22 shifts
        ' every label 22 pixels left.
        If Radio_linke_Seite.Checked = True Then
            W_Bild_obenlinks_X = W_Skizze_rechts - (W_Skizze_obenlinks_X * W_Faktor_Verkleinern)
            W_Bild_untenlinks_X = W_Skizze_rechts - (W_Skizze_untenlinks_X * W_Faktor_Verkleinern)
            W_Bild_untenrechts_X = W_Skizze_rechts - (W_Skizze_untenrechts_X * W_Faktor_Verkleinern)
            W_Bild_obenlinks_Y = W_Skizze_obenlinks_Y * W_Faktor_Verkleinern
            W_Bild_untenlinks_Y = W_Skizze_untenlinks_Y * W_Faktor_Verkleinern
            W_Bild_untenrechts_Y = W_Skizze_untenrechts_Y * W_Faktor_Verkleinern
            W_Text_Versatz = -22
            If W_Skizze_links < 0 Then
                W_Skizze_Verschieben = W_Skizze_links * W_Faktor_Verkleinern
                W_Bild_obenlinks_Y = W_Bild_obenlinks_Y - W_Skizze_Verschieben
                W_Bild_untenlinks_Y = W_Bild_untenlinks_Y - W_Skizze_Verschieben
                W_Bild_untenrechts_Y = W_Bild_untenrechts_Y - W_Skizze_Verschieben
            End If

        End If

#Region "3. 3 Längen sind bekannt"
        ' Three sides given: all sides red. L1 labels the front between the left corners, L2 the
        ' side from untenlinks to untenrechts (LGAUB in the example), L3 the remaining side
        ' (LDACH).
        If Radio_drei_Laengen.Checked = True Then
            e.Graphics.DrawLine(roteLinie, W_Bild_obenlinks_X, W_Bild_obenlinks_Y, W_Bild_untenlinks_X, W_Bild_untenlinks_Y)
            e.Graphics.DrawLine(roteLinie, W_Bild_untenlinks_X, W_Bild_untenlinks_Y, W_Bild_untenrechts_X, W_Bild_untenrechts_Y)
            e.Graphics.DrawLine(roteLinie, W_Bild_untenrechts_X, W_Bild_untenrechts_Y, W_Bild_obenlinks_X, W_Bild_obenlinks_Y)
            e.Graphics.DrawString("L1", Schrift_Normal, Brushes.Black, W_Bild_obenlinks_X + W_Text_Versatz, (W_Bild_obenlinks_Y + (W_Bild_untenlinks_Y)) / 2 - 10)
            e.Graphics.DrawString("L2", Schrift_Normal, Brushes.Black, (W_Bild_untenlinks_X + W_Bild_untenrechts_X) / 2 + W_Text_Versatz, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2)
            e.Graphics.DrawString("L3", Schrift_Normal, Brushes.Black, (W_Bild_untenrechts_X + W_Bild_obenlinks_X) / 2 + W_Text_Versatz, (W_Bild_untenrechts_Y + W_Bild_obenlinks_Y) / 2)
        End If
#End Region

#Region "3. vorn bekannt +  2 Winkel"
        ' Front and both slopes given: only the front is red, the two derived sides black.
        If Radio_vorn_plus_2Winkel.Checked = True Then
            e.Graphics.DrawLine(roteLinie, W_Bild_obenlinks_X, W_Bild_obenlinks_Y, W_Bild_untenlinks_X, W_Bild_untenlinks_Y)
            e.Graphics.DrawLine(schwarzeLinie, W_Bild_untenlinks_X, W_Bild_untenlinks_Y, W_Bild_untenrechts_X, W_Bild_untenrechts_Y)
            e.Graphics.DrawLine(schwarzeLinie, W_Bild_untenrechts_X, W_Bild_untenrechts_Y, W_Bild_obenlinks_X, W_Bild_obenlinks_Y)
            e.Graphics.DrawString("L", Schrift_Normal, Brushes.Black, W_Bild_obenlinks_X + W_Text_Versatz, (W_Bild_obenlinks_Y + (W_Bild_untenlinks_Y)) / 2 - 10)
#Region "3.1 Neigung oben bekannt"
            ' A slope entered as Neigung gets a red horizontal reference line from the midpoint of
            ' the untenlinks–untenrechts side. Its end lies at a quarter of untenrechts_X in the
            ' right-side view, and at three quarters of untenlinks_X, which there equals the
            ' scaled width, in the left-side view.
            If Radio_Neigung_oben.Checked = True Then
                If Radio_rechte_Seite.Checked = True Then
                    e.Graphics.DrawLine(roteLinie, (W_Bild_untenlinks_X + W_Bild_untenrechts_X) / 2, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2, W_Bild_untenrechts_X / 4, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2)
                    e.Graphics.DrawString("W1", Schrift_Normal, Brushes.Black, W_Bild_untenrechts_X / 4 + W_Text_Versatz, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2)
                End If
                If Radio_linke_Seite.Checked = True Then
                    e.Graphics.DrawLine(roteLinie, (W_Bild_untenlinks_X + W_Bild_untenrechts_X) / 2, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2, W_Bild_untenlinks_X / 4 * 3, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2)
                    e.Graphics.DrawString("W1", Schrift_Normal, Brushes.Black, W_Bild_untenlinks_X / 4 * 3 + W_Text_Versatz, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2)
                End If
            End If
#End Region
#Region "3.1 Innenwinkel oben bekannt"
            ' An inner angle is shown only by its label at the lower-left corner, without a
            ' reference line.
            If Radio_InnenWinkel_oben.Checked = True Then
                e.Graphics.DrawString("W1", Schrift_Normal, Brushes.Black, W_Bild_untenlinks_X + W_Text_Versatz, W_Bild_untenlinks_Y)
            End If
#End Region
#Region "3.1 Neigung unten bekannt"
            ' The lower slope's reference line takes its Y from the midpoint of the
            ' obenlinks–untenrechts side; since both left corners share one X, the X midpoint used
            ' is that side's midpoint too.
            If Radio_Neigung_unten.Checked = True Then
                If Radio_rechte_Seite.Checked = True Then
                    e.Graphics.DrawLine(roteLinie, (W_Bild_untenlinks_X + W_Bild_untenrechts_X) / 2, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2, W_Bild_untenrechts_X / 4, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2)
                    e.Graphics.DrawString("W2", Schrift_Normal, Brushes.Black, W_Bild_untenrechts_X / 4 + W_Text_Versatz, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2)
                End If
                If Radio_linke_Seite.Checked = True Then
                    e.Graphics.DrawLine(roteLinie, (W_Bild_untenlinks_X + W_Bild_untenrechts_X) / 2, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2, W_Bild_untenlinks_X / 4 * 3, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2)
                    e.Graphics.DrawString("W2", Schrift_Normal, Brushes.Black, W_Bild_untenlinks_X / 4 * 3 + W_Text_Versatz, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2)
                End If
            End If
#End Region
#Region "3.1 Innenwinkel unten bekannt"
            If Radio_InnenWinkel_unten.Checked = True Then
                e.Graphics.DrawString("W2", Schrift_Normal, Brushes.Black, W_Bild_obenlinks_X + W_Text_Versatz, W_Bild_obenlinks_Y - 25)
            End If
#End Region
        End If
#End Region

#Region "2. links plus 1 Winkel"
        ' Front and upper side given: these two sides are red and the derived third side black;
        ' the slope marker and labels use the same positions as in the two-slope mode but read W.
        If Radio_Laenge_und_Winkel_oben.Checked = True Then
            e.Graphics.DrawLine(roteLinie, W_Bild_obenlinks_X, W_Bild_obenlinks_Y, W_Bild_untenlinks_X, W_Bild_untenlinks_Y)
            e.Graphics.DrawLine(roteLinie, W_Bild_untenlinks_X, W_Bild_untenlinks_Y, W_Bild_untenrechts_X, W_Bild_untenrechts_Y)
            e.Graphics.DrawLine(schwarzeLinie, W_Bild_untenrechts_X, W_Bild_untenrechts_Y, W_Bild_obenlinks_X, W_Bild_obenlinks_Y)
            e.Graphics.DrawString("L1", Schrift_Normal, Brushes.Black, W_Bild_obenlinks_X + W_Text_Versatz, (W_Bild_obenlinks_Y + (W_Bild_untenlinks_Y)) / 2 - 10)
            e.Graphics.DrawString("L2", Schrift_Normal, Brushes.Black, (W_Bild_untenlinks_X + W_Bild_untenrechts_X) / 2 + W_Text_Versatz, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2)

            If Radio_Neigung_oben.Checked = True Then
                If Radio_rechte_Seite.Checked = True Then
                    e.Graphics.DrawLine(roteLinie, (W_Bild_untenlinks_X + W_Bild_untenrechts_X) / 2, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2, W_Bild_untenrechts_X / 4, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2)
                    e.Graphics.DrawString("W", Schrift_Normal, Brushes.Black, W_Bild_untenrechts_X / 4 + W_Text_Versatz, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2)
                End If
                If Radio_linke_Seite.Checked = True Then
                    e.Graphics.DrawLine(roteLinie, (W_Bild_untenlinks_X + W_Bild_untenrechts_X) / 2, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2, W_Bild_untenlinks_X / 4 * 3, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2)
                    e.Graphics.DrawString("W", Schrift_Normal, Brushes.Black, W_Bild_untenlinks_X / 4 * 3 + W_Text_Versatz, (W_Bild_untenlinks_Y + W_Bild_untenrechts_Y) / 2)
                End If
            End If

            If Radio_InnenWinkel_oben.Checked = True Then
                e.Graphics.DrawString("W", Schrift_Normal, Brushes.Black, W_Bild_untenlinks_X + W_Text_Versatz, W_Bild_untenlinks_Y)
            End If

        End If
#End Region

#Region "4. unten plus 1 Winkel"
        ' Front and lower side given: the front and the obenlinks–untenrechts side are red, the
        ' side between untenlinks and untenrechts black.
        If Radio_Laenge_und_Winkel_unten.Checked = True Then
            e.Graphics.DrawLine(roteLinie, W_Bild_obenlinks_X, W_Bild_obenlinks_Y, W_Bild_untenlinks_X, W_Bild_untenlinks_Y)
            e.Graphics.DrawLine(schwarzeLinie, W_Bild_untenlinks_X, W_Bild_untenlinks_Y, W_Bild_untenrechts_X, W_Bild_untenrechts_Y)
            e.Graphics.DrawLine(roteLinie, W_Bild_untenrechts_X, W_Bild_untenrechts_Y, W_Bild_obenlinks_X, W_Bild_obenlinks_Y)
            e.Graphics.DrawString("L1", Schrift_Normal, Brushes.Black, W_Bild_obenlinks_X + W_Text_Versatz, (W_Bild_obenlinks_Y + (W_Bild_untenlinks_Y)) / 2 - 10)
            e.Graphics.DrawString("L2", Schrift_Normal, Brushes.Black, (W_Bild_untenrechts_X + W_Bild_obenlinks_X) / 2 + W_Text_Versatz, (W_Bild_untenrechts_Y + W_Bild_obenlinks_Y) / 2)

            If Radio_Neigung_unten.Checked = True Then
                If Radio_rechte_Seite.Checked = True Then
                    e.Graphics.DrawLine(roteLinie, (W_Bild_untenlinks_X + W_Bild_untenrechts_X) / 2, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2, W_Bild_untenrechts_X / 4, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2)
                    e.Graphics.DrawString("W", Schrift_Normal, Brushes.Black, W_Bild_untenrechts_X / 4 + W_Text_Versatz, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2)
                End If
                If Radio_linke_Seite.Checked = True Then
                    e.Graphics.DrawLine(roteLinie, (W_Bild_untenlinks_X + W_Bild_untenrechts_X) / 2, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2, W_Bild_untenlinks_X / 4 * 3, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2)
                    e.Graphics.DrawString("W", Schrift_Normal, Brushes.Black, W_Bild_untenlinks_X / 4 * 3 + W_Text_Versatz, (W_Bild_obenlinks_Y + W_Bild_untenrechts_Y) / 2)
                End If
            End If

            If Radio_InnenWinkel_unten.Checked = True Then
                e.Graphics.DrawString("W", Schrift_Normal, Brushes.Black, W_Bild_obenlinks_X + W_Text_Versatz, W_Bild_obenlinks_Y - 25)
            End If

        End If
#End Region
    End Sub

    ''' <summary>
    ''' Reads the inputs through Werte_vom_Monitor_holen, then validates them; on a failed check the
    ''' result text is shown in Textbox_Fehlermeldung and the sketch is hidden. None of the
    ''' Berechnung_ methods is called here.
    ''' </summary>
    Private Sub Berechnung_starten()
        Werte_vom_Monitor_holen()
        Dreieck_Masse_Pruefen()
        If Dreieck_Kontroll_Ergebnis <> "in Ordnung" Then
            Textbox_Fehlermeldung.Visible = True
            Textbox_Fehlermeldung.Text = Dreieck_Kontroll_Ergebnis
            Picture_Monitor_Uebersicht.Visible = False
        Else
            Textbox_Fehlermeldung.Visible = False
            Picture_Monitor_Uebersicht.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Setting Visible to False and back to True makes the picture box redraw, so its Paint handler
    ''' draws again from the current shared fields; the sequence also leaves the sketch visible even
    ''' when Berechnung_starten hid it.
    ''' </summary>
    Private Sub TextBox_Laenge_vorn_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Laenge_vorn.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    Private Sub TextBox_Laenge_oben_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Laenge_oben.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    Private Sub TextBox_Laenge_unten_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Laenge_unten.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    ''' <summary>
    ''' The angle boxes follow the same sequence as the length boxes.
    ''' </summary>
    Private Sub TextBox_aussen_Winkel_oben_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_aussen_Winkel_oben.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    Private Sub TextBox_aussen_Winkel_unten_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_aussen_Winkel_unten.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    Private Sub TextBox_innen_Winkel_oben_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_innen_Winkel_oben.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    Private Sub TextBox_innen_Winkel_unten_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_innen_Winkel_unten.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    ''' <summary>
    ''' These four boxes rerun the check without toggling the picture box, so no redraw is forced
    ''' and the sketch stays hidden if the check failed.
    ''' </summary>
    Private Sub TextBox_Bandbreite_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Bandbreite.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
    End Sub

    Private Sub TextBox_gr_Falz_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_gr_Falz.LostFocus

        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
    End Sub

    Private Sub TextBox_kl_Falz_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_kl_Falz.LostFocus

        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
    End Sub

    Private Sub TextBox_Falzdehnung_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Falzdehnung.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
    End Sub

    ''' <summary>
    ''' The Zugabe boxes use the full sequence with redraw, like the dimension boxes.
    ''' </summary>
    Private Sub TextBox_Zugabe_vorn_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Zugabe_vorn.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    Private Sub TextBox_Zugabe_oben_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Zugabe_oben.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    Private Sub TextBox_Zugabe_unten_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Zugabe_unten.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    ''' <summary>
    ''' After the common sequence this handler also shows the calculation output controls, Label33
    ''' and the print button whenever this box loses focus.
    ''' </summary>
    Private Sub Text_h_bis_Wasserlauf_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_h_bis_Wasserlauf.LostFocus
        Alle_Ausgabefelder_ausschalten()
        Berechnung_starten()
        Picture_Ausgabe_Kalkulationswerte.Visible = True
        Text_Meldung_Kalkul.Visible = True
        Text_h_bis_Wasserlauf.Visible = True
        Label33.Visible = True
        Button_Ansicht_drucken.Visible = True
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True

    End Sub

    ''' <summary>
    ''' Reaktion is a shared field holding the message box answer. After the reset,
    ''' Berechnung_starten reads only zeros, so in three-lengths mode it reports a missing side and
    ''' hides the sketch, which the toggle then shows again.
    ''' </summary>
    Private Sub Button_neues_Projekt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_neues_Projekt.Click
        Reaktion = MsgBox("Die vorgegebenen Gaubenmaße und alle Angaben zum Objekt werden gelöscht. In Ordnung?", MsgBoxStyle.YesNo, "neues Projekt")
        If Reaktion = MsgBoxResult.Yes Then
            Alle_Ausgabefelder_ausschalten()
            Projekt_zuruecksetzen()
            Berechnung_starten()
            Picture_Monitor_Uebersicht.Visible = False
            Picture_Monitor_Uebersicht.Visible = True
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Loads a project after confirmation, then sets Temp_Datei_Schreiben to "ja" before calling
    ''' Projekt_in_Datei_schreiben, so that write runs with the flag set.
    ''' </summary>
    Private Sub Button_Projekt_aufrufen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Projekt_aufrufen.Click
        Reaktion = MsgBox("Beim Aufruf eines Projekts werden alle eingegebenen Werte überschrieben. In Ordnung?", MsgBoxStyle.YesNo, "Projekt aufrufen")
        If Reaktion = MsgBoxResult.Yes Then
            Alle_Ausgabefelder_ausschalten()
            Projekt_von_Datei_Holen_und_auf_Monitor_bringen()
            Temp_Datei_Schreiben = "ja"
            Projekt_in_Datei_schreiben()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Writes twice: first with Temp_Datei_Schreiben at whatever value it already holds, then with
    ''' it set to "ja". Nothing here sets the flag back, so once it is "ja" both calls see it unless
    ''' Projekt_in_Datei_schreiben changes it.
    ''' </summary>
    Private Sub Button_Projekt_speichern_Click(ByVal EventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Projekt_speichern.Click
        Alle_Ausgabefelder_ausschalten()
        Projekt_in_Datei_schreiben()
        Temp_Datei_Schreiben = "ja"
        Projekt_in_Datei_schreiben()
    End Sub

    ''' <summary>
    ''' Choosing the upper slope enables its outer-angle box and disables the inner-angle box, so
    ''' only one form of the upper angle can be typed; the toggle redraws the sketch with the
    ''' matching W1 marker.
    ''' </summary>
    Private Sub Radio_Neigung_oben_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Radio_Neigung_oben.MouseUp
        Alle_Ausgabefelder_ausschalten()
        TextBox_aussen_Winkel_oben.Enabled = True
        TextBox_innen_Winkel_oben.Enabled = False
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True

    End Sub

    Private Sub Radio_InnenWinkel_oben_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Radio_InnenWinkel_oben.MouseUp
        Alle_Ausgabefelder_ausschalten()
        TextBox_aussen_Winkel_oben.Enabled = False
        TextBox_innen_Winkel_oben.Enabled = True
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    ''' <summary>
    ''' Same pairing of enabled and disabled boxes for the lower angle.
    ''' </summary>
    Private Sub Radio_Neigung_unten_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Radio_Neigung_unten.MouseUp
        Alle_Ausgabefelder_ausschalten()
        TextBox_aussen_Winkel_unten.Enabled = True
        TextBox_innen_Winkel_unten.Enabled = False
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    Private Sub Radio_InnenWinkel_unten_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Radio_InnenWinkel_unten.MouseUp
        Alle_Ausgabefelder_ausschalten()
        TextBox_aussen_Winkel_unten.Enabled = False
        TextBox_innen_Winkel_unten.Enabled = True
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub
    ''' <summary>
    ''' Mode radios regroup the input boxes through
    ''' Eingabefenster_aktiv_passiv_setzen_und_umgruppieren and redraw the sketch in the line
    ''' colours and labels of the new mode.
    ''' </summary>
    Private Sub Radio_drei_Laengen_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Radio_drei_Laengen.MouseUp
        Alle_Ausgabefelder_ausschalten()
        Eingabefenster_aktiv_passiv_setzen_und_umgruppieren()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    ''' <summary>
    ''' Declared with EventArgs instead of MouseEventArgs; Visual Basic's relaxed delegate
    ''' conversion still lets it handle MouseUp.
    ''' </summary>
    Private Sub Radio_vorn_plus_2Winkel_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio_vorn_plus_2Winkel.MouseUp
        Alle_Ausgabefelder_ausschalten()
        Eingabefenster_aktiv_passiv_setzen_und_umgruppieren()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    Private Sub Radio_Laenge_und_Winkel_unten_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio_Laenge_und_Winkel_unten.MouseUp
        Alle_Ausgabefelder_ausschalten()
        Eingabefenster_aktiv_passiv_setzen_und_umgruppieren()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

    Private Sub Radio_Laenge_und_Winkel_oben_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio_Laenge_und_Winkel_oben.MouseUp
        Alle_Ausgabefelder_ausschalten()
        Eingabefenster_aktiv_passiv_setzen_und_umgruppieren()
        Picture_Monitor_Uebersicht.Visible = False
        Picture_Monitor_Uebersicht.Visible = True
    End Sub

End Class
