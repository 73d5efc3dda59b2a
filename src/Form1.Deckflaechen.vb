Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Screen form of the Deckflaeche section of PrintDocument1_PrintPage: the same strips, labels
    ''' and dimensions, drawn into the Skizz_X_Monitor by Skizz_Y_Monitor box with the screen zoom
    ''' and shifts.
    ''' </summary>
    Private Sub Picture_Ausgabe_Deckflaeche_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture_Ausgabe_Deckflaeche.Paint
        ' Fonts are created on every repaint: 8 pt for captions and red dimension labels, 8 pt
        ' bold for the warning line and the strip numbers, and 10 pt bold underlined for the
        ' heading.
        Dim Drucker_Schrift As New Font("Arial", 8)
        Dim fett_Schrift As New Font("Arial", 8, FontStyle.Bold)
        Dim fettue_Schrift As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)

        ' Line pitch in pixels. It is used only once below, where one and a half lines (21 pixels)
        ' separate the warning line from the heading.
        Dim M_zeile As Integer = 14
        ' The three pens are not locals and are shared with other drawing code in the class. The
        ' black pen is switched to width 2 for each strip outline inside the loop, so all three
        ' are set back to 1 here before anything is drawn.
        schwarzeLinie.Width = 1
        roteLinie.Width = 1
        graueLinie.Width = 1

        Dim Zeile As Integer
        ' Fixed header text at the top left of the picture box. It ignores the zoom factor and the
        ' user's shift values.
        Zeile = 3 : e.Graphics.DrawString("Beim Druck dieser Darstellung werden der Firmenkopf und alle Objektangaben hier ausgedruckt.", fett_Schrift, Brushes.Black, 15, Zeile)
        ' Zeile goes from 3 to 24 (3 plus 14 × 1.5), so the heading sits one and a half lines
        ' under the warning text. Its "(ohne Zugaben)" note is on the same line, 175 pixels
        ' further right.
        Zeile += (M_zeile * 1.5) : e.Graphics.DrawString("Deckflächen der Scharen", fettue_Schrift, Brushes.Black, 15, Zeile) : e.Graphics.DrawString("(ohne Zugaben)", Drucker_Schrift, Brushes.Black, 190, Zeile)

        Dim s_alpha_D, s_beta_D As Single
        Dim c_beta_D As Single
        Dim t_alpha_D, t_beta_D As Single
        ' NGAUB and NDACH are angles in degrees and are turned into radians for System.Math.
        ' Further down, the NGAUB tangent sets the slope of each strip's upper end, and the NDACH
        ' values set the lower end and the horizontal length.
        s_alpha_D = Sin(NGAUB * PI / 180)
        t_alpha_D = Tan(NGAUB * PI / 180)
        s_beta_D = Sin(NDACH * PI / 180)
        c_beta_D = Cos(NDACH * PI / 180)
        t_beta_D = Tan(NDACH * PI / 180)

        Dim Skizz_skalierte_x_laenge_D As Single
        Dim Skizz_skalierte_y_laenge_D As Single
        Dim yb_D As Single

        ' Horizontal extent of the whole area: LDACH projected with the cosine of NDACH. Example:
        ' LDACH 300 with NDACH 30 gives 300 × 0.866 = 259.8.
        Skizz_skalierte_x_laenge_D = c_beta_D * LDACH

        ' Vertical extent, chosen by the signs of both angles. Example: LDACH 300 with NDACH 30
        ' gives 150. With NGAUB -10 and LGAUB 100, the second case adds 100 × 0.174 = 17.4, for
        ' 167.4. Both angles 0 match the first and third cases, and the third, assigned last,
        ' gives 0. NGAUB above 0 with NDACH below 0 matches none, so yb_D stays at its default 0.
        If NGAUB >= 0 And NDACH >= 0 Then
            yb_D = LDACH * s_beta_D
        End If
        If NGAUB < 0 And NDACH > 0 Then
            yb_D = LDACH * s_beta_D + LGAUB * s_alpha_D * -1
        End If
        If NGAUB <= 0 And NDACH <= 0 Then
            yb_D = LGAUB * s_alpha_D * -1
        End If
        Skizz_skalierte_y_laenge_D = yb_D
        Dim anzahl_scharen_D As Single
        Dim Breitenrest_Eckfalz_D As Single
        ' Strip count: the first strip covers DeckBREITE1 and each further strip DeckBREITE. The
        ' division is rounded up with a 0.99 bias, then one is added for the first strip. Example:
        ' 259.8 with DeckBREITE1 50 and DeckBREITE 60 gives 209.8 / 60 + 0.99 = 4.49, Int 4, so 5
        ' strips. A leftover below 0.01 of DeckBREITE adds no strip and is carried by the last
        ' one.
        anzahl_scharen_D = Int((Skizz_skalierte_x_laenge_D - DeckBREITE1) / DeckBREITE + 0.99) + 1
        ' Width left for the last strip after the first strip and the full middle ones. In the
        ' example, 259.8 − 50 − 3 × 60 = 29.8. When the length divides evenly, for example 230,
        ' the last strip gets a full 60.
        Breitenrest_Eckfalz_D = Skizz_skalierte_x_laenge_D - DeckBREITE1 - (anzahl_scharen_D - 2) * DeckBREITE
        ' With one strip the formula above would add one DeckBREITE instead of subtracting it,
        ' because (1 − 2) is negative. So the whole horizontal extent is used instead.
        If anzahl_scharen_D = 1 Then Breitenrest_Eckfalz_D = Skizz_skalierte_x_laenge_D

        Dim AzwS_breite As Single
        Dim x_v_Stern_s As Single
        Dim z_x_M_S_V As Single
        Dim x_M_V_M As Single
        Dim x_M_H_M As Single
        Dim y_faktor_D As Single
        Dim x_faktor_D As Single
        Dim Skalierungsfaktor_D As Single
        Dim skizz_y_fenster_D As Integer
        Dim skizz_x_fenster_D As Integer
        Dim x_verschieben_D As Single
        Dim y_verschieben_D As Single
        Dim skizzenfaktor_D As Integer
        Dim breite_x_aB_D As Single
        Dim breite_y_aB_D As Single
        Dim Laenge_x_fert_D As Single
        Dim Laenge_y_fert_D As Single
        Dim Masseinheit_D As String

        ' Gap between the spread-out strips in drawing units: a third of Bandbreite, scaled by
        ' Deckfl_AzwS_Faktor. Example: Bandbreite 60 with factor 1 gives 20.
        AzwS_breite = Bandbreite / 3 * Deckfl_AzwS_Faktor

        ' Top-left corner of the grey box in pixels. The 60 leaves room for the warning and
        ' heading lines above it.
        x_verschieben_D = 20
        y_verschieben_D = 60
        ' Total width of the spread-out drawing: the horizontal extent plus one gap per
        ' strip and one more. It is used for both the fit and the centring, so changing
        ' the per-strip shift without changing this will push strips off the box.
        x_v_Stern_s = Skizz_skalierte_x_laenge_D + (anzahl_scharen_D + 1) * AzwS_breite
        ' Fit factors for both directions; the smaller one wins so that the drawing fits the box.
        ' Example: a box of 600 × 400 with x_v_Stern_s 259.8 + 6 × 20 = 379.8 and height 150 gives
        ' 1.58 and 2.41, so 1.58 is used.
        x_faktor_D = Skizz_X_Monitor / x_v_Stern_s
        ' 38 pixels of the box height are kept free, because the "Nr ..., Br:" labels are
        ' drawn 20 above the highest corner of each strip.
        y_faktor_D = (Skizz_Y_Monitor - 38) / Skizz_skalierte_y_laenge_D
        If x_faktor_D < y_faktor_D Then
            Skalierungsfaktor_D = x_faktor_D
        Else
            Skalierungsfaktor_D = y_faktor_D
        End If
        ' The zoom is applied after the fit, so a zoom above 1 lets the drawing grow past the grey
        ' box. The centring below uses the zoomed size.
        Skalierungsfaktor_D = Skalierungsfaktor_D * Deckfl_Zoom_Faktor
        ' Centres the zoomed drawing in the box and adds the box offset. The result is stored as
        ' an Integer, so the origin is rounded to whole pixels. Example: 600 / 2 − 379.8 × 1.58 /
        ' 2 + 20 gives 20, so at zoom 1 the drawing starts at the box's left edge.
        skizz_x_fenster_D = Skizz_X_Monitor / 2 - x_v_Stern_s * Skalierungsfaktor_D / 2 + x_verschieben_D
        ' Vertical centring follows the same rule, using the sketch height and the 60-pixel box
        ' offset.
        skizz_y_fenster_D = Skizz_Y_Monitor / 2 - Skizz_skalierte_y_laenge_D * Skalierungsfaktor_D / 2 + y_verschieben_D
        ' With NGAUB below 0 the tangent is negative, so the upper start heights come out negative
        ' and would lie above the origin. The origin moves down by the same Gaube term that was
        ' added to yb_D, LGAUB × |sin NGAUB|, scaled to pixels.
        If NGAUB < 0 Then
            skizz_y_fenster_D = Skizz_Y_Monitor / 2 - Skizz_skalierte_y_laenge_D * Skalierungsfaktor_D / 2 + y_verschieben_D + LGAUB * s_alpha_D * -1 * Skalierungsfaktor_D
        End If

        ' The user's shift is in pixels and is applied after centring, so it is not scaled.
        skizz_x_fenster_D = skizz_x_fenster_D + Deckfl_Schiebewert_horizontal
        skizz_y_fenster_D = skizz_y_fenster_D + Deckfl_Schiebewert_vertikal

        ' Grey frame at the fixed box offset. Zoom and the user's shift do not move it, so it
        ' keeps showing the approximate print area while the drawing moves.
        e.Graphics.DrawLine(graueLinie, 0 + x_verschieben_D, 0 + y_verschieben_D, 0 + x_verschieben_D, Skizz_Y_Monitor + y_verschieben_D) '    GRENZ-LINIEN ZEICHNEN 
        e.Graphics.DrawLine(graueLinie, 0 + x_verschieben_D, 0 + y_verschieben_D, Skizz_X_Monitor + x_verschieben_D, 0 + y_verschieben_D)
        e.Graphics.DrawLine(graueLinie, 0 + x_verschieben_D, Skizz_Y_Monitor + y_verschieben_D, Skizz_X_Monitor + x_verschieben_D, Skizz_Y_Monitor + y_verschieben_D)
        e.Graphics.DrawLine(graueLinie, Skizz_X_Monitor + x_verschieben_D, Skizz_Y_Monitor + y_verschieben_D, Skizz_X_Monitor + x_verschieben_D, 0 + y_verschieben_D)
        ' Caption just inside the frame's bottom edge, 215 pixels from its left side.
        e.Graphics.DrawString("Druckbereich (etwa)", Drucker_Schrift, Brushes.LightGray, 0 + x_verschieben_D + 215, Skizz_Y_Monitor + y_verschieben_D - 12)

        Dim ycl_D As Single
        Dim ycr_D As Single
        Dim yo_D As Single
        Dim yu_D As Single
        Dim x_l_D As Single
        Dim x_r_D As Single
        Dim xo_D As Single
        Dim xu_D As Single
        Dim Laenge_Rest_D As Single
        Dim y_aussen As Single

        Dim ycl_D_aussen As Single
        Dim ycr_D_aussen As Single
        Dim yo_D_aussen As Single
        Dim yu_D_aussen As Single
        Dim x_l_D_aussen As Single
        Dim x_r_D_aussen As Single
        Dim xo_D_aussen As Single
        Dim xu_D_aussen As Single

        ' Start state of the strip walk. Each strip is the quadrilateral front-upper (x_r_D,
        ' ycr_D), front-lower (x_l_D, ycl_D), rear-upper (xo_D, xu_D) and rear-lower (yo_D, yu_D).
        ' Despite their names, xo_D and yo_D hold x positions, while xu_D and yu_D hold heights.
        ' Heights grow downward, as on screen.
        y_aussen = 0
        Laenge_Rest_D = Skizz_skalierte_x_laenge_D
        x_r_D = 0
        ' Start heights of the slanted edges, measured from the far corner: the remaining
        ' length times each tangent. Example: a remaining length of 259.8 with NGAUB 15
        ' gives 69.6. Both heights are rebuilt from Laenge_Rest_D after every strip.
        ycr_D = Laenge_Rest_D * t_alpha_D
        x_l_D = 0
        ycl_D = Laenge_Rest_D * t_beta_D
        xo_D = 0
        xu_D = 0
        yo_D = 0
        yu_D = 0

        ' The loop visits strips in order from the front. The only early exit is the
        ' narrow-last-strip note below.
        For skizzenfaktor_D = 1 To anzahl_scharen_D
            If skizzenfaktor_D = 1 Then
                ' Drawn cover width: the pitch minus the expansion gap. ScharBreite is not a
                ' local, so after this method it holds the width of the last strip reached.
                ' Example: DeckBREITE1 50 with Dehnungsabstand 2 gives 48.
                ScharBreite = DeckBREITE1 - Dehnungsabstand
            Else
                ScharBreite = DeckBREITE - Dehnungsabstand
            End If
            If skizzenfaktor_D = anzahl_scharen_D Then
                ' The last strip takes whatever width is left. With a single strip this replaces
                ' the first-strip width. Example: 29.8 − 2 = 27.8.
                ScharBreite = Breitenrest_Eckfalz_D - Dehnungsabstand
                ' Asked once after the view's button was clicked; the answer stays in
                ' schmale_Endschar_ausgeben for later repaints and for the print.
                If Weglassen_der_kl_Endschar_anbieten = "ja" Then
                    Weglassen_der_kl_Endschar_anbieten = "nein"
                    ' The question appears only for a last strip narrower than 8 cm or 80 mm. The
                    ' message cuts the width to one decimal (Int of ten times the value, divided
                    ' by ten). Str puts a leading space before positive numbers, which serves as
                    ' the gap after "Nr.".
                    If (Einheit = " cm" And ScharBreite < 8) Or (Einheit = " mm" And ScharBreite < 80) Then
                        Reaktion = MsgBox("Die Deckbreite der letzten Schar (Nr. " & Str(skizzenfaktor_D) & ") ist nur " & Str(Int(ScharBreite * 10) / 10) & Einheit & ". " & "Dieses Maß kann eventuell der Schar Nr. " & Str(skizzenfaktor_D - 1) & " zugeschlagen werden. Sie wird nicht ausgegeben. In Ordnung?", MsgBoxStyle.YesNo, "Letzte, schmale Schar nicht ausgeben.")
                        If Reaktion = MsgBoxResult.Yes Then
                            ' "nein" means the strip is left out of this view and the print.
                            ' Answering No keeps it.
                            schmale_Endschar_ausgeben = "nein"
                        Else
                            schmale_Endschar_ausgeben = "ja"
                        End If
                    End If
                End If
                ' The narrow-strip check uses 8 for cm and 80 for mm, which is the same
                ' length. Any other Einheit value skips the check, so the strip is always
                ' drawn. Only the last strip is checked, and only when
                ' schmale_Endschar_ausgeben is "nein" is it replaced by the note.
                If Einheit = " cm" And ScharBreite < 8 Then
                    If schmale_Endschar_ausgeben = "nein" Then
                        ' The note stands in for the strip and is written 15 pixels above the grey
                        ' frame. Exit For leaves the loop before any of this strip's drawing and
                        ' before the length update at the end of the loop.
                        e.Graphics.DrawString("Schar" & Str(skizzenfaktor_D) & " mit " & Str(Int(ScharBreite * 10) / 10) & Einheit & " Deckbreite fehlt. Das Maß kann der Schar" & Str(skizzenfaktor_D - 1) & " zugeschlagen werden.", Drucker_Schrift, Brushes.Black, 0 + x_verschieben_D, y_verschieben_D - 15)
                        Exit For
                    End If
                End If
                If Einheit = " mm" And ScharBreite < 80 Then
                    If schmale_Endschar_ausgeben = "nein" Then
                        e.Graphics.DrawString("Schar" & Str(skizzenfaktor_D) & " mit " & Str(Int(ScharBreite * 10) / 10) & Einheit & " Deckbreite fehlt. Das Maß kann der Schar" & Str(skizzenfaktor_D - 1) & " zugeschlagen werden.", Drucker_Schrift, Brushes.Black, 0 + x_verschieben_D, y_verschieben_D - 15)
                        Exit For
                    End If
                End If

            End If
            'Breite
            breite_x_aB_D = ScharBreite * t_alpha_D
            breite_y_aB_D = ScharBreite * t_beta_D
            'Koordinaten
            xo_D = xo_D + ScharBreite
            xu_D = ycr_D - breite_x_aB_D
            yo_D = yo_D + ScharBreite
            yu_D = ycl_D - breite_y_aB_D
            'Maße
            x_M_V_M = ycl_D - ycr_D
            x_M_H_M = yu_D - xu_D

            'Hilfslinie
            z_x_M_S_V = skizzenfaktor_D * AzwS_breite * Skalierungsfaktor_D

            ' Vertical layout of the spread-out strips. "oben" accumulates each strip's
            ' upper-edge drop and "unten" its lower-edge drop. "mittig", or any other
            ' text, leaves the strips at their computed height. The first strip is never
            ' shifted.
            If skizzenfaktor_D > 1 Then
                ' Only "mittig" ever resets y_aussen. With "oben" or "unten" it keeps growing from
                ' strip to strip.
                If Deckfl_Schema_Ausrichtung = "mittig" Then
                    y_aussen = 0
                End If
                If Deckfl_Schema_Ausrichtung = "oben" Then
                    ' Each strip's own scaled drop is added. Example: a drop of 12.9 at factor
                    ' 1.58 adds 20.4 pixels per strip from strip 2 on.
                    y_aussen = y_aussen + breite_x_aB_D * Skalierungsfaktor_D
                End If
                If Deckfl_Schema_Ausrichtung = "unten" Then
                    y_aussen = y_aussen + breite_y_aB_D * Skalierungsfaktor_D
                End If

            End If
            ' If neither side is selected, nothing is drawn for the strip, but the running lengths
            ' at the end of the loop still advance.
            If Radio_rechte_Seite.Checked Then
                ' Each strip is pushed right by its number times AzwS_breite (z_x_M_S_V)
                ' so that the strips print apart with gaps. x_v_Stern_s already counts
                ' (strips + 1) of these gaps, so the spread-out drawing still fits the
                ' box.
                x_r_D_aussen = x_r_D * Skalierungsfaktor_D + skizz_x_fenster_D + z_x_M_S_V
                ycr_D_aussen = ycr_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                x_l_D_aussen = x_l_D * Skalierungsfaktor_D + skizz_x_fenster_D + z_x_M_S_V
                ycl_D_aussen = ycl_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                ' xu_D and yu_D are heights, so they take the y origin and y_aussen. xo_D and yo_D
                ' are x positions and take the x origin and the strip shift.
                xo_D_aussen = xo_D * Skalierungsfaktor_D + skizz_x_fenster_D + z_x_M_S_V
                xu_D_aussen = xu_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                yo_D_aussen = yo_D * Skalierungsfaktor_D + skizz_x_fenster_D + z_x_M_S_V
                yu_D_aussen = yu_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen

                ' Zeichnung des Ausgabeblattes
                schwarzeLinie.Width = 2
                ' Outline drawn with width 2: front edge, upper end, lower end and rear edge.
                ' Width 1 is restored afterwards for the helper lines and the next repaint.
                e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, x_l_D_aussen, ycl_D_aussen)
                e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, xo_D_aussen, xu_D_aussen)
                e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, ycl_D_aussen, yo_D_aussen, yu_D_aussen)
                e.Graphics.DrawLine(schwarzeLinie, xo_D_aussen, xu_D_aussen, yo_D_aussen, yu_D_aussen)
                schwarzeLinie.Width = 1

                ' Thin helper lines that complete the slanted ends to right angles, so the
                ' drop labels have a visible leg. The cases follow the signs of both
                ' angles and are not exclusive: with both 0, the NGAUB = 0 and NDACH = 0
                ' lines are both drawn. NGAUB above 0 with NDACH below 0 matches none of
                ' them.
                If NGAUB > 0 And NDACH > 0 Then
                    ' Both angles positive: a vertical leg at the front edge up to the rear-upper
                    ' height and a horizontal leg across to the rear corner form the right angle
                    ' for the upper drop. The second pair does the same for the lower drop, with
                    ' its leg at the rear edge.
                    e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, x_r_D_aussen, xu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, xu_D_aussen, xo_D_aussen, xu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, ycl_D_aussen, yo_D_aussen, ycl_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, ycl_D_aussen, yo_D_aussen, yu_D_aussen)
                End If
                If NGAUB = 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, ycl_D_aussen, yo_D_aussen, ycl_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, ycl_D_aussen, yo_D_aussen, yu_D_aussen)
                End If
                If NGAUB < 0 And NDACH > 0 Then
                    ' The upper end rises towards the rear, so its leg stands at the rear edge and
                    ' the horizontal runs at the front-upper height.
                    e.Graphics.DrawLine(schwarzeLinie, xo_D_aussen, ycr_D_aussen, xo_D_aussen, xu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, xo_D_aussen, ycr_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, ycl_D_aussen, yo_D_aussen, ycl_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, ycl_D_aussen, yo_D_aussen, yu_D_aussen)
                End If
                If NDACH = 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, xo_D_aussen, ycr_D_aussen, xo_D_aussen, xu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, xo_D_aussen, ycr_D_aussen)
                End If
                If NGAUB < 0 And NDACH < 0 Then
                    ' Both angles negative: the upper leg is drawn as in the case above, and the
                    ' lower drop's leg moves to the front edge at the rear-lower height.
                    e.Graphics.DrawLine(schwarzeLinie, xo_D_aussen, ycr_D_aussen, xo_D_aussen, xu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, xo_D_aussen, ycr_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, yu_D_aussen, x_l_D_aussen, yu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, yu_D_aussen, x_l_D_aussen, ycl_D_aussen)
                End If
                ' The number label goes 20 above the higher of the two upper corners. With
                ' NGAUB above 0 that is the rear corner (xu), otherwise the front corner
                ' (ycr).
                If NGAUB > 0 Then
                    ' Strip width rounded to the nearest 1/Rund_fak: Int of the scaled value plus
                    ' 0.5. Example with Rund_fak 10: 47.96 gives 480.1, Int 480, shown as 48.
                    e.Graphics.DrawString("Nr" & Str(skizzenfaktor_D) & ", Br:" & Str(Int(ScharBreite * Rund_fak + 0.5) / Rund_fak), fett_Schrift, Brushes.Black, x_r_D_aussen, xu_D_aussen - 20)
                Else
                    e.Graphics.DrawString("Nr" & Str(skizzenfaktor_D) & ", Br:" & Str(Int(ScharBreite * Rund_fak + 0.5) / Rund_fak), fett_Schrift, Brushes.Black, x_r_D_aussen, ycr_D_aussen - 20)
                End If

                ' Edge lengths on screen in pixels. They steer label placement and the unit
                ' suffix, not the printed values.
                Laenge_y_fert_D = ycl_D_aussen - ycr_D_aussen
                Laenge_x_fert_D = yu_D_aussen - xu_D_aussen
                ' The threshold is in pixels after scaling. Rear lengths shorter
                ' than 60 in the drawing are labelled without the unit so the text fits beside
                ' the seam.
                If Laenge_x_fert_D < 60 Then
                    Masseinheit_D = ""
                Else
                    Masseinheit_D = Einheit
                End If
                ' The labels below are written vertically. After a 270-degree rotation a point
                ' passed as (a, b) lands on screen at x = b and y = −a. So each call passes the
                ' negated screen y first and the screen x second, and the text reads upward from
                ' that point.
                e.Graphics.RotateTransform(270)

                ' These four offsets and TestWert are declared outside this method. Each offset
                ' moves one label further down the screen by the amount added to its y.
                ykorr_L_vorn = 0
                ykorr_Diff_ob = 0
                ykorr_L_hint = 0
                ykorr_Diff_unt = 0
                ' Only five sign combinations get dimension labels. For NGAUB above 0 with NDACH 0
                ' or below, and for NGAUB 0 with NDACH 0 or below, only the outline, the number
                ' and the marks appear.
                If NGAUB > 0 And NDACH > 0 Then
                    ' Label spacing along the rotated axis. If the printed drop of the
                    ' upper end is under 10 units, its label moves down the page by the
                    ' shortfall. Example: a drop of 4 gives 6. TestWert is the space
                    ' between the front length label and that drop label; under 35 it is
                    ' pushed by the shortfall, so a TestWert of 20 gives 15.
                    If ycr_D_aussen - xu_D_aussen < 10 Then
                        ykorr_Diff_ob = 10 - (ycr_D_aussen - xu_D_aussen)
                    End If
                    TestWert = ycl_D_aussen - Laenge_y_fert_D / 4 - (ycr_D_aussen + 4 + ykorr_Diff_ob)
                    If TestWert < 35 Then
                        ykorr_L_vorn = 35 - TestWert
                    End If
                    ' A rear edge shorter than 10 pixels pushes the rear length label down by the
                    ' shortfall.
                    If yu_D_aussen - xu_D_aussen < 10 Then
                        ykorr_L_hint = 10 - (yu_D_aussen - xu_D_aussen)
                    End If
                    ' ykorr_Diff_unt is still 0 here, so TestWert is the room between the start of
                    ' the rear length label and the lower drop label, which starts at the
                    ' front-lower height. Example: front-lower height 400 and rear label start 375
                    ' give 25, so the drop label moves down 10.
                    TestWert = ycl_D_aussen + ykorr_Diff_unt - (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint)
                    If TestWert < 35 Then
                        ykorr_Diff_unt = 35 - TestWert
                    End If
                    ' The front length label starts a quarter of the front edge above its lower
                    ' corner, 12 pixels left of the edge. Rear labels in this branch sit 2 pixels
                    ' right of the rear edge.
                    e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen - 12)
                    ' The last strip gets no rear length label. Its remaining labels are
                    ' still drawn.
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen + 2)
                    End If
                    ' The upper drop label starts 4 pixels below the front-upper corner, beside
                    ' its vertical leg. The lower drop label starts at the front-lower height,
                    ' right of the rear edge.
                    e.Graphics.DrawString(Str(Int(breite_x_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycr_D_aussen + 4 + ykorr_Diff_ob) * -1, x_r_D_aussen - 12)
                    e.Graphics.DrawString(Str(Int(breite_y_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_D_aussen + ykorr_Diff_unt) * -1, yo_D_aussen + 2)
                End If
                If NGAUB = 0 And NDACH > 0 Then
                    ' NGAUB 0 has no upper drop, so only the front edge length is checked. If it
                    ' is under 35 pixels, its label moves down by the shortfall: 20 gives 15.
                    If Laenge_y_fert_D < 35 Then
                        ykorr_L_vorn = 35 - Laenge_y_fert_D
                    End If
                    If yu_D_aussen - xu_D_aussen < 10 Then
                        ykorr_L_hint = 10 - (yu_D_aussen - xu_D_aussen)
                    End If
                    TestWert = ycl_D_aussen + ykorr_Diff_unt - (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint)
                    If TestWert < 35 Then
                        ykorr_Diff_unt = 35 - TestWert
                    End If
                    e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen - 12)
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen + 2)
                    End If
                    ' Only the lower drop is labelled, because the upper end is level.
                    e.Graphics.DrawString(Str(Int(breite_y_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_D_aussen + ykorr_Diff_unt) * -1, yo_D_aussen + 2)
                End If
                If NGAUB < 0 And NDACH > 0 Then
                    ' With a negative Gaube pitch the upper end rises instead of dropping,
                    ' so the spacing rules change to 28 between labels and 20 for the end
                    ' drop. The drop is measured as xu minus ycr here. All four offsets
                    ' are reset for each strip above, so earlier strips do not carry over.
                    If Laenge_y_fert_D < 28 Then
                        ykorr_L_vorn = 28 - Laenge_y_fert_D
                    End If
                    If xu_D_aussen - ycr_D_aussen < 20 Then
                        ykorr_Diff_ob = 20 - (xu_D_aussen - ycr_D_aussen)
                    End If
                    ' Room between the start of the rear length label and the upper drop label,
                    ' which starts at the rear-upper height right of the rear edge. Under 28
                    ' pixels, the rear length label moves down by the shortfall.
                    TestWert = yu_D_aussen - Laenge_x_fert_D / 4 - (xu_D_aussen + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    ' Room between the rear length label and the lower drop label, which starts at
                    ' the front-lower height. Under 28 pixels, that drop label moves down.
                    TestWert = ycl_D_aussen - (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint)
                    If TestWert < 28 Then
                        ykorr_Diff_unt = 28 - TestWert
                    End If
                    e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen - 12)
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen + 2)
                    End If
                    ' With NGAUB below 0 the tangent is negative, so breite_x_aB_D is
                    ' negative. This form prints its magnitude, rounded to the Rund_fak
                    ' grid. Example with Rund_fak 10: -1.234 becomes -12.34, then -12.84,
                    ' then 12.84, then Int gives 12, so 1.2 is printed. The same pattern
                    ' is used wherever a negative offset is labelled.
                    e.Graphics.DrawString(Str(Int((breite_x_aB_D * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_D_aussen + ykorr_Diff_ob) * -1, xo_D_aussen + 2)
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(breite_y_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_D_aussen + ykorr_Diff_unt) * -1, yo_D_aussen + 2)
                    Else
                        ' On the last strip the lower drop label goes 30 pixels below the upper
                        ' drop label, right of the rear edge, instead of at the front-lower
                        ' height.
                        e.Graphics.DrawString(Str(Int(breite_y_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_D_aussen + ykorr_Diff_ob + 30) * -1, xo_D_aussen + 2)
                    End If
                End If
                If NGAUB < 0 And NDACH = 0 Then
                    ' NDACH 0 leaves the lower end level, so only the front length, the rear
                    ' length and the upper drop are labelled.
                    If Laenge_y_fert_D < 28 Then
                        ykorr_L_vorn = 28 - Laenge_y_fert_D
                    End If
                    If xu_D_aussen - ycr_D_aussen < 20 Then
                        ykorr_Diff_ob = 20 - (xu_D_aussen - ycr_D_aussen)
                    End If
                    TestWert = yu_D_aussen - Laenge_x_fert_D / 4 - (xu_D_aussen + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen - 12)
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen + 2)
                    End If
                    e.Graphics.DrawString(Str(Int((breite_x_aB_D * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_D_aussen + ykorr_Diff_ob) * -1, xo_D_aussen + 2)
                End If
                If NGAUB < 0 And NDACH < 0 Then
                    If Laenge_y_fert_D < 28 Then
                        ykorr_L_vorn = 28 - Laenge_y_fert_D
                    End If
                    If xu_D_aussen - ycr_D_aussen < 20 Then
                        ykorr_Diff_ob = 20 - (xu_D_aussen - ycr_D_aussen)
                    End If
                    TestWert = yu_D_aussen - Laenge_x_fert_D / 4 - (xu_D_aussen + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    ' With both angles negative, the lower drop label sits left of the front edge,
                    ' the same side as the front length label. It starts 3 pixels below the
                    ' rear-lower height, beside its leg. If it has less than 28 pixels of room
                    ' below the front length label's start, it moves down by the shortfall.
                    TestWert = yu_D_aussen + 3 - (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn)
                    If TestWert < 28 Then
                        ykorr_Diff_unt = 28 - TestWert
                    End If
                    e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen - 12)
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen + 2)
                    End If
                    e.Graphics.DrawString(Str(Int((breite_x_aB_D * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_D_aussen + ykorr_Diff_ob) * -1, xo_D_aussen + 2)
                    e.Graphics.DrawString(Str(Int((breite_y_aB_D * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Red, (yu_D_aussen + 3 + ykorr_Diff_unt) * -1, x_l_D_aussen - 12)
                End If

                ' The "gr" and "kl" marks appear only on strips 2 and 3, as an example of
                ' which seam carries the large and which the small upstand. "nach vorn"
                ' puts the large one at the front seam. Any FALZRICHTUNG other than "nach
                ' vorn" takes the opposite order.
                If skizzenfaktor_D = 2 Or skizzenfaktor_D = 3 Then
                    If FALZRICHTUNG = "nach vorn" Then
                        ' Right side: the front-seam mark starts 16 pixels above the front edge's
                        ' midpoint, just right of the edge. The rear-seam mark starts 10 pixels
                        ' below the rear edge's midpoint, 15 pixels left of it. Both stay inside
                        ' the strip.
                        e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (ycl_D_aussen - (ycl_D_aussen - ycr_D_aussen) / 2 - 16) * -1, x_r_D_aussen + 2)
                        e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (yu_D_aussen - (yu_D_aussen - xu_D_aussen) / 2 + 10) * -1, yo_D_aussen - 15)
                    Else
                        e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (ycl_D_aussen - (ycl_D_aussen - ycr_D_aussen) / 2 - 16) * -1, x_r_D_aussen + 2)
                        e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (yu_D_aussen - (yu_D_aussen - xu_D_aussen) / 2 + 10) * -1, yo_D_aussen - 15)
                    End If
                End If

                ' Turning back by 90 degrees completes a full turn. The next strip's outline and
                ' the left-side branch therefore use unrotated coordinates again.
                e.Graphics.RotateTransform(90)
            End If

            If Radio_linke_Seite.Checked Then
                ' Left side is a mirror image: x is taken from x_v_Stern_s backwards, and
                ' the per-strip shift is subtracted. y values are the same as for the
                ' right side. The labels below sit on the other side of each seam, hence
                ' the changed x offsets.
                x_r_D_aussen = (x_v_Stern_s - x_r_D) * Skalierungsfaktor_D + skizz_x_fenster_D - z_x_M_S_V
                ycr_D_aussen = ycr_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                x_l_D_aussen = (x_v_Stern_s - x_l_D) * Skalierungsfaktor_D + skizz_x_fenster_D - z_x_M_S_V
                ycl_D_aussen = ycl_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                xo_D_aussen = (x_v_Stern_s - xo_D) * Skalierungsfaktor_D + skizz_x_fenster_D - z_x_M_S_V
                xu_D_aussen = xu_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                yo_D_aussen = (x_v_Stern_s - yo_D) * Skalierungsfaktor_D + skizz_x_fenster_D - z_x_M_S_V
                yu_D_aussen = yu_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen

                ' Zeichnung des Ausgabeblattes
                schwarzeLinie.Width = 2
                e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, x_l_D_aussen, ycl_D_aussen)
                e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, xo_D_aussen, xu_D_aussen)
                e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, ycl_D_aussen, yo_D_aussen, yu_D_aussen)
                e.Graphics.DrawLine(schwarzeLinie, xo_D_aussen, xu_D_aussen, yo_D_aussen, yu_D_aussen)
                schwarzeLinie.Width = 1
                If NGAUB > 0 And NDACH > 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, x_r_D_aussen, xu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, xu_D_aussen, xo_D_aussen, xu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, ycl_D_aussen, yo_D_aussen, ycl_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, ycl_D_aussen, yo_D_aussen, yu_D_aussen)
                End If
                If NGAUB = 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, ycl_D_aussen, yo_D_aussen, ycl_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, ycl_D_aussen, yo_D_aussen, yu_D_aussen)
                End If
                If NGAUB < 0 And NDACH > 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, xo_D_aussen, ycr_D_aussen, xo_D_aussen, xu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, xo_D_aussen, ycr_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, ycl_D_aussen, yo_D_aussen, ycl_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, ycl_D_aussen, yo_D_aussen, yu_D_aussen)
                End If
                If NDACH = 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, xo_D_aussen, ycr_D_aussen, xo_D_aussen, xu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, xo_D_aussen, ycr_D_aussen)
                End If
                If NGAUB < 0 And NDACH < 0 Then
                    e.Graphics.DrawLine(schwarzeLinie, xo_D_aussen, ycr_D_aussen, xo_D_aussen, xu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, xo_D_aussen, ycr_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, yu_D_aussen, x_l_D_aussen, yu_D_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, yu_D_aussen, x_l_D_aussen, ycl_D_aussen)
                End If
                If NGAUB > 0 Then
                    ' In the mirror image the rear corners lie on the left, so the number label
                    ' starts at xo_D_aussen.
                    e.Graphics.DrawString("Nr" & Str(skizzenfaktor_D) & ", Br:" & Str(Int(ScharBreite * Rund_fak + 0.5) / Rund_fak), fett_Schrift, Brushes.Black, xo_D_aussen, xu_D_aussen - 20)
                Else
                    e.Graphics.DrawString("Nr" & Str(skizzenfaktor_D) & ", Br:" & Str(Int(ScharBreite * Rund_fak + 0.5) / Rund_fak), fett_Schrift, Brushes.Black, xo_D_aussen, ycr_D_aussen - 20)
                End If
                Laenge_y_fert_D = ycl_D_aussen - ycr_D_aussen
                Laenge_x_fert_D = yu_D_aussen - xu_D_aussen
                If Laenge_x_fert_D < 60 Then
                    Masseinheit_D = ""
                Else
                    Masseinheit_D = Einheit
                End If
                e.Graphics.RotateTransform(270)

                ykorr_L_vorn = 0
                ykorr_Diff_ob = 0
                ykorr_L_hint = 0
                ykorr_Diff_unt = 0
                If NGAUB > 0 And NDACH > 0 Then
                    If ycr_D_aussen - xu_D_aussen < 10 Then
                        ykorr_Diff_ob = 10 - (ycr_D_aussen - xu_D_aussen)
                    End If
                    TestWert = ycl_D_aussen - Laenge_y_fert_D / 4 - (ycr_D_aussen + 4 + ykorr_Diff_ob)
                    If TestWert < 35 Then
                        ykorr_L_vorn = 35 - TestWert
                    End If
                    If yu_D_aussen - xu_D_aussen < 10 Then
                        ykorr_L_hint = 10 - (yu_D_aussen - xu_D_aussen)
                    End If
                    TestWert = ycl_D_aussen + ykorr_Diff_unt - (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint)
                    If TestWert < 35 Then
                        ykorr_Diff_unt = 35 - TestWert
                    End If
                    ' The label sides swap with the mirror: front labels sit 2 pixels right of the
                    ' front edge and rear labels 13 pixels left of the rear edge. The vertical
                    ' spacing rules are the same as on the right side.
                    e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen + 2)
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen - 13)
                    End If
                    e.Graphics.DrawString(Str(Int(breite_x_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycr_D_aussen + 4 + ykorr_Diff_ob) * -1, x_r_D_aussen + 2)
                    e.Graphics.DrawString(Str(Int(breite_y_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_D_aussen + ykorr_Diff_unt) * -1, yo_D_aussen - 13)
                End If
                If NGAUB = 0 And NDACH > 0 Then
                    If Laenge_y_fert_D < 35 Then
                        ykorr_L_vorn = 35 - Laenge_y_fert_D
                    End If
                    If yu_D_aussen - xu_D_aussen < 10 Then
                        ykorr_L_hint = 10 - (yu_D_aussen - xu_D_aussen)
                    End If
                    TestWert = ycl_D_aussen + ykorr_Diff_unt - (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint)
                    If TestWert < 35 Then
                        ykorr_Diff_unt = 35 - TestWert
                    End If
                    e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen + 2)
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen - 13)
                    End If
                    e.Graphics.DrawString(Str(Int(breite_y_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_D_aussen + ykorr_Diff_unt) * -1, yo_D_aussen - 13)
                End If
                If NGAUB < 0 And NDACH > 0 Then
                    If Laenge_y_fert_D < 28 Then
                        ykorr_L_vorn = 28 - Laenge_y_fert_D
                    End If
                    If xu_D_aussen - ycr_D_aussen < 20 Then
                        ykorr_Diff_ob = 20 - (xu_D_aussen - ycr_D_aussen)
                    End If
                    TestWert = yu_D_aussen - Laenge_x_fert_D / 4 - (xu_D_aussen + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    TestWert = ycl_D_aussen - (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint)
                    If TestWert < 28 Then
                        ykorr_Diff_unt = 28 - TestWert
                    End If
                    e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen + 2)
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen - 13)
                    End If
                    e.Graphics.DrawString(Str(Int((breite_x_aB_D * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_D_aussen + ykorr_Diff_ob) * -1, xo_D_aussen - 13)
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(breite_y_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_D_aussen + ykorr_Diff_unt) * -1, yo_D_aussen - 13)
                    Else
                        e.Graphics.DrawString(Str(Int(breite_y_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_D_aussen + ykorr_Diff_ob + 30) * -1, xo_D_aussen - 13)
                    End If
                End If
                If NGAUB < 0 And NDACH = 0 Then
                    If Laenge_y_fert_D < 28 Then
                        ykorr_L_vorn = 28 - Laenge_y_fert_D
                    End If
                    If xu_D_aussen - ycr_D_aussen < 20 Then
                        ykorr_Diff_ob = 20 - (xu_D_aussen - ycr_D_aussen)
                    End If
                    TestWert = yu_D_aussen - Laenge_x_fert_D / 4 - (xu_D_aussen + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen + 2)
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen - 13)
                    End If
                    e.Graphics.DrawString(Str(Int((breite_x_aB_D * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_D_aussen + ykorr_Diff_ob) * -1, xo_D_aussen - 13)
                End If
                If NGAUB < 0 And NDACH < 0 Then
                    If Laenge_y_fert_D < 28 Then
                        ykorr_L_vorn = 28 - Laenge_y_fert_D
                    End If
                    If xu_D_aussen - ycr_D_aussen < 20 Then
                        ykorr_Diff_ob = 20 - (xu_D_aussen - ycr_D_aussen)
                    End If
                    TestWert = yu_D_aussen - Laenge_x_fert_D / 4 - (xu_D_aussen + ykorr_Diff_ob)
                    If TestWert < 28 Then
                        ykorr_L_hint = 28 - TestWert
                    End If
                    TestWert = yu_D_aussen + 3 - (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn)
                    If TestWert < 28 Then
                        ykorr_Diff_unt = 28 - TestWert
                    End If
                    e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen + 2)
                    If skizzenfaktor_D <> anzahl_scharen_D Then
                        e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen - 13)
                    End If
                    e.Graphics.DrawString(Str(Int((breite_x_aB_D * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_D_aussen + ykorr_Diff_ob) * -1, xo_D_aussen - 13)
                    ' The lower drop label goes right of the front edge. x_r_D_aussen equals
                    ' x_l_D_aussen, because both x values start at 0 and advance together.
                    e.Graphics.DrawString(Str(Int((breite_y_aB_D * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Red, (yu_D_aussen + 3 + ykorr_Diff_unt) * -1, x_r_D_aussen + 2)
                End If
                If skizzenfaktor_D = 2 Or skizzenfaktor_D = 3 Then
                    If FALZRICHTUNG = "nach vorn" Then
                        ' Mirrored marks: 17 pixels left of the front edge and 4 pixels right of
                        ' the rear edge, so both stay inside the strip.
                        e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (ycl_D_aussen - (ycl_D_aussen - ycr_D_aussen) / 2 - 16) * -1, x_r_D_aussen - 17)
                        e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (yu_D_aussen - (yu_D_aussen - xu_D_aussen) / 2 + 10) * -1, yo_D_aussen + 4)
                    Else
                        e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (ycl_D_aussen - (ycl_D_aussen - ycr_D_aussen) / 2 - 16) * -1, x_r_D_aussen - 17)
                        e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (yu_D_aussen - (yu_D_aussen - xu_D_aussen) / 2 + 10) * -1, yo_D_aussen + 4)
                    End If
                End If
                ' Undoes the rotation, as on the right side.
                e.Graphics.RotateTransform(90)
            End If

            ' The remaining horizontal length shrinks by the full pitch, so the first
            ' strip uses DeckBREITE1 and the others DeckBREITE. The start heights of the
            ' next strip are recomputed from it below rather than taken from this strip's
            ' end points.
            If skizzenfaktor_D = 1 Then
                Laenge_Rest_D = Laenge_Rest_D - DeckBREITE1
            Else
                Laenge_Rest_D = Laenge_Rest_D - DeckBREITE
            End If

            ' Example: 259.8 − 50 = 209.8 gives strip 2 start heights of 209.8 × 0.268 = 56.2 and
            ' 209.8 × 0.577 = 121.1.
            ycr_D = Laenge_Rest_D * t_alpha_D
            ycl_D = Laenge_Rest_D * t_beta_D

            ' The next strip starts Dehnungsabstand past this strip's end. That gap is the
            ' expansion space in the seam: each strip's cover area is its pitch minus
            ' Dehnungsabstand, as set at the top of the loop.
            x_r_D = xo_D + Dehnungsabstand
            x_l_D = yo_D + Dehnungsabstand

        Next
    End Sub

End Class
