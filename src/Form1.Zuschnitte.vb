' Draws the cutting sketch for a row of roof strips on Picture_Ausgabe_Zuschnitt each time that
' control repaints: for every strip a thin outline, a thicker fold outline, dimension legs and
' rotated red measurement labels. The single Paint handler first derives the covered horizontal
' length, the strip count and a screen scale from values such as NDACH, NGAUB, LDACH and the fold
' sizes. It then walks the strips from first to last, carrying Rest_horizontal and the running
' corner coordinates from one strip to the next. Strips are drawn as they are when
' Radio_rechte_Seite is checked and mirrored when Radio_linke_Seite is checked. A narrow last
' strip can raise a one-time MsgBox; the answer is kept in schmale_Endschar_ausgeben and the offer
' flag is set to "nein", so later repaints reuse that answer without asking again.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each repaint recomputes everything from scratch. Every Return below happens before that pass
    ''' rotates the Graphics, so the transform is never left rotated when the handler exits. Strips
    ''' already drawn in the pass stay on screen.
    ''' </summary>
    Private Sub Picture_Ausgabe_Zuschnitt_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture_Ausgabe_Zuschnitt.Paint

        Dim Zugabe_Kleinfalz, Zugabe_Grossfalz, Zugabe_skal, Ankantung_hinten As Single
        Dim Breite1, Breite_mittl, Breite_letzt As Single
        Dim Anzahl_Scharen As Single
        Dim Anzeigewert_Dachsenkrecht As String
        Dim Gaubensenkr, Cosin_Gaub, Tan_Gaub, Dachsenkr, Cosin_Dach, Tan_Dach As Single
        Dim X1_Bogen, Y1_Bogen, X2_Bogen, Y2_Bogen, X3_Bogen, Y3_Bogen, X4_Bogen, Y4_Bogen As Single
        ' The _plus coordinates follow the edge driven by Tan_Gaub and the _minus coordinates the
        ' edge driven by Tan_Dach. Suffix 1 marks a strip's starting X side and suffix 2 its far
        ' side.
        Dim X1, Y1, X2, Y2, X3, Y3, X4, Y4 As Single
        ' The Falz_ values are the same four corners pushed outward by the fold and edge
        ' allowances, in screen pixels; the Falz_korr_ values below hold them in model units.
        Dim Falz_X1, Falz_Y1, Falz_X2, Falz_Y2, Falz_X3, Falz_Y3, Falz_X4, Falz_Y4 As Single
        ' The _Bogen values hold the same corners mirrored for the left-hand layout.
        Dim Falz_X1_Bogen, Falz_Y1_Bogen, Falz_X2_Bogen, Falz_Y2_Bogen, Falz_X3_Bogen, Falz_Y3_Bogen, Falz_X4_Bogen, Falz_Y4_Bogen As Single
        Dim Schleifenzaehler As Integer
        Dim Start_links, Start_oben As Integer
        Dim Skizze_links, Skizze_oben As Single
        Dim X_min, Y_min As Single
        Dim X_plus_1, X_minus_1, X_plus_2, X_minus_2, Y_plus_1, Y_minus_1, Y_plus_2, Y_minus_2 As Single
        Dim Rest_horizontal, Schraeg_Gaub, Schraeg_Dach, Scharversatz As Single
        Dim X_Schrgabst_gr, Y_Dachsenkr_gr, ScharNr_Br As Single
        Dim Zugabe_Grossfalz_Zwi, Zugabe_Kleinfalz_Zwi As Single
        Dim Falz_korr_X_plus_1, Falz_korr_Y_plus_1, Falz_korr_X_minus_1, Falz_korr_Y_minus_1, Falz_korr_X_plus_2, Falz_korr_Y_plus_2, Falz_korr_X_minus_2, Falz_korr_Y_minus_2 As Single


        ' Fonts are created on every repaint: 8 pt for the values, 8 pt bold for the strip labels
        ' and 10 pt bold underlined for the title.
        Dim Schriftgroesse_4 As New Font("Arial", 8)
        Dim Schriftgroesse_4_fett As New Font("Arial", 8, FontStyle.Bold)
        Dim Schriftgroesse_5_fett_unterstr As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)

        ' Line pitch in pixels. The header advances by 1.5 pitches (21 pixels), so with the
        ' Integer Zeile the title sits at y = 24 and the sketch text would start at 45.
        Dim M_zeile As Integer = 14
        ' The widths are reset because schwarzeLinie is switched between 1 and 2 inside the loop.
        schwarzeLinie.Width = 1
        roteLinie.Width = 1
        graueLinie.Width = 1

        Dim Zeile As Integer
        ' The header text is drawn at fixed pixel positions, independent of the sketch scale.
        Zeile = 3 : e.Graphics.DrawString("Beim Druck dieser Darstellung werden der Firmenkopf und alle Objektangaben hier ausgedruckt.", Schriftgroesse_4_fett, Brushes.Black, 15, Zeile)
        Zeile += (M_zeile * 1.5) : e.Graphics.DrawString("Zuschnitte der Scharen", Schriftgroesse_5_fett_unterstr, Brushes.Black, 15, Zeile) : e.Graphics.DrawString("(mit Falzzugaben ringsum)", Schriftgroesse_4, Brushes.Black, 190, Zeile)
        Zeile += (M_zeile * 1.5)


        ' NGAUB and NDACH are angles in degrees, converted to radians for System.Math. Every slope
        ' below is a horizontal distance times one of these tangents.
        Gaubensenkr = Sin(NGAUB * PI / 180)
        Cosin_Gaub = Cos(NGAUB * PI / 180)
        Tan_Gaub = Tan(NGAUB * PI / 180)
        Dachsenkr = Sin(NDACH * PI / 180)
        Cosin_Dach = Cos(NDACH * PI / 180)
        Tan_Dach = Tan(NDACH * PI / 180)

        Dim Deck_horizontal, H_oben As Single

        ' Deck_horizontal is the horizontal projection of LDACH, the width the strips must cover.
        ' Example: LDACH 200 at NDACH 60° gives 100.
        Deck_horizontal = Cosin_Dach * LDACH
        ' H_oben is the height used to fit the sketch. For non-negative angles only the NDACH rise
        ' counts. A negative NGAUB adds the drop LGAUB * -sin(NGAUB), and with both angles ≤ 0
        ' only that drop counts. At NGAUB = 0 with NDACH = 0 the last case wins and gives 0. With
        ' NGAUB > 0 and NDACH < 0 no case applies, so H_oben keeps its initial 0.
        If NGAUB >= 0 And NDACH >= 0 Then H_oben = LDACH * Dachsenkr
        If NGAUB < 0 And NDACH > 0 Then H_oben = LDACH * Dachsenkr + (LGAUB * Gaubensenkr * (-1))
        If NGAUB <= 0 And NDACH <= 0 Then H_oben = (LGAUB * Gaubensenkr * (-1))


        ' Strip count: one first strip of width DeckBREITE1, then enough DeckBREITE strips to
        ' cover the rest, rounded up by adding 0.99 before Int. Example: Deck_horizontal 100,
        ' DeckBREITE1 30, DeckBREITE 25 gives 70 / 25 = 2.8, then 3.79, Int 3, plus 1 = 4 strips.
        ' A remainder below 1 % of DeckBREITE adds no strip. It widens the last one instead, so
        ' Breite1 then exceeds DeckBREITE by that remainder.
        Anzahl_Scharen = Int((Deck_horizontal - DeckBREITE1) / DeckBREITE + 0.99) + 1
        ' What is left for the last strip. With the numbers above: 100 - 30 - 2 * 25 = 20. A
        ' single strip covers the whole Deck_horizontal.
        Breite1 = Deck_horizontal - DeckBREITE1 - (Anzahl_Scharen - 2) * DeckBREITE ' VORGEZOGENE BERECHNUNG
        If Anzahl_Scharen = 1 Then Breite1 = Deck_horizontal
        ' Breite_mittl is the horizontal spacing, in model units, that separates neighbouring
        ' strips in the sketch. It drives the per-strip offset Scharversatz and enters the overall
        ' width X_min.
        Breite_mittl = Bandbreite / 3 * Zuschn_AzwS_Faktor + Grossfalz + Kleinfalz
        Skizze_links = 20
        Skizze_oben = 60

        ' X_min is the full model width of the layout: the covered length, plus one spacing per
        ' strip, plus one more. Y_min is H_oben plus 2.5 times the two edge allowances, as
        ' vertical room.
        X_min = Deck_horizontal + (Anzahl_Scharen + 1) * Breite_mittl
        Y_min = H_oben + (ZUGABSOB + ZUGABSUNT) * 2.5
        Dim X_Faktor As Single
        Dim Y_Faktor As Single
        Dim Faktor As Single
        ' These are the scales that would make the layout fill the sketch area horizontally and,
        ' leaving 38 pixels spare, vertically. The smaller one is taken so both directions fit.
        ' Example: 700 / X_min 200 gives 3.5 and (500 - 38) / Y_min 100 gives 4.62, so Faktor is
        ' 3.5 before zoom.
        X_Faktor = (Skizz_X_Monitor / X_min)
        Y_Faktor = ((Skizz_Y_Monitor - 38) / Y_min)

        If X_Faktor < Y_Faktor Then
            Faktor = X_Faktor
        Else
            Faktor = Y_Faktor
        End If
        ' Zuschn_Zoom_Faktor scales the fitted sketch, so values above 1 can push it past the grey
        ' print frame.
        Faktor = Faktor * Zuschn_Zoom_Faktor


        ' These centre the scaled layout in the sketch area and add the frame margin. With the
        ' numbers above: 700 / 2 - 200 * 3.5 / 2 + 20 = 20. Start_links and Start_oben are
        ' Integers, so the Single result is rounded to whole pixels.
        Start_links = Skizz_X_Monitor / 2 - (X_min * Faktor / 2) + Skizze_links
        Start_oben = Skizz_Y_Monitor / 2 - (Y_min * Faktor / 2) + Skizze_oben

        ' With a negative NGAUB, Tan_Gaub is negative, so the Y_plus values are negative and land
        ' above Start_oben. This recomputation moves the start down by the scaled drop LGAUB *
        ' -sin(NGAUB), the same term H_oben contains.
        If NGAUB < 0 Then Start_oben = Skizz_Y_Monitor / 2 - (Y_min * Faktor / 2) + Skizze_oben + (LGAUB * Gaubensenkr * (-1) * Faktor)

        ' The user shift in pixels is added after centring, so it moves the sketch by the same
        ' amount at any zoom.
        Start_links = Start_links + Zuschn_Schiebewert_horizontal
        Start_oben = Start_oben + Zuschn_Schiebewert_vertikal

        ' A grey frame of Skizz_X_Monitor by Skizz_Y_Monitor pixels, offset by the 20/60 margins,
        ' marks the approximate printable area. It does not depend on Faktor.
        e.Graphics.DrawLine(graueLinie, 0 + Skizze_links, 0 + Skizze_oben, 0 + Skizze_links, Skizz_Y_Monitor + Skizze_oben) '    GRENZ-LINIEN ZEICHNEN 
        e.Graphics.DrawLine(graueLinie, 0 + Skizze_links, 0 + Skizze_oben, Skizz_X_Monitor + Skizze_links, 0 + Skizze_oben)
        e.Graphics.DrawLine(graueLinie, 0 + Skizze_links, Skizz_Y_Monitor + Skizze_oben, Skizz_X_Monitor + Skizze_links, Skizz_Y_Monitor + Skizze_oben)
        e.Graphics.DrawLine(graueLinie, Skizz_X_Monitor + Skizze_links, Skizz_Y_Monitor + Skizze_oben, Skizz_X_Monitor + Skizze_links, 0 + Skizze_oben)
        ' The caption sits just inside the bottom edge of the frame, 215 pixels from its left
        ' side.
        e.Graphics.DrawString("Druckbereich (etwa)", Schriftgroesse_4, Brushes.LightGray, 0 + Skizze_links + 215, Skizz_Y_Monitor + Skizze_oben - 12)


        ' Vertical allowance on the Tan_Gaub edge at the front of a strip. Dividing by cos gives
        ' the vertical extent of ZUGABSOB on an edge sloped at NGAUB. Moving the front outward by
        ' ZUGABS1 changes the edge height there by ZUGABS1 * tan. Example: ZUGABSOB 3 gives 3 at
        ' 0°; at 45° with ZUGABS1 2 it gives 4.24 - 2 = 2.24. The Tan_Dach edge uses the same form
        ' with the tangent term added.
        Zugabe_Kleinfalz = ZUGABSOB / Cosin_Gaub - ZUGABS1 * Tan_Gaub
        Zugabe_Grossfalz = ZUGABSUNT / Cosin_Dach + ZUGABS1 * Tan_Dach  '  DA VARIABEL!
        Ankantung_hinten = 0

        ' Rest_horizontal is the horizontal length not yet covered. A front corner's Y is this
        ' remainder times the edge tangent, and the remainder shrinks by one nominal strip width
        ' per pass.
        Rest_horizontal = Deck_horizontal
        ' Corner coordinates are in model units, relative to Start_links and Start_oben. X starts
        ' at 0 for the first strip and grows from strip to strip.
        X_plus_1 = 0
        Y_plus_1 = Rest_horizontal * Tan_Gaub
        X_minus_1 = 0
        Y_minus_1 = Rest_horizontal * Tan_Dach
        X_plus_2 = 0
        Y_plus_2 = 0
        X_minus_2 = 0
        Y_minus_2 = 0
        ' These are starting fold corrections for the first strip. The loop recomputes all eight
        ' before it draws anything.
        Falz_korr_X_plus_1 = X_plus_1 - ZUGABS1
        Falz_korr_Y_plus_1 = Y_plus_1 - Zugabe_Kleinfalz
        Falz_korr_X_minus_1 = X_minus_1 - ZUGABS1
        Falz_korr_Y_minus_1 = Y_minus_1 + Zugabe_Grossfalz
        Falz_korr_X_plus_2 = 0
        Falz_korr_Y_plus_2 = 0
        Falz_korr_X_minus_2 = 0
        Falz_korr_Y_minus_2 = 0

        ' Zugabe_skal is the fold on the back side of a strip: Kleinfalz for "nach vorn",
        ' Grossfalz for "nach hinten". The last strip must be at least this wide to be drawn.
        If FALZRICHTUNG = "nach vorn" Then Zugabe_skal = Kleinfalz
        If FALZRICHTUNG = "nach hinten" Then Zugabe_skal = Grossfalz
        ' Breite_letzt is the width below which the last strip counts as narrow; 8 in cm equals 80
        ' in mm. For any other Einheit it stays 0, so no strip counts as narrow.
        If Einheit = " cm" Then Breite_letzt = 8
        If Einheit = " mm" Then Breite_letzt = 80

        ' Anzahl_Scharen is a Single holding a whole number, so the loop runs exactly once per
        ' strip.
        For Schleifenzaehler = 1 To Anzahl_Scharen
            ' The first strip uses width DeckBREITE1, and its allowances use ZUGABS1 at the front
            ' instead of a fold.
            If Schleifenzaehler = 1 Then
                ScharBreite = DeckBREITE1 - Dehnungsabstand
                Bandbreite_Schleife = Bandbreite
                Zugabe_Kleinfalz = ZUGABSOB / Cosin_Gaub - ZUGABS1 * Tan_Gaub
                Zugabe_Grossfalz = ZUGABSUNT / Cosin_Dach + ZUGABS1 * Tan_Dach  '  DA VARIABEL!
            Else
                ' Later strips use DeckBREITE. Their front side carries the fold opposite to
                ' Zugabe_skal: Grossfalz for "nach vorn", Kleinfalz otherwise. That fold width
                ' times the slope corrects the front vertical allowances, just as ZUGABS1 does for
                ' strip 1.
                ScharBreite = DeckBREITE - Dehnungsabstand
                Bandbreite_Schleife = Bandbreite
                If (FALZRICHTUNG = "nach vorn") Then
                    Zugabe_Kleinfalz = ZUGABSOB / Cosin_Gaub - (Grossfalz * Tan_Gaub)
                    Zugabe_Grossfalz = ZUGABSUNT / Cosin_Dach + (Grossfalz * Tan_Dach)
                Else
                    Zugabe_Kleinfalz = ZUGABSOB / Cosin_Gaub - (Kleinfalz * Tan_Gaub)
                    Zugabe_Grossfalz = ZUGABSUNT / Cosin_Dach + (Kleinfalz * Tan_Dach)
                End If

            End If

            ' The last strip gets whatever remains, Breite1, and may be narrower than the others.
            ' The checks below decide whether it is drawn, reading and writing the two string
            ' flags so the question is asked only once.
            If Schleifenzaehler = Anzahl_Scharen Then
                ScharBreite = Breite1 - Dehnungsabstand
                ' On the first pass with the offer enabled, the offer is switched off at once, so
                ' neither a later repaint nor the check further down asks again.
                If Weglassen_der_kl_Endschar_anbieten = "ja" Then
                    Weglassen_der_kl_Endschar_anbieten = "nein"
                    ' A strip that is narrow but at least as wide as the back fold triggers the
                    ' question whether to drop it. The width shown is cut to one decimal by Int(x
                    ' * 10) / 10, so 6.47 shows as 6.4.
                    If ScharBreite < Breite_letzt And ScharBreite >= Zugabe_skal Then
                        Reaktion = MsgBox("Die Deckbreite der letzten Schar (Nr. " & Str(Schleifenzaehler) & ") ist nur " & Str(Int(ScharBreite * 10) / 10) & Einheit & ". " & "Dieses Maß kann eventuell der Schar Nr. " & Str(Schleifenzaehler - 1) & " zugeschlagen werden. Sie wird nicht ausgegeben. In Ordnung?", MsgBoxStyle.YesNo, "Letzte, schmale Schar nicht ausgeben.")
                        If Reaktion = MsgBoxResult.Yes Then
                            ' On Yes the decision is stored, a note replaces the strip above the
                            ' frame, and drawing stops.
                            schmale_Endschar_ausgeben = "nein"
                            e.Graphics.DrawString("Schar" & Str(Schleifenzaehler) & " mit " & Str(Int(ScharBreite * 10) / 10) & Einheit & " Deckbreite fehlt. Das Maß kann eventuell der Schar" & Str(Schleifenzaehler - 1) & " zugeschlagen werden.", Schriftgroesse_4, Brushes.Black, 0 + Skizze_links, Skizze_oben - 15)
                            Return
                        Else
                            ' On No the strip is kept, and its band width becomes Breite1 plus
                            ' both folds minus Dehnungsabstand.
                            schmale_Endschar_ausgeben = "ja"
                            Bandbreite_Schleife = Breite1 + Grossfalz + Kleinfalz - Dehnungsabstand ' KORR.
                        End If
                    End If
                    ' FALLS ABER ZU SCHMAL, auch bei "ja" NICHT AUSGEBEN:
                    If ScharBreite < Zugabe_skal Then
                        ' A last strip narrower than the back fold is never drawn, whatever the
                        ' answer above. A notice is shown and drawing stops.
                        Reaktion = MsgBox("Die Deckbreite der letzten Schar (Nr. " & Str(Schleifenzaehler) & ") ist nur " & Str(Int(ScharBreite * 10) / 10) & Einheit & ", also schmaler als die hintere Falzaufkantung. Sie wird nicht ausgegeben.", MsgBoxStyle.OkOnly, "Letzte, schmale Schar nicht ausgeben.")
                        schmale_Endschar_ausgeben = "nein"
                        Return
                    End If
                End If
                ' Once the offer has been used, whether on a later repaint or in this same pass
                ' right after the question, the stored answer decides. With "nein" the note is
                ' repeated and drawing stops; otherwise the strip is drawn. A strip narrower than
                ' Zugabe_skal is skipped without a message.
                If Weglassen_der_kl_Endschar_anbieten = "nein" Then
                    If ScharBreite < Breite_letzt And ScharBreite >= Zugabe_skal Then
                        If schmale_Endschar_ausgeben = "nein" Then
                            e.Graphics.DrawString("Schar" & Str(Schleifenzaehler) & " mit " & Str(Int(ScharBreite * 10) / 10) & Einheit & " Deckbreite fehlt. Das Maß kann eventuell der Schar" & Str(Schleifenzaehler - 1) & " zugeschlagen werden.", Schriftgroesse_4, Brushes.Black, 0 + Skizze_links, Skizze_oben - 15)
                            Return
                        End If
                        Bandbreite_Schleife = Breite1 + Grossfalz + Kleinfalz - Dehnungsabstand
                    End If
                    If ScharBreite < Zugabe_skal Then Return
                End If
            End If
            ' Back-corner allowances. The back fold (Kleinfalz for "nach vorn", Grossfalz
            ' otherwise) moves the back edge outward in X, so its tangent term has the opposite
            ' sign to the front one. Example: ZUGABSOB 3 at NGAUB 45° with Kleinfalz 2 gives 4.24
            ' + 2 = 6.24.
            If (FALZRICHTUNG = "nach vorn") Then
                Zugabe_Kleinfalz_Zwi = ZUGABSOB / Cosin_Gaub + Kleinfalz * Tan_Gaub  '  DA VARIABEL!
                Zugabe_Grossfalz_Zwi = ZUGABSUNT / Cosin_Dach - Kleinfalz * Tan_Dach
            Else
                Zugabe_Kleinfalz_Zwi = ZUGABSOB / Cosin_Gaub + Grossfalz * Tan_Gaub
                Zugabe_Grossfalz_Zwi = ZUGABSUNT / Cosin_Dach - Grossfalz * Tan_Dach
            End If
            ' These are the rises of each sloped edge across this strip. The back corners are the
            ' front ones moved by ScharBreite in X and by that rise in Y. Example: with
            ' Rest_horizontal 100, NDACH 30° and ScharBreite 30, Y_minus_1 is 57.7, Schraeg_Dach
            ' is 17.3 and Y_minus_2 is 40.4.
            Schraeg_Gaub = ScharBreite * Tan_Gaub
            Schraeg_Dach = ScharBreite * Tan_Dach
            X_plus_2 = X_plus_2 + ScharBreite
            Y_plus_2 = Y_plus_1 - Schraeg_Gaub
            X_minus_2 = X_minus_2 + ScharBreite
            Y_minus_2 = Y_minus_1 - Schraeg_Dach
            ' Fold corners in X: the front moves left by the front fold and the back moves right
            ' by the back fold. These match the folds used in the Y allowances above.
            If (FALZRICHTUNG = "nach vorn") Then
                Falz_korr_X_plus_1 = X_plus_1 - Grossfalz
                Falz_korr_X_minus_1 = X_minus_1 - Grossfalz
                Falz_korr_X_plus_2 = X_plus_2 + Kleinfalz
                Falz_korr_X_minus_2 = X_minus_2 + Kleinfalz
            Else
                Falz_korr_X_plus_1 = X_plus_1 - Kleinfalz
                Falz_korr_X_minus_1 = X_minus_1 - Kleinfalz
                Falz_korr_X_plus_2 = X_plus_2 + Grossfalz
                Falz_korr_X_minus_2 = X_minus_2 + Grossfalz
            End If

            ' The first strip has no front fold. Its front moves out by ZUGABS1 instead,
            ' overriding the values just set.
            If Schleifenzaehler = 1 Then ' SEPARAT für die erste Schar
                Falz_korr_X_plus_1 = X_plus_1 - ZUGABS1
                Falz_korr_X_minus_1 = X_minus_1 - ZUGABS1
            End If

            ' Fold corners in Y: the Tan_Gaub edge moves to smaller Y by its allowance and the
            ' Tan_Dach edge to larger Y. For positive allowances the fold outline therefore
            ' encloses the outline.
            Falz_korr_Y_plus_1 = Y_plus_1 - Zugabe_Kleinfalz
            Falz_korr_Y_minus_1 = Y_minus_1 + Zugabe_Grossfalz
            Falz_korr_Y_plus_2 = Y_plus_2 - Zugabe_Kleinfalz_Zwi
            Falz_korr_Y_minus_2 = Y_minus_2 + Zugabe_Grossfalz_Zwi


            ' Each strip is drawn one more scaled Breite_mittl to the right of its model position,
            ' which opens the gaps between strips; strip 1 already gets one spacing.
            Scharversatz = Schleifenzaehler * Breite_mittl * Faktor
            ' Ankantung_hinten is a pixel offset added to every Y of the strip. "oben" accumulates
            ' each later strip's scaled Tan_Gaub rise and "unten" its Tan_Dach rise, so the strips
            ' shift step by step; "mittig" keeps it at 0. Strip 1 never adds anything.
            If Schleifenzaehler > 1 Then
                If Zuschn_Schema_Ausrichtung = "mittig" Then Ankantung_hinten = 0
                If Zuschn_Schema_Ausrichtung = "oben" Then Ankantung_hinten = Ankantung_hinten + (Schraeg_Gaub * Faktor)
                If Zuschn_Schema_Ausrichtung = "unten" Then Ankantung_hinten = Ankantung_hinten + (Schraeg_Dach * Faktor)
            End If

            ' Right-hand layout, which uses model X directly. The left-hand branch below repeats
            ' the same drawing mirrored, and both run if both radio buttons are checked.
            If Radio_rechte_Seite.Checked Then

                ' Model to screen: scale by Faktor, then add the start point, the strip offset
                ' and, for Y, the alignment offset.
                X1 = X_plus_1 * Faktor + Start_links + Scharversatz
                Y1 = Y_plus_1 * Faktor + Start_oben + Ankantung_hinten
                X2 = X_minus_1 * Faktor + Start_links + Scharversatz
                Y2 = Y_minus_1 * Faktor + Start_oben + Ankantung_hinten
                X3 = X_plus_2 * Faktor + Start_links + Scharversatz
                Y3 = Y_plus_2 * Faktor + Start_oben + Ankantung_hinten
                X4 = X_minus_2 * Faktor + Start_links + Scharversatz
                Y4 = Y_minus_2 * Faktor + Start_oben + Ankantung_hinten
                ' AUSSENMAß-linien, SCHWARZ
                schwarzeLinie.Width = 1
                ' The thin outline shows the strip's covered area. Corners 1 and 2 form the front
                ' edge, corners 3 and 4 the back edge.
                e.Graphics.DrawLine(schwarzeLinie, X1, Y1, X2, Y2)
                e.Graphics.DrawLine(schwarzeLinie, X1, Y1, X3, Y3)
                e.Graphics.DrawLine(schwarzeLinie, X2, Y2, X4, Y4)
                e.Graphics.DrawLine(schwarzeLinie, X3, Y3, X4, Y4)

                ' The fold corners use the same transform and are drawn 2 pixels wide; the width
                ' returns to 1 for the dimension lines.
                Falz_X1 = Falz_korr_X_plus_1 * Faktor + Start_links + Scharversatz
                Falz_Y1 = Falz_korr_Y_plus_1 * Faktor + Start_oben + Ankantung_hinten
                Falz_X2 = Falz_korr_X_minus_1 * Faktor + Start_links + Scharversatz
                Falz_Y2 = Falz_korr_Y_minus_1 * Faktor + Start_oben + Ankantung_hinten
                Falz_X3 = Falz_korr_X_plus_2 * Faktor + Start_links + Scharversatz
                Falz_Y3 = Falz_korr_Y_plus_2 * Faktor + Start_oben + Ankantung_hinten
                Falz_X4 = Falz_korr_X_minus_2 * Faktor + Start_links + Scharversatz
                Falz_Y4 = Falz_korr_Y_minus_2 * Faktor + Start_oben + Ankantung_hinten

                schwarzeLinie.Width = 2

                e.Graphics.DrawLine(schwarzeLinie, Falz_X1, Falz_Y1, Falz_X2, Falz_Y2) ' FALZLINIEN, SCHWARZ
                e.Graphics.DrawLine(schwarzeLinie, Falz_X1, Falz_Y1, Falz_X3, Falz_Y3)
                e.Graphics.DrawLine(schwarzeLinie, Falz_X2, Falz_Y2, Falz_X4, Falz_Y4)
                e.Graphics.DrawLine(schwarzeLinie, Falz_X3, Falz_Y3, Falz_X4, Falz_Y4)

                schwarzeLinie.Width = 1

                'MASSLINIEN
                If NGAUB > 0 And NDACH > 0 Then
                    ' Dimension legs are a vertical and a horizontal line from fold corners that
                    ' form a right angle with a sloped edge and show its rise. Which legs appear
                    ' depends on the signs of NGAUB and NDACH. A flat edge (angle 0) gets none,
                    ' and with NGAUB > 0 and NDACH < 0 no case draws.
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X1, Falz_Y1, Falz_X1, Falz_Y3)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X1, Falz_Y3, Falz_X3, Falz_Y3)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X2, Falz_Y2, Falz_X4, Falz_Y2)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X4, Falz_Y2, Falz_X4, Falz_Y4)
                End If
                ' With NGAUB = 0 the Tan_Gaub edge is flat, so only the Tan_Dach legs are drawn.
                If NGAUB = 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X2, Falz_Y2, Falz_X4, Falz_Y2)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X4, Falz_Y2, Falz_X4, Falz_Y4)
                End If


                ' With a negative NGAUB the back corner of that edge lies lower on screen, so its
                ' legs meet at (Falz_X3, Falz_Y1), level with the front corner.
                If NGAUB < 0 And NDACH > 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X3, Falz_Y1, Falz_X3, Falz_Y3)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X1, Falz_Y1, Falz_X3, Falz_Y1)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X2, Falz_Y2, Falz_X4, Falz_Y2)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X4, Falz_Y2, Falz_X4, Falz_Y4)
                End If
                ' With NDACH = 0 the Tan_Dach edge is flat, so only the Tan_Gaub legs are drawn,
                ' in their negative-NGAUB form.
                If NDACH = 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X3, Falz_Y1, Falz_X3, Falz_Y3)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X1, Falz_Y1, Falz_X3, Falz_Y1)
                End If

                ' When both angles are negative, the Tan_Dach legs also meet level with the back
                ' corner, at (Falz_X2, Falz_Y4).
                If NGAUB < 0 And NDACH < 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X3, Falz_Y1, Falz_X3, Falz_Y3)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X1, Falz_Y1, Falz_X3, Falz_Y1)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X4, Falz_Y4, Falz_X2, Falz_Y4)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X2, Falz_Y4, Falz_X2, Falz_Y2)
                End If


                ' The label gives the full cut width across the strip: front allowance (ZUGABS1 on
                ' strip 1, otherwise the front fold), plus cover width, plus back fold. Example:
                ' "nach vorn" with Grossfalz 4, ScharBreite 25 and Kleinfalz 2 gives 31.
                If Schleifenzaehler = 1 Then
                    If FALZRICHTUNG = "nach vorn" Then ScharNr_Br = ZUGABS1 + ScharBreite + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then ScharNr_Br = ZUGABS1 + ScharBreite + Grossfalz
                Else
                    If FALZRICHTUNG = "nach vorn" Then ScharNr_Br = Grossfalz + ScharBreite + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then ScharNr_Br = Kleinfalz + ScharBreite + Grossfalz
                End If
                'Format für die letzte SCHAR
                If Schleifenzaehler = Anzahl_Scharen Then
                    ' The last strip is labelled with Breite1 and a front fold, even when it is
                    ' also the first strip.
                    If FALZRICHTUNG = "nach vorn" Then ScharNr_Br = Grossfalz + Breite1 + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then ScharNr_Br = Kleinfalz + Breite1 + Grossfalz
                End If

                ' The label sits 16 pixels above the higher fold corner of the Tan_Gaub edge: the
                ' back one for positive NGAUB, the front one otherwise. Int(x * Rund_fak + 0.5) /
                ' Rund_fak rounds half up to steps of 1 / Rund_fak; 30.96 with Rund_fak 10 gives
                ' Int(310.1) / 10 = 31.
                If NGAUB > 0 Then
                    e.Graphics.DrawString("Nr" + Str(Schleifenzaehler) + ", Br:" + Str(Int((ScharNr_Br) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4_fett, Brushes.Black, Falz_X1, Falz_Y3 - 16)
                Else
                    e.Graphics.DrawString("Nr" + Str(Schleifenzaehler) + ", Br:" + Str(Int((ScharNr_Br) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4_fett, Brushes.Black, Falz_X1, Falz_Y1 - 16)
                End If

                ' These are the pixel heights of the front and back fold edges. They steer label
                ' placement, and a back edge under 60 pixels shows its value without the unit.
                X_Schrgabst_gr = Falz_Y2 - Falz_Y1
                Y_Dachsenkr_gr = Falz_Y4 - Falz_Y3

                If Y_Dachsenkr_gr < 60 Then Anzeigewert_Dachsenkrecht = "" Else Anzeigewert_Dachsenkrecht = Einheit

                ' Rotating by 270° makes text run upward, and a string drawn at (-Y, X) lands at
                ' screen point (X, Y). Every label below therefore passes its screen Y negated as
                ' the first coordinate. The RotateTransform(90) at the end of this branch
                ' completes a full turn.
                e.Graphics.RotateTransform(270)  ' Perspekt-WINKEL um 270 ° vorwärts drehen
                ' These are pixel nudges that keep labels on the same edge from overlapping. A
                ' larger value moves a label down on screen. They are reset for every strip.
                ykorr_L_vorn = 0
                ykorr_Diff_ob = 0
                ykorr_L_hint = 0
                ykorr_Diff_unt = 0

                If (NGAUB > 0 And NDACH > 0) Then

                    ' Positive angles: the top-rise label starts 4 pixels below Falz_Y1 and drops
                    ' further when that rise is under 10 pixels. The front-height label, a quarter
                    ' of the edge above Falz_Y2, is pushed down until it is 35 pixels clear of the
                    ' rise label. Example: Falz_Y1 100 and Falz_Y3 95 give ykorr_Diff_ob 5.
                    ' Falz_Y2 160 with height 60 gives 145, and 145 - 109 = 36, so no push.
                    If Falz_Y1 - Falz_Y3 < 10 Then
                        ykorr_Diff_ob = 10 - (Falz_Y1 - Falz_Y3)
                    End If
                    TestWert = Falz_Y2 - (X_Schrgabst_gr / 4) - (Falz_Y1 + 4 + ykorr_Diff_ob)
                    If TestWert < 35 Then ykorr_L_vorn = 35 - TestWert
                    If Falz_Y4 - Falz_Y3 < 10 Then
                        ykorr_L_hint = 10 - (Falz_Y4 - Falz_Y3)
                    End If
                    ' Back side: the back-height label sits a quarter up from Falz_Y4 and drops
                    ' when the back edge is under 10 pixels tall. The bottom-rise label at Falz_Y2
                    ' must stay 35 pixels from it and otherwise moves down by the shortfall.
                    TestWert = (Falz_Y2 + ykorr_Diff_unt) - (Falz_Y4 - ((Y_Dachsenkr_gr) / 4) + ykorr_L_hint)
                    If TestWert < 35 Then
                        ykorr_Diff_unt = 35 - TestWert
                    End If
                    ' The red values are model-unit measurements taken from the unscaled fold
                    ' coordinates: the front and back fold-edge heights, then the rise of each
                    ' sloped fold edge across the strip. Front labels start 12 pixels left of
                    ' Falz_X1 and back labels 2 pixels right of Falz_X4.
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y2 - (X_Schrgabst_gr / 4) + ykorr_L_vorn) * (-1), Falz_X1 - 12)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_2 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y4 - ((Y_Dachsenkr_gr) / 4) + ykorr_L_hint) * (-1), Falz_X4 + 2)
                    ' Untere MAßE an den FÄLZEN
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_plus_1 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y1 + 4 + ykorr_Diff_ob) * (-1), Falz_X1 - 12)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_minus_2) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y2 + ykorr_Diff_unt) * (-1), Falz_X4 + 2)
                End If

                ' With NGAUB = 0 there is no top-rise label, so the front-height label is pushed
                ' down only by the amount the front edge falls short of 35 pixels.
                If (NGAUB = 0 And NDACH > 0) Then

                    If X_Schrgabst_gr < 35 Then
                        ykorr_L_vorn = 35 - X_Schrgabst_gr
                    End If
                    If Falz_Y4 - Falz_Y3 < 10 Then
                        ykorr_L_hint = 10 - (Falz_Y4 - Falz_Y3)
                    End If
                    TestWert = (Falz_Y2 + ykorr_Diff_unt) - (Falz_Y4 - ((Y_Dachsenkr_gr) / 4) + ykorr_L_hint)
                    If TestWert < 35 Then
                        ykorr_Diff_unt = 35 - TestWert
                    End If
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y2 - (X_Schrgabst_gr / 4) + ykorr_L_vorn) * (-1), Falz_X1 - 12)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_2 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y4 - ((Y_Dachsenkr_gr) / 4) + ykorr_L_hint) * (-1), Falz_X4 + 2)
                    ' Untere MAßE an den FÄLZEN
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_minus_2) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y2 + ykorr_Diff_unt) * (-1), Falz_X4 + 2)
                End If


                ' With NGAUB negative and NDACH positive, the top-rise label moves to the back
                ' corner and spacing uses 28 pixels, with a 20-pixel minimum for the top rise. The
                ' back-height label must clear that label, and the bottom-rise label must clear
                ' the back-height label.
                If NGAUB < 0 And NDACH > 0 Then

                    If X_Schrgabst_gr < 28 Then
                        ykorr_L_vorn = 28 - X_Schrgabst_gr
                    End If
                    If Falz_Y3 - Falz_Y1 < 20 Then
                        ykorr_Diff_ob = 20 - (Falz_Y3 - Falz_Y1)
                    End If
                    TestWert = Falz_Y4 - (Y_Dachsenkr_gr) / 4 - (Falz_Y3 + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    TestWert = Falz_Y2 - (Falz_Y4 - (Y_Dachsenkr_gr) / 4 + ykorr_L_hint)
                    If TestWert < 28 Then
                        ykorr_Diff_unt = 28 - TestWert
                    End If

                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y2 - (X_Schrgabst_gr / 4) + ykorr_L_vorn) * (-1), Falz_X1 - 12)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_2 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y4 - (Y_Dachsenkr_gr) / 4 + ykorr_L_hint) * (-1), Falz_X4 + 2)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_plus_2 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y3 + ykorr_Diff_ob) * (-1), Falz_X3 + 2)
                    ' Untere MAßE an den FÄLZEN
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_minus_2) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y2 + ykorr_Diff_unt) * (-1), Falz_X4 + 2)
                End If
                ' With NDACH = 0 the layout is as above but has no bottom rise to label.
                If NGAUB < 0 And NDACH = 0 Then

                    If X_Schrgabst_gr < 28 Then
                        ykorr_L_vorn = 28 - X_Schrgabst_gr
                    End If
                    If Falz_Y3 - Falz_Y1 < 20 Then
                        ykorr_Diff_ob = 20 - (Falz_Y3 - Falz_Y1)
                    End If
                    TestWert = Falz_Y4 - (Y_Dachsenkr_gr) / 4 - (Falz_Y3 + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y2 - (X_Schrgabst_gr / 4) + ykorr_L_vorn) * (-1), Falz_X1 - 12)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_2 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y4 - (Y_Dachsenkr_gr) / 4 + ykorr_L_hint) * (-1), Falz_X4 + 2)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_plus_2 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y3 + ykorr_Diff_ob) * (-1), Falz_X3 + 2)
                End If
                ' When both angles are negative, the Tan_Dach edge also drops toward the back. Its
                ' rise label therefore goes 3 pixels below Falz_Y4 on the front side and must be
                ' 28 pixels clear of the front-height label.
                If NGAUB < 0 And NDACH < 0 Then

                    If X_Schrgabst_gr < 28 Then
                        ykorr_L_vorn = 28 - X_Schrgabst_gr
                    End If
                    If Falz_Y3 - Falz_Y1 < 20 Then
                        ykorr_Diff_ob = 20 - (Falz_Y3 - Falz_Y1)
                    End If
                    TestWert = Falz_Y4 - (Y_Dachsenkr_gr) / 4 - (Falz_Y3 + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    TestWert = Falz_Y4 + 3 - (Falz_Y2 - (X_Schrgabst_gr / 4) + ykorr_L_vorn)
                    If TestWert < 28 Then
                        ykorr_Diff_unt = 28 - TestWert
                    End If

                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y2 - (X_Schrgabst_gr / 4) + ykorr_L_vorn) * (-1), Falz_X1 - 12)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_2 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y4 - (Y_Dachsenkr_gr) / 4 + ykorr_L_hint) * (-1), Falz_X4 + 2)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_plus_2 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y3 + ykorr_Diff_ob) * (-1), Falz_X3 + 2)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_2 - Falz_korr_Y_minus_1) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y4 + 3 + ykorr_Diff_unt) * (-1), Falz_X2 - 12)
                End If

                ' The "gr" and "kl" marks name the fold each side carries, matching the X
                ' corrections above, and appear on the second and third strips only. They sit near
                ' the middle of each edge, 16 pixels higher at the front and 10 lower at the back.
                If Schleifenzaehler = 2 Or Schleifenzaehler = 3 Then

                    If FALZRICHTUNG = "nach vorn" Then
                        e.Graphics.DrawString("gr", Schriftgroesse_4, Brushes.Black, (Falz_Y2 - ((Falz_Y2 - Falz_Y1) / 2) - 16) * (-1), X1 + 2)
                        e.Graphics.DrawString("kl", Schriftgroesse_4, Brushes.Black, (Falz_Y4 - ((Falz_Y4 - Falz_Y3) / 2) + 10) * (-1), X4 - 15)
                    Else
                        e.Graphics.DrawString("kl", Schriftgroesse_4, Brushes.Black, (Falz_Y2 - ((Falz_Y2 - Falz_Y1) / 2) - 16) * (-1), X1 + 2)
                        e.Graphics.DrawString("gr", Schriftgroesse_4, Brushes.Black, (Falz_Y4 - ((Falz_Y4 - Falz_Y3) / 2) + 10) * (-1), X4 - 15)
                    End If
                End If

                ' Adding 90° to the 270° above makes a full turn, so text is horizontal again
                ' before the next strip or the left-hand branch.
                e.Graphics.RotateTransform(90) ' ANZEIGEMODUS horizontal

            End If

            ' Left-hand layout: each model X is mirrored as X_min - X and the strip offset is
            ' subtracted, so strip 1 sits at the right and later strips move leftward. The rest
            ' repeats the right-hand branch, with labels placed on the mirrored sides.
            If Radio_linke_Seite.Checked Then

                X1_Bogen = (X_min - X_plus_1) * Faktor + Start_links - Scharversatz
                Y1_Bogen = Y_plus_1 * Faktor + Start_oben + Ankantung_hinten
                X2_Bogen = (X_min - X_minus_1) * Faktor + Start_links - Scharversatz
                Y2_Bogen = Y_minus_1 * Faktor + Start_oben + Ankantung_hinten
                X3_Bogen = (X_min - X_plus_2) * Faktor + Start_links - Scharversatz
                Y3_Bogen = Y_plus_2 * Faktor + Start_oben + Ankantung_hinten
                X4_Bogen = (X_min - X_minus_2) * Faktor + Start_links - Scharversatz
                Y4_Bogen = Y_minus_2 * Faktor + Start_oben + Ankantung_hinten

                schwarzeLinie.Width = 1
                e.Graphics.DrawLine(schwarzeLinie, X1_Bogen, Y1_Bogen, X2_Bogen, Y2_Bogen)
                e.Graphics.DrawLine(schwarzeLinie, X1_Bogen, Y1_Bogen, X3_Bogen, Y3_Bogen)
                e.Graphics.DrawLine(schwarzeLinie, X2_Bogen, Y2_Bogen, X4_Bogen, Y4_Bogen)
                e.Graphics.DrawLine(schwarzeLinie, X3_Bogen, Y3_Bogen, X4_Bogen, Y4_Bogen)


                ' Fold corners are mirrored the same way, so the front fold, subtracted from X,
                ' now lies to the right of the front edge.
                Falz_X1_Bogen = (X_min - Falz_korr_X_plus_1) * Faktor + Start_links - Scharversatz
                Falz_Y1_Bogen = Falz_korr_Y_plus_1 * Faktor + Start_oben + Ankantung_hinten
                Falz_X2_Bogen = (X_min - Falz_korr_X_minus_1) * Faktor + Start_links - Scharversatz
                Falz_Y2_Bogen = Falz_korr_Y_minus_1 * Faktor + Start_oben + Ankantung_hinten
                Falz_X3_Bogen = (X_min - Falz_korr_X_plus_2) * Faktor + Start_links - Scharversatz
                Falz_Y3_Bogen = Falz_korr_Y_plus_2 * Faktor + Start_oben + Ankantung_hinten
                Falz_X4_Bogen = (X_min - Falz_korr_X_minus_2) * Faktor + Start_links - Scharversatz
                Falz_Y4_Bogen = Falz_korr_Y_minus_2 * Faktor + Start_oben + Ankantung_hinten

                schwarzeLinie.Width = 2

                e.Graphics.DrawLine(schwarzeLinie, Falz_X1_Bogen, Falz_Y1_Bogen, Falz_X2_Bogen, Falz_Y2_Bogen)
                e.Graphics.DrawLine(schwarzeLinie, Falz_X1_Bogen, Falz_Y1_Bogen, Falz_X3_Bogen, Falz_Y3_Bogen)
                e.Graphics.DrawLine(schwarzeLinie, Falz_X2_Bogen, Falz_Y2_Bogen, Falz_X4_Bogen, Falz_Y4_Bogen)
                e.Graphics.DrawLine(schwarzeLinie, Falz_X3_Bogen, Falz_Y3_Bogen, Falz_X4_Bogen, Falz_Y4_Bogen)


                schwarzeLinie.Width = 1

                'MASSLINIEN
                If NGAUB > 0 And NDACH > 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X1_Bogen, Falz_Y1_Bogen, Falz_X1_Bogen, Falz_Y3_Bogen)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X1_Bogen, Falz_Y3_Bogen, Falz_X3_Bogen, Falz_Y3_Bogen)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X2_Bogen, Falz_Y2_Bogen, Falz_X4_Bogen, Falz_Y2_Bogen)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X4_Bogen, Falz_Y2_Bogen, Falz_X4_Bogen, Falz_Y4_Bogen)
                End If

                If NGAUB = 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X2_Bogen, Falz_Y2_Bogen, Falz_X4_Bogen, Falz_Y2_Bogen)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X4_Bogen, Falz_Y2_Bogen, Falz_X4_Bogen, Falz_Y4_Bogen)
                End If


                If NGAUB < 0 And NDACH > 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X3_Bogen, Falz_Y1_Bogen, Falz_X3_Bogen, Falz_Y3_Bogen)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X1_Bogen, Falz_Y1_Bogen, Falz_X3_Bogen, Falz_Y1_Bogen)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X2_Bogen, Falz_Y2_Bogen, Falz_X4_Bogen, Falz_Y2_Bogen)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X4_Bogen, Falz_Y2_Bogen, Falz_X4_Bogen, Falz_Y4_Bogen)
                End If

                If NDACH = 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X3_Bogen, Falz_Y1_Bogen, Falz_X3_Bogen, Falz_Y3_Bogen)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X1_Bogen, Falz_Y1_Bogen, Falz_X3_Bogen, Falz_Y1_Bogen)
                End If

                If NGAUB < 0 And NDACH < 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X3_Bogen, Falz_Y1_Bogen, Falz_X3_Bogen, Falz_Y3_Bogen)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X1_Bogen, Falz_Y1_Bogen, Falz_X3_Bogen, Falz_Y1_Bogen)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X4_Bogen, Falz_Y4_Bogen, Falz_X2_Bogen, Falz_Y4_Bogen)
                    e.Graphics.DrawLine(schwarzeLinie, Falz_X2_Bogen, Falz_Y4_Bogen, Falz_X2_Bogen, Falz_Y2_Bogen)
                End If


                If Schleifenzaehler = 1 Then
                    If FALZRICHTUNG = "nach vorn" Then ScharNr_Br = ZUGABS1 + ScharBreite + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then ScharNr_Br = ZUGABS1 + ScharBreite + Grossfalz
                Else
                    If FALZRICHTUNG = "nach vorn" Then ScharNr_Br = Grossfalz + ScharBreite + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then ScharNr_Br = Kleinfalz + ScharBreite + Grossfalz
                End If
                'Format für die letzte SCHAR
                If Schleifenzaehler = Anzahl_Scharen Then
                    If FALZRICHTUNG = "nach vorn" Then ScharNr_Br = Grossfalz + Breite1 + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then ScharNr_Br = Kleinfalz + Breite1 + Grossfalz
                End If


                ' The cut-width label is anchored at Falz_X3_Bogen, the back corner, which after
                ' mirroring is the strip's left end.
                If NGAUB > 0 Then
                    e.Graphics.DrawString("Nr" + Str(Schleifenzaehler) + ", Br:" + Str(Int((ScharNr_Br) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4_fett, Brushes.Black, Falz_X3_Bogen, Falz_Y3_Bogen - 16)
                Else
                    e.Graphics.DrawString("Nr" + Str(Schleifenzaehler) + ", Br:" + Str(Int((ScharNr_Br) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4_fett, Brushes.Black, Falz_X3_Bogen, Falz_Y1_Bogen - 16)
                End If

                ' Mirroring changes only X, so these pixel heights equal the right-hand values for
                ' the same strip.
                X_Schrgabst_gr = Falz_Y2_Bogen - Falz_Y1_Bogen
                Y_Dachsenkr_gr = Falz_Y4_Bogen - Falz_Y3_Bogen

                If Y_Dachsenkr_gr < 60 Then Anzeigewert_Dachsenkrecht = "" Else Anzeigewert_Dachsenkrecht = Einheit

                ' The same 270° rotation and (-Y, X) placement apply. Front labels now sit 2
                ' pixels right of the front edge and back labels 13 pixels left of the back edge,
                ' the outer sides after mirroring.
                e.Graphics.RotateTransform(270)  ' Perspekt-WINKEL um 270 ° vorwärts drehen

                ykorr_L_vorn = 0
                ykorr_Diff_ob = 0
                ykorr_L_hint = 0
                ykorr_Diff_unt = 0
                ' The spacing rules and thresholds are those of the right-hand branch.
                If (NGAUB > 0 And NDACH > 0) Then

                    If Falz_Y1_Bogen - Falz_Y3_Bogen < 10 Then
                        ykorr_Diff_ob = 10 - (Falz_Y1_Bogen - Falz_Y3_Bogen)
                    End If
                    TestWert = Falz_Y2_Bogen - (X_Schrgabst_gr / 4) - (Falz_Y1_Bogen + 4 + ykorr_Diff_ob)
                    If TestWert < 35 Then ykorr_L_vorn = 35 - TestWert
                    If Falz_Y4_Bogen - Falz_Y3_Bogen < 10 Then
                        ykorr_L_hint = 10 - (Falz_Y4_Bogen - Falz_Y3_Bogen)
                    End If
                    TestWert = Falz_Y2_Bogen + ykorr_Diff_unt - (Falz_Y4_Bogen - ((Y_Dachsenkr_gr) / 4) + ykorr_L_hint)
                    If TestWert < 35 Then
                        ykorr_Diff_unt = 35 - TestWert
                    End If

                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y2_Bogen - (X_Schrgabst_gr / 4) + ykorr_L_vorn) * (-1), Falz_X1_Bogen + 2)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_2 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y4_Bogen - ((Y_Dachsenkr_gr) / 4) + ykorr_L_hint) * (-1), Falz_X4_Bogen - 13)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_plus_1 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y1_Bogen + 4 + ykorr_Diff_ob) * (-1), Falz_X1_Bogen + 2)
                    ' Untere MAßE an den FÄLZEN
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_minus_2) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y2_Bogen + ykorr_Diff_unt) * (-1), Falz_X4_Bogen - 13)
                End If

                If (NGAUB = 0 And NDACH > 0) Then

                    If X_Schrgabst_gr < 35 Then
                        ykorr_L_vorn = 35 - X_Schrgabst_gr
                    End If
                    If Falz_Y4_Bogen - Falz_Y3_Bogen < 10 Then
                        ykorr_L_hint = 10 - (Falz_Y4_Bogen - Falz_Y3_Bogen)
                    End If
                    TestWert = Falz_Y2_Bogen + ykorr_Diff_unt - (Falz_Y4_Bogen - ((Y_Dachsenkr_gr) / 4) + ykorr_L_hint)
                    If TestWert < 35 Then
                        ykorr_Diff_unt = 35 - TestWert
                    End If

                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y2_Bogen - (X_Schrgabst_gr / 4) + ykorr_L_vorn) * (-1), Falz_X1_Bogen + 2)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_2 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y4_Bogen - ((Y_Dachsenkr_gr) / 4) + ykorr_L_hint) * (-1), Falz_X4_Bogen - 13)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_minus_2) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y2_Bogen + ykorr_Diff_unt) * (-1), Falz_X4_Bogen - 13)
                End If


                If NGAUB < 0 And NDACH > 0 Then

                    If X_Schrgabst_gr < 28 Then
                        ykorr_L_vorn = 28 - X_Schrgabst_gr
                    End If
                    If Falz_Y3_Bogen - Falz_Y1_Bogen < 20 Then
                        ykorr_Diff_ob = 20 - (Falz_Y3_Bogen - Falz_Y1_Bogen)
                    End If
                    TestWert = Falz_Y4_Bogen - (Y_Dachsenkr_gr) / 4 - (Falz_Y3_Bogen + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    TestWert = Falz_Y2_Bogen - (Falz_Y4_Bogen - (Y_Dachsenkr_gr) / 4 + ykorr_L_hint)
                    If TestWert < 28 Then
                        ykorr_Diff_unt = 28 - TestWert
                    End If

                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y2_Bogen - (X_Schrgabst_gr / 4) + ykorr_L_vorn) * (-1), Falz_X1_Bogen + 2)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_2 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y4_Bogen - ((Y_Dachsenkr_gr) / 4) + ykorr_L_hint) * (-1), Falz_X4_Bogen - 13)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_plus_2 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y3_Bogen + ykorr_Diff_ob) * (-1), Falz_X3_Bogen - 13)
                    ' Untere MAßE an den FÄLZEN
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_minus_2) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y2_Bogen + ykorr_Diff_unt) * (-1), Falz_X4_Bogen - 13)
                End If

                If NGAUB < 0 And NDACH = 0 Then

                    If X_Schrgabst_gr < 28 Then
                        ykorr_L_vorn = 28 - X_Schrgabst_gr
                    End If
                    If Falz_Y3_Bogen - Falz_Y1_Bogen < 20 Then
                        ykorr_Diff_ob = 20 - (Falz_Y3_Bogen - Falz_Y1_Bogen)
                    End If
                    TestWert = Falz_Y4_Bogen - (Y_Dachsenkr_gr) / 4 - (Falz_Y3_Bogen + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y2_Bogen - (X_Schrgabst_gr / 4) + ykorr_L_vorn) * (-1), Falz_X1_Bogen + 2)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_2 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y4_Bogen - ((Y_Dachsenkr_gr) / 4) + ykorr_L_hint) * (-1), Falz_X4_Bogen - 13)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_plus_2 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y3_Bogen + ykorr_Diff_ob) * (-1), Falz_X3_Bogen - 13)
                End If

                If NGAUB < 0 And NDACH < 0 Then

                    If X_Schrgabst_gr < 28 Then
                        ykorr_L_vorn = 28 - X_Schrgabst_gr
                    End If
                    If Falz_Y3_Bogen - Falz_Y1_Bogen < 20 Then
                        ykorr_Diff_ob = 20 - (Falz_Y3_Bogen - Falz_Y1_Bogen)
                    End If
                    TestWert = Falz_Y4_Bogen - (Y_Dachsenkr_gr) / 4 - (Falz_Y3_Bogen + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    TestWert = Falz_Y4_Bogen + 3 - (Falz_Y2_Bogen - (X_Schrgabst_gr / 4) + ykorr_L_vorn)
                    If TestWert < 28 Then
                        ykorr_Diff_unt = 28 - TestWert
                    End If


                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_1 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y2_Bogen - (X_Schrgabst_gr / 4) + ykorr_L_vorn) * (-1), Falz_X1_Bogen + 2)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_minus_2 - Falz_korr_Y_plus_2) * Rund_fak + 0.5) / Rund_fak) + Anzeigewert_Dachsenkrecht, Schriftgroesse_4, Brushes.Red, (Falz_Y4_Bogen - ((Y_Dachsenkr_gr) / 4) + ykorr_L_hint) * (-1), Falz_X4_Bogen - 13)
                    e.Graphics.DrawString(Str(Int((Falz_korr_Y_plus_2 - Falz_korr_Y_plus_1) * Rund_fak + 0.5) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y3_Bogen + ykorr_Diff_ob) * (-1), Falz_X3_Bogen - 13)
                    ' Int(0.5 - x * Rund_fak) / Rund_fak rounds the negated difference. A
                    ' difference of -3.26 with Rund_fak 10 gives Int(33.1) / 10 = 3.3, the same
                    ' positive value the reversed subtraction on the right-hand side yields.
                    e.Graphics.DrawString(Str(Int(((Falz_korr_Y_minus_1 - Falz_korr_Y_minus_2) * Rund_fak - 0.5) * (-1)) / Rund_fak), Schriftgroesse_4, Brushes.Red, (Falz_Y4_Bogen + 3 + ykorr_Diff_unt) * (-1), Falz_X1_Bogen + 2)
                End If

                ' On the mirrored edges, the front mark sits 15 pixels left of X1_Bogen and the
                ' back mark 2 pixels right of X4_Bogen.
                If Schleifenzaehler = 2 Or Schleifenzaehler = 3 Then

                    If FALZRICHTUNG = "nach vorn" Then
                        e.Graphics.DrawString("gr", Schriftgroesse_4, Brushes.Black, (Falz_Y2_Bogen - ((Falz_Y2_Bogen - Falz_Y1_Bogen) / 2) - 16) * (-1), X1_Bogen - 15)
                        e.Graphics.DrawString("kl", Schriftgroesse_4, Brushes.Black, (Falz_Y4_Bogen - ((Falz_Y4_Bogen - Falz_Y3_Bogen) / 2) + 10) * (-1), X4_Bogen + 2)
                    Else
                        e.Graphics.DrawString("kl", Schriftgroesse_4, Brushes.Black, (Falz_Y2_Bogen - ((Falz_Y2_Bogen - Falz_Y1_Bogen) / 2) - 16) * (-1), X1_Bogen - 15)
                        e.Graphics.DrawString("gr", Schriftgroesse_4, Brushes.Black, (Falz_Y4_Bogen - ((Falz_Y4_Bogen - Falz_Y3_Bogen) / 2) + 10) * (-1), X4_Bogen + 2)

                    End If
                End If

                ' This completes the full turn, leaving the Graphics unrotated for the next strip.
                e.Graphics.RotateTransform(90)   ' ANZEIGEMODUS horizontal
            End If

            ' The uncovered remainder shrinks by the nominal width (DeckBREITE1 once, then
            ' DeckBREITE), which sets the next front Y on both edges. Example: 100 - 30 = 70 gives
            ' Y_minus_1 = 70 * tan 30° = 40.4, the back Y of the first strip.
            If Schleifenzaehler = 1 Then
                Rest_horizontal = Rest_horizontal - DeckBREITE1  ' für die erste Schar
            Else
                Rest_horizontal = Rest_horizontal - DeckBREITE
            End If
            Y_plus_1 = Rest_horizontal * Tan_Gaub
            Y_minus_1 = Rest_horizontal * Tan_Dach
            ' The next strip's front starts Dehnungsabstand beyond this strip's back corner,
            ' leaving the expansion gap in X.
            X_plus_1 = X_plus_2 + Dehnungsabstand
            X_minus_1 = X_minus_2 + Dehnungsabstand

        Next ' SCHLEIFEN-ZÄHLER
    End Sub

End Class
