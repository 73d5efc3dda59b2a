Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Drucker"
    ''' <summary>
    ''' Draws the whole sheet on one page. The company header and inputs come first. Each of the
    ''' four sections follows only when its preview picture is visible. HasMorePages is never
    ''' set, so this is a single-page print. The sketches and the table use fixed y positions
    ''' rather than the running drucker_y. Angles are in degrees, and lengths are in the unit
    ''' held in Einheit.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Five fonts are built for this page: Arial 8 for the dimension labels, notes and table,
        ' Arial 10 for the input rows, bold 8 for the "Nr ..., Br:" strip labels, bold 10 for
        ' headings, and bold underlined 10 for the title alone. They are created again on every
        ' call of this handler, so a size change here affects only the printout.
        Dim Drucker_Schrift As New Font("Arial", 8)
        Dim Normal_Schrift As New Font("Arial", 10)
        Dim fett_Schrift As New Font("Arial", 8, FontStyle.Bold)
        Dim fette_Schrift As New Font("Arial", 10, FontStyle.Bold)
        Dim fettue_Schrift As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
        ' schwarzeLinie and roteLinie are not local, and the widths set further down persist,
        ' so each page starts by resetting them to 1.
        schwarzeLinie.Width = 1
        roteLinie.Width = 1
        ' Four fixed column positions in page units. x1 at 90 is the left label column, x3 at 358
        ' the middle column, x2 at 480 holds the firm header and the date, and x4 at 628 is the
        ' right-hand column for the seam direction and the unit. Object remarks go at x3 + 100,
        ' which is 458. Moving a column means checking that its values, placed 170 to the right,
        ' still fit before the next column.
        Dim x1 As Single
        Dim x2 As Single
        Dim x3 As Single
        Dim x4 As Single
        x1 = 90
        x2 = 480
        x3 = 358
        x4 = 628
        ' Gap between a label and its value within a column.
        Dim Leerr_vor_Groess As Single = 170
        ' drucker_x1 is used as the line height: every row below advances drucker_y by it or a
        ' multiple of it.
        Dim drucker_x1 As Integer = 20
        ' With the 20-unit line height, the four firm lines land at y 10, 30, 50 and 70 in the x2
        ' column, above the fixed title row at 120.
        Dim drucker_y As Integer = 10
        e.Graphics.DrawString(Firmen_Name, fette_Schrift, Brushes.Black, x2, drucker_y)
        drucker_y = drucker_y + drucker_x1
        e.Graphics.DrawString(Firma_Strasse, Normal_Schrift, Brushes.Black, x2, drucker_y)
        drucker_y = drucker_y + drucker_x1
        e.Graphics.DrawString(Firma_PLZ_Ort, Normal_Schrift, Brushes.Black, x2, drucker_y)
        drucker_y = drucker_y + drucker_x1
        e.Graphics.DrawString(Tel_Fax_usw, Normal_Schrift, Brushes.Black, x2, drucker_y)
        ' The title row has a fixed position, so it does not move with the number of header
        ' lines.
        drucker_y = 120
        ' Title and date share the row at y 120. Today is passed straight to DrawString and turned
        ' into text implicitly, and since Today carries no time part only the date appears.
        e.Graphics.DrawString("Berechnung von Gaubenbacken", fettue_Schrift, Brushes.Black, x1, drucker_y)
        e.Graphics.DrawString(Today, Normal_Schrift, Brushes.Black, x2, drucker_y)
        ' Tracing the y values: "Objekt:" at 180, then 1.2 lines down to the name at 204, address
        ' 224, place 244 and phone 264, and the "Vorgaben:" heading three lines lower at 324.
        ' drucker_y is an Integer, so each step like 1.2 * 20 is rounded to a whole number on
        ' assignment.
        drucker_y = drucker_y + 3 * drucker_x1
        e.Graphics.DrawString("Objekt:", fette_Schrift, Brushes.Black, x1, drucker_y)
        drucker_y = drucker_y + 1.2 * drucker_x1
        ' Each object row pairs a left-column field with one of the four remark fields at x3 +
        ' 100. Name and remark 1, address and remark 2, place and remark 3, phone and remark 4
        ' therefore share a line.
        e.Graphics.DrawString(Objekt_Name, Normal_Schrift, Brushes.Black, x1, drucker_y)
        e.Graphics.DrawString(Objekt_Bemerkung_1, Normal_Schrift, Brushes.Black, x3 + 100, drucker_y)
        drucker_y = drucker_y + drucker_x1
        e.Graphics.DrawString(Objekt_Anschrift, Normal_Schrift, Brushes.Black, x1, drucker_y)
        e.Graphics.DrawString(Objekt_Bemerkung_2, Normal_Schrift, Brushes.Black, x3 + 100, drucker_y)
        drucker_y = drucker_y + drucker_x1
        e.Graphics.DrawString(Objekt_Ort, Normal_Schrift, Brushes.Black, x1, drucker_y)
        e.Graphics.DrawString(Objekt_Bemerkung_3, Normal_Schrift, Brushes.Black, x3 + 100, drucker_y)
        drucker_y = drucker_y + drucker_x1
        e.Graphics.DrawString(Objekt_Tel_Fax, Normal_Schrift, Brushes.Black, x1, drucker_y)
        e.Graphics.DrawString(Objekt_Bemerkung_4, Normal_Schrift, Brushes.Black, x3 + 100, drucker_y)
        drucker_y = drucker_y + 3 * drucker_x1
        e.Graphics.DrawString("Vorgaben:", fette_Schrift, Brushes.Black, x1, drucker_y)
        ' The input rows begin here at y 344 and then sit at 364, 384, 404, 424 and 444. Each row
        ' has up to three cells: a label at x1 with its value 170 further right, a label at x3
        ' with its value likewise, and a plain text at x4.
        drucker_y = drucker_y + drucker_x1

        ' The front length shown is HOEHE, which is also one of the three triangle sides used
        ' later for the cheek area. Its value is followed by the unit text held in Einheit.
        e.Graphics.DrawString("Länge vorn: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
        ' Str always uses "." as the decimal separator and puts a leading space before
        ' positive numbers. That space separates the value from the label column.
        e.Graphics.DrawString(Str(HOEHE) & Einheit, Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
        ' Row 1, middle and right: the band width, and the caption "Falzrichtung", whose value is
        ' printed one row lower in the same x4 column.
        e.Graphics.DrawString("Bandbreite: ", Normal_Schrift, Brushes.Black, x3, drucker_y)
        e.Graphics.DrawString(Str(Bandbreite) & Einheit, Normal_Schrift, Brushes.Black, x3 + Leerr_vor_Groess, drucker_y)
        e.Graphics.DrawString("Falzrichtung", Normal_Schrift, Brushes.Black, x4, drucker_y)
        drucker_y = drucker_y + drucker_x1

        ' The left cell of row 2 depends on which input-mode radio button is checked. All the
        ' blocks that follow write to the same position, so what appears there follows the checked
        ' mode.
        If (Radio_drei_Laengen.Checked) Then
            e.Graphics.DrawString("Länge oben: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
            e.Graphics.DrawString(Str(LGAUB) & Einheit, Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
        End If

        If (Radio_drei_Laengen.Checked) Then
            e.Graphics.DrawString("Länge oben: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
            e.Graphics.DrawString(Str(LGAUB) & Einheit, Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
        End If

        ' In the mode with front length plus two angles, row 2 shows either the Gaube pitch NGAUB
        ' or the upper interior angle W_oben, as chosen by Radio_Neigung_oben. Format with ".0"
        ' limits the value to one decimal before " Grad" is appended.
        If (Radio_vorn_plus_2Winkel.Checked) Then
            If (Radio_Neigung_oben.Checked) Then
                e.Graphics.DrawString("Neigung Gaubendach: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
                e.Graphics.DrawString(Str(Format(NGAUB, ".0")) & " Grad", Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
            Else
                e.Graphics.DrawString("Innenwinkel oben: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
                e.Graphics.DrawString(Str(Format(W_oben, ".0")) & " Grad", Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
            End If
        End If

        ' In the mode with upper length and angle, row 2 shows LGAUB on the Rund_fak grid, and the
        ' upper angle follows in row 3.
        If (Radio_Laenge_und_Winkel_oben.Checked) Then
            e.Graphics.DrawString("Länge oben: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
            ' Rounds to the Rund_fak grid, half up. Example with Rund_fak 10: 12.37 gives
            ' Int(124.2) / 10 = 12.4.
            e.Graphics.DrawString(Str(Int(LGAUB * Rund_fak + 0.5) / Rund_fak) & Einheit, Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
        End If

        ' In the mode with lower length and angle, LDACH takes this cell with the same half-up
        ' rounding, and the lower angle follows in row 3.
        If (Radio_Laenge_und_Winkel_unten.Checked) Then
            e.Graphics.DrawString("Länge unten: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
            e.Graphics.DrawString(Str(Int(LDACH * Rund_fak + 0.5) / Rund_fak) & Einheit, Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
        End If

        ' Row 2, middle and right: the large upstand with its unit, and the seam direction text
        ' itself under the caption from row 1.
        e.Graphics.DrawString("gr. Aufkantung: ", Normal_Schrift, Brushes.Black, x3, drucker_y)
        e.Graphics.DrawString(Str(Grossfalz) & Einheit, Normal_Schrift, Brushes.Black, x3 + Leerr_vor_Groess, drucker_y)
        e.Graphics.DrawString(FALZRICHTUNG, Normal_Schrift, Brushes.Black, x4, drucker_y)
        ' Row 3 starts at y 384.
        drucker_y = drucker_y + drucker_x1
        ' In the three-lengths mode, row 3 shows the lower length LDACH, rounded half up on the
        ' Rund_fak grid, below the upper length in row 2.
        If (Radio_drei_Laengen.Checked) Then
            e.Graphics.DrawString("Länge unten: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
            e.Graphics.DrawString(Str(Int(LDACH * Rund_fak + 0.5) / Rund_fak) & Einheit, Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
        End If

        ' In the front-plus-two-angles mode, row 3 shows the main roof pitch NDACH or the lower
        ' interior angle W_unten, as chosen by Radio_Neigung_unten. Rows 2 and 3 together then
        ' list both angles that were entered.
        If (Radio_vorn_plus_2Winkel.Checked) Then
            If (Radio_Neigung_unten.Checked) Then
                e.Graphics.DrawString("Neigung Hauptdach: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
                e.Graphics.DrawString(Str(Format(NDACH, ".0")) & " Grad", Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
            Else
                e.Graphics.DrawString("Innenwinkel unten: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
                e.Graphics.DrawString(Str(Format(W_unten, ".0")) & " Grad", Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
            End If
        End If

        ' When the upper length was entered, the upper angle goes into row 3, either as the Gaube
        ' pitch or as the interior angle, following Radio_Neigung_oben.
        If (Radio_Laenge_und_Winkel_oben.Checked) Then
            If (Radio_Neigung_oben.Checked) Then
                e.Graphics.DrawString("Neigung Gaubendach: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
                e.Graphics.DrawString(Str(Format(NGAUB, ".0")) & " Grad", Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
            Else
                e.Graphics.DrawString("Innenwinkel oben: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
                e.Graphics.DrawString(Str(Format(W_oben, ".0")) & " Grad", Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
            End If
        End If

        ' When the lower length was entered, the lower angle goes into row 3, as the main roof
        ' pitch or the interior angle, following Radio_Neigung_unten.
        If (Radio_Laenge_und_Winkel_unten.Checked) Then
            If (Radio_Neigung_unten.Checked) Then
                e.Graphics.DrawString("Neigung Hauptdach: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
                e.Graphics.DrawString(Str(Format(NDACH, ".0")) & " Grad", Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
            Else
                e.Graphics.DrawString("Innenwinkel unten: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
                e.Graphics.DrawString(Str(Format(W_unten, ".0")) & " Grad", Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
            End If
        End If
        ' Row 3, middle: the small upstand. Together with the large upstand in row 2, these are
        ' the two seam widths that the cut drawing and the table add to each strip.
        e.Graphics.DrawString("kl. Aufkantung: ", Normal_Schrift, Brushes.Black, x3, drucker_y)
        e.Graphics.DrawString(Str(Kleinfalz) & Einheit, Normal_Schrift, Brushes.Black, x3 + Leerr_vor_Groess, drucker_y)
        ' The unit text comes from the radio buttons, while the unit suffixes elsewhere come
        ' from Einheit.
        If Radio_Einheit_cm.Checked Then
            e.Graphics.DrawString("Maßeinheit: cm", Normal_Schrift, Brushes.Black, x4, drucker_y)
        End If
        If Radio_Einheit_mm.Checked Then
            e.Graphics.DrawString("Maßeinheit: mm", Normal_Schrift, Brushes.Black, x4, drucker_y)
        End If

        ' Rows 4 to 6, at y 404, 424 and 444, list the front, top and bottom allowances on the
        ' left, and the expansion gap and the two cover widths in the middle. These are the values
        ' that the strip geometry further down subtracts and adds.
        drucker_y = drucker_y + drucker_x1
        e.Graphics.DrawString("Zugabe vorn: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
        e.Graphics.DrawString(Str(ZUGABS1) & Einheit, Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
        e.Graphics.DrawString("Dehnung i.d.Falzen: ", Normal_Schrift, Brushes.Black, x3, drucker_y)
        e.Graphics.DrawString(Str(Dehnungsabstand) & Einheit, Normal_Schrift, Brushes.Black, x3 + Leerr_vor_Groess, drucker_y)

        drucker_y = drucker_y + drucker_x1
        e.Graphics.DrawString("Zugabe oben: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
        e.Graphics.DrawString(Str(ZUGABSOB) & Einheit, Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
        e.Graphics.DrawString("Deckbr. Scharen: ", Normal_Schrift, Brushes.Black, x3, drucker_y)
        e.Graphics.DrawString(Str(DeckBREITE) & Einheit, Normal_Schrift, Brushes.Black, x3 + Leerr_vor_Groess, drucker_y)

        drucker_y = drucker_y + drucker_x1
        e.Graphics.DrawString("Zugabe unten: ", Normal_Schrift, Brushes.Black, x1, drucker_y)
        e.Graphics.DrawString(Str(ZUGABSUNT) & Einheit, Normal_Schrift, Brushes.Black, x1 + Leerr_vor_Groess, drucker_y)
        e.Graphics.DrawString("Deckbr. 1. Schar: ", Normal_Schrift, Brushes.Black, x3, drucker_y)
        e.Graphics.DrawString(Str(DeckBREITE1) & Einheit, Normal_Schrift, Brushes.Black, x3 + Leerr_vor_Groess, drucker_y)
        ' After this step drucker_y is 504. Each of the four sections below draws its heading at
        ' this same y, and each places its drawing around the fixed y of 540 rather than below the
        ' one before.
        drucker_y = drucker_y + 3 * drucker_x1

#Region "Sketch"
        ' The heading goes at the current drucker_y, just below the inputs. The sketch itself
        ' is placed around y_verschieben.
        If Picture_Ausgabe_Uebersicht.Visible = True Then
            ' The heading names the side chosen with the two side radio buttons. With neither
            ' checked, no heading is drawn, and inside the loop both drawing blocks are skipped
            ' while the corner values still advance.
            If Radio_rechte_Seite.Checked Then
                e.Graphics.DrawString("Übersichts-Skizze der Gaubenbacke (rechte Seite):", fette_Schrift, Brushes.Black, x1, drucker_y)
            End If

            If Radio_linke_Seite.Checked Then
                e.Graphics.DrawString("Übersichts-Skizze der Gaubenbacke (linke Seite):", fette_Schrift, Brushes.Black, x1, drucker_y)
            End If
            ' Sines, cosines and tangents of the two pitches, with degrees turned into radians.
            ' NGAUB feeds the alpha values for the upper side, and NDACH feeds the beta values for
            ' the lower side. Math returns Double, and storing in Single keeps about seven
            ' significant digits, which is ample for the rounding grids used in the labels.
            Dim s_alpha, s_beta As Single
            Dim c_alpha, c_beta As Single
            Dim t_alpha, t_beta As Single
            s_alpha = Sin(NGAUB * PI / 180)
            c_alpha = Cos(NGAUB * PI / 180)
            t_alpha = Tan(NGAUB * PI / 180)
            s_beta = Sin(NDACH * PI / 180)
            c_beta = Cos(NDACH * PI / 180)
            t_beta = Tan(NDACH * PI / 180)

            ' These extents are in drawing units, before scaling. Skalierungsfaktor is applied
            ' only when each point is turned into a page position.
            Dim Skizz_skalierte_x_laenge As Single
            Dim Skizz_skalierte_y_laenge As Single
            Dim yb As Single
            ' Horizontal extent of the cheek: the lower side projected onto the horizontal.
            ' Example: LDACH 300 at NDACH 30 gives 259.8. The strip count and all widths below
            ' are based on this, not on LDACH itself.
            Skizz_skalierte_x_laenge = c_beta * LDACH
            ' Height of the cheek's bounding box, depending on the signs of both angles. A
            ' negative Gaube pitch adds the part of the upper side that rises above the front
            ' corner. Combinations not listed leave yb at 0. In that case the height factor is
            ' a Single division by zero, which gives infinity rather than an error, so the
            ' width factor is used.
            If NGAUB >= 0 And NDACH >= 0 Then
                yb = LDACH * s_beta
            End If
            If NGAUB < 0 And NDACH > 0 Then
                yb = LDACH * s_beta + LGAUB * s_alpha * -1
            End If
            If NGAUB <= 0 And NDACH <= 0 Then
                yb = LGAUB * s_alpha * -1
            End If
            ' This height is used only for the vertical fit factor further down.
            Skizz_skalierte_y_laenge = yb
            Dim anzahl_scharen As Single
            Dim Breitenrest_Eckfalz As Single
            ' Strip count across the horizontal extent. After the first strip, the rest of the
            ' width is divided by DeckBREITE. Adding 0.99 before Int rounds the quotient up
            ' unless its fraction is 0.01 or less, and the final +1 counts the first strip.
            ' Example: extent 250, DeckBREITE1 40, DeckBREITE 50 gives (250 - 40) / 50 = 4.2,
            ' then Int(5.19) = 5, so 6 strips. The same formula appears in all four sections,
            ' and the copies must stay alike so the sketches and the table count the same
            ' strips.
            anzahl_scharen = Int((Skizz_skalierte_x_laenge - DeckBREITE1) / DeckBREITE + 0.99) + 1
            ' Width left for the last strip after the first strip and the full middle strips.
            ' With the numbers above it is 250 - 40 - 4 * 50 = 10. It normally lies between 0
            ' and DeckBREITE. When the quotient's fraction was 0.01 or less it can slightly
            ' exceed DeckBREITE: an extent of 240.25 gives a quotient of 4.005, so 5 strips
            ' and a remainder of 50.25.
            Breitenrest_Eckfalz = Skizz_skalierte_x_laenge - DeckBREITE1 - (anzahl_scharen - 2) * DeckBREITE
            ' When the count is 1, the single strip spans the whole extent. With DeckBREITE1 40
            ' and DeckBREITE 50, an extent of 30 gives (30 - 40) / 50 + 0.99 = 0.79, so Int is 0
            ' and there is one strip of 30. An extent of 60 gives 1.39, so two strips with a
            ' remainder of 20. If the extent falls short of DeckBREITE1 by more than 0.99 *
            ' DeckBREITE, Int turns negative, the count is 0 or less, and the loop below does not
            ' run.
            If anzahl_scharen = 1 Then Breitenrest_Eckfalz = Skizz_skalierte_x_laenge

            Dim y_faktor As Single
            Dim x_faktor As Single
            Dim Skalierungsfaktor As Single
            Dim skizz_y_fenster As Integer
            Dim skizz_x_fenster As Integer
            Dim x_verschieben As Single
            Dim y_verschieben As Single
            Dim skizzenfaktor As Integer
            ' The overview starts at the left text margin x1, which is 90.
            x_verschieben = x1
            ' 540 places the sketch below the input block.
            y_verschieben = 540
            ' These factors would make the cheek fill the printer box of Skizz_X_Drucker by
            ' Skizz_Y_Drucker. Example: a box 600 wide and an extent of 259.8 give an x factor of
            ' about 2.31. The / operator divides in floating point, so an extent of 0 yields
            ' infinity here instead of raising an error.
            x_faktor = Skizz_X_Drucker / Skizz_skalierte_x_laenge
            y_faktor = Skizz_Y_Drucker / Skizz_skalierte_y_laenge
            ' The smaller factor is taken so the sketch fits the printer box in both
            ' directions.
            If x_faktor < y_faktor Then
                Skalierungsfaktor = x_faktor
            Else
                Skalierungsfaktor = y_faktor
            End If

            ' skizz_x_fenster and skizz_y_fenster are Integer, so the computed origin is
            ' rounded to a whole unit when assigned.
            skizz_x_fenster = Skizz_X_Drucker / 2 - Skizz_skalierte_x_laenge * Skalierungsfaktor / 2 + x_verschieben
            ' The sketch is centred in the box and then moved by the 540 shift. Example: with a
            ' box 200 high, a height of 150 and a factor of 1, the origin is 100 - 75 + 540 = 565.
            skizz_y_fenster = Skizz_Y_Drucker / 2 - Skizz_skalierte_y_laenge * Skalierungsfaktor / 2 + y_verschieben
            ' A negative Gaube pitch lifts the upper side above the front corner. The origin
            ' moves down by that rise, scaled, so the top of the sketch stays inside the box.
            If NGAUB < 0 Then
                skizz_y_fenster = Skizz_Y_Drucker / 2 - Skizz_skalierte_y_laenge * Skalierungsfaktor / 2 + y_verschieben + LGAUB * s_alpha * -1 * Skalierungsfaktor
            End If
            ' Corner variables of the current strip. (x_r, ycr) is the front top corner and (x_l,
            ' ycl) the front bottom corner. xo and yo hold x coordinates, while xu and yu hold y
            ' coordinates, so the rear top corner is (xo, xu) and the rear bottom corner is (yo,
            ' yu). Every DrawLine below pairs them this way.
            Dim ycl As Single
            Dim ycr As Single
            Dim yo As Single
            Dim yu As Single
            Dim x_l As Single
            Dim x_r As Single
            Dim xo As Single
            Dim xu As Single
            ' The first front seam runs at x 0 from y = LGAUB * sin(NGAUB) to y = LDACH *
            ' sin(NDACH). Example: LGAUB 200 at 15 degrees gives 51.8, and LDACH 300 at 30 degrees
            ' gives 150. The seam is then 98.2 long, and that is the number on the first rotated
            ' label.
            x_r = 0
            ycr = LGAUB * s_alpha
            x_l = 0
            ycl = LDACH * s_beta
            xo = 0
            xu = 0
            yo = 0
            yu = 0
            ' anzahl_scharen is a Single, but it holds a whole number produced by Int. The Integer
            ' loop therefore runs exactly that many times and numbers the strips from 1 for their
            ' labels.
            For skizzenfaktor = 1 To anzahl_scharen
                Dim breite_x_aB As Single
                Dim breite_y_aB As Single
                Dim z_x_M As Single
                Dim z_y_M As Single
                ' ScharBreite is not declared in this routine, so it is shared with the rest of
                ' the form. Every section sets it at the top of each pass before using it. In the
                ' overview it is the full pitch, with no expansion gap taken off.
                If skizzenfaktor = 1 Then
                    ScharBreite = DeckBREITE1
                Else
                    ScharBreite = DeckBREITE
                End If
                ' With only one strip, this test also matches on the first pass and replaces
                ' DeckBREITE1 with the whole extent.
                If skizzenfaktor = anzahl_scharen Then
                    ScharBreite = Breitenrest_Eckfalz
                End If

                ' Across one strip, the upper edge falls by width * tan(NGAUB) and the lower
                ' edge by width * tan(NDACH). Example: width 50 at 15 degrees gives 13.4. xo
                ' and yo both start at 0 and grow by the same width, so they stay equal.
                breite_x_aB = ScharBreite * t_alpha
                breite_y_aB = ScharBreite * t_beta
                ' The rear seam lies one strip width to the right. Its y values are the front
                ' heights changed by the two edge steps, so the top and bottom of each strip
                ' follow the slanted edges. Example: ycr 51.8 and a width of 50 at 15 degrees give
                ' xu = 51.8 - 13.4 = 38.4.
                xo = xo + ScharBreite
                xu = ycr - breite_x_aB
                yo = yo + ScharBreite
                yu = ycl - breite_y_aB
                ' Label point for the strip number: the average of the midpoints of the
                ' strip's front and rear seams.
                z_x_M = (x_l - (x_l - x_r) / 2 + (yo - (yo - xo) / 2)) / 2
                z_y_M = (ycl - (ycl - ycr) / 2 + (yu - (yu - xu) / 2)) / 2

                ' Only the block for the checked side draws anything; the corner values computed
                ' above are shared by both sides.
                If Radio_rechte_Seite.Checked Then
                    schwarzeLinie.Width = 2
                    ' Right side: the upper and lower edge pieces of this strip are drawn
                    ' thick. The front seam is thick only for the first strip, which draws the
                    ' cheek's front edge. The rear seam is always thin.
                    e.Graphics.DrawLine(schwarzeLinie, x_r * Skalierungsfaktor + skizz_x_fenster, ycr * Skalierungsfaktor + skizz_y_fenster, xo * Skalierungsfaktor + skizz_x_fenster, xu * Skalierungsfaktor + skizz_y_fenster)
                    e.Graphics.DrawLine(schwarzeLinie, x_l * Skalierungsfaktor + skizz_x_fenster, ycl * Skalierungsfaktor + skizz_y_fenster, yo * Skalierungsfaktor + skizz_x_fenster, yu * Skalierungsfaktor + skizz_y_fenster)
                    If skizzenfaktor = 1 Then
                        schwarzeLinie.Width = 2
                    Else
                        schwarzeLinie.Width = 1
                    End If
                    e.Graphics.DrawLine(schwarzeLinie, x_r * Skalierungsfaktor + skizz_x_fenster, ycr * Skalierungsfaktor + skizz_y_fenster, x_l * Skalierungsfaktor + skizz_x_fenster, ycl * Skalierungsfaktor + skizz_y_fenster)
                    schwarzeLinie.Width = 1
                    e.Graphics.DrawLine(schwarzeLinie, xo * Skalierungsfaktor + skizz_x_fenster, xu * Skalierungsfaktor + skizz_y_fenster, yo * Skalierungsfaktor + skizz_x_fenster, yu * Skalierungsfaktor + skizz_y_fenster)
                    ' The strip number is passed as an Integer and converted to text implicitly.
                    ' The -5 and -10 shift the text's top-left corner so the number sits roughly
                    ' centred on the label point.
                    e.Graphics.DrawString(skizzenfaktor, fette_Schrift, Brushes.Black, z_x_M * Skalierungsfaktor + skizz_x_fenster - 5, z_y_M * Skalierungsfaktor + skizz_y_fenster - 10)
                    'Maße zeichnen
                    e.Graphics.RotateTransform(270)
                    ' After the 270 degree turn, a point passed as (u, v) lands on the page at
                    ' (v, -u), and text runs bottom to top. That is why the wanted page y goes
                    ' in negated as the first coordinate and the page x as the second. All
                    ' rotated labels in this routine follow this rule.
                    e.Graphics.DrawString(Str(Int((ycl - ycr) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, ((ycl - (ycl - ycr) / 3) * Skalierungsfaktor + skizz_y_fenster) * -1, x_l * Skalierungsfaktor + skizz_x_fenster + 2)
                    ' The 90 adds to the earlier 270 to make a full turn, which puts the
                    ' transform back for the following lines. Every 270 must be matched by a
                    ' 90 on every path. An Exit For placed between the two would leave
                    ' everything after it drawn rotated, which is why the narrow-strip exits
                    ' come before the turn.
                    e.Graphics.RotateTransform(90)
                End If

                ' The left side draws the same four lines, label and dimension as the right side,
                ' mirrored.
                If Radio_linke_Seite.Checked Then
                    schwarzeLinie.Width = 2
                    ' Left side mirrors x within the horizontal extent. y values are
                    ' unchanged.
                    e.Graphics.DrawLine(schwarzeLinie, (Skizz_skalierte_x_laenge - x_r) * Skalierungsfaktor + skizz_x_fenster, ycr * Skalierungsfaktor + skizz_y_fenster, (Skizz_skalierte_x_laenge - xo) * Skalierungsfaktor + skizz_x_fenster, xu * Skalierungsfaktor + skizz_y_fenster)
                    e.Graphics.DrawLine(schwarzeLinie, (Skizz_skalierte_x_laenge - x_l) * Skalierungsfaktor + skizz_x_fenster, ycl * Skalierungsfaktor + skizz_y_fenster, (Skizz_skalierte_x_laenge - yo) * Skalierungsfaktor + skizz_x_fenster, yu * Skalierungsfaktor + skizz_y_fenster)
                    If skizzenfaktor = 1 Then
                        schwarzeLinie.Width = 2
                    Else
                        schwarzeLinie.Width = 1
                    End If
                    e.Graphics.DrawLine(schwarzeLinie, (Skizz_skalierte_x_laenge - x_r) * Skalierungsfaktor + skizz_x_fenster, ycr * Skalierungsfaktor + skizz_y_fenster, (Skizz_skalierte_x_laenge - x_l) * Skalierungsfaktor + skizz_x_fenster, ycl * Skalierungsfaktor + skizz_y_fenster)
                    schwarzeLinie.Width = 1
                    e.Graphics.DrawLine(schwarzeLinie, (Skizz_skalierte_x_laenge - xo) * Skalierungsfaktor + skizz_x_fenster, xu * Skalierungsfaktor + skizz_y_fenster, (Skizz_skalierte_x_laenge - yo) * Skalierungsfaktor + skizz_x_fenster, yu * Skalierungsfaktor + skizz_y_fenster)
                    ' The label point is mirrored as well, so each number stays inside its
                    ' mirrored strip.
                    e.Graphics.DrawString(skizzenfaktor, fette_Schrift, Brushes.Black, (Skizz_skalierte_x_laenge - z_x_M) * Skalierungsfaktor + skizz_x_fenster - 5, z_y_M * Skalierungsfaktor + skizz_y_fenster - 10)
                    'Maße zeichnen
                    e.Graphics.RotateTransform(270)
                    ' This is the same front length label as on the right side. The x offset of
                    ' -16 instead of +2 puts the text on the outer side of the mirrored front
                    ' seam, which is now the right-hand edge.
                    e.Graphics.DrawString(Str(Int((ycl - ycr) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, ((ycl + -(ycl - ycr) / 3) * Skalierungsfaktor + skizz_y_fenster) * -1, (Skizz_skalierte_x_laenge - x_l) * Skalierungsfaktor + skizz_x_fenster - 16)
                    e.Graphics.RotateTransform(90)
                End If

                ' In the overview the next strip starts exactly where this one ended, with no
                ' expansion gap, so the strips together cover the whole cheek outline.
                x_r = xo
                ycr = xu
                x_l = yo
                ycl = yu
            Next
        End If
#End Region

#Region "Deckflaechen"
        ' The cover-area section uses the same strip count as the overview. Each strip is drawn as
        ' a separate piece, with its cover width reduced by the expansion gap and with red
        ' dimension labels.
        If Picture_Ausgabe_Deckflaeche.Visible = True Then
            If Radio_rechte_Seite.Checked Then
                e.Graphics.DrawString("Deckflächen der Scharen (rechte Seite, ohne Zugaben):", fette_Schrift, Brushes.Black, x1, drucker_y)
            End If

            If Radio_linke_Seite.Checked Then
                e.Graphics.DrawString("Deckflächen der Scharen (linke Seite, ohne Zugaben):", fette_Schrift, Brushes.Black, x1, drucker_y)
            End If

            ' This is the same trigonometry as in the overview, held in _D copies so that this
            ' block does not rely on the overview having run.
            Dim s_alpha_D, s_beta_D As Single
            Dim c_beta_D As Single
            Dim t_alpha_D, t_beta_D As Single
            s_alpha_D = Sin(NGAUB * PI / 180)
            t_alpha_D = Tan(NGAUB * PI / 180)
            s_beta_D = Sin(NDACH * PI / 180)
            c_beta_D = Cos(NDACH * PI / 180)
            t_beta_D = Tan(NDACH * PI / 180)

            Dim Skizz_skalierte_x_laenge_D As Single
            Dim Skizz_skalierte_y_laenge_D As Single
            Dim yb_D As Single

            ' The extent, strip count and last remainder are recomputed here with the same
            ' formulas, so the numbering matches the overview.
            Skizz_skalierte_x_laenge_D = c_beta_D * LDACH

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
            ' This must stay identical to the count formula in the other three sections.
            anzahl_scharen_D = Int((Skizz_skalierte_x_laenge_D - DeckBREITE1) / DeckBREITE + 0.99) + 1
            Breitenrest_Eckfalz_D = Skizz_skalierte_x_laenge_D - DeckBREITE1 - (anzahl_scharen_D - 2) * DeckBREITE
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

            ' Gap between neighbouring pieces: a third of the band width, scaled by
            ' Deckfl_AzwS_Faktor. Example: a band width of 60 and a factor of 1 give 20.
            AzwS_breite = Bandbreite / 3 * Deckfl_AzwS_Faktor

            ' This drawing starts 70 from the left edge, 20 left of the overview's margin, and is
            ' centred around the same y of 540.
            x_verschieben_D = 70
            y_verschieben_D = 540
            ' Total width of the spread-out drawing: the horizontal extent plus one gap per
            ' strip and one more. It is used for both the fit and the centring, so changing
            ' the per-strip shift without changing this will push strips off the box.
            x_v_Stern_s = Skizz_skalierte_x_laenge_D + (anzahl_scharen_D + 1) * AzwS_breite
            ' Example: an extent of 259.8, 6 strips and a gap of 20 give x_v_Stern_s = 259.8 + 7 *
            ' 20 = 399.8. A box 600 wide then gives an x factor of about 1.5.
            x_faktor_D = Skizz_X_Drucker / x_v_Stern_s
            ' 38 units of the box height are kept free, because the "Nr ..., Br:" labels are
            ' drawn 20 above the highest corner of each strip. As in the overview, the smaller
            ' factor is taken so the drawing fits both directions.
            y_faktor_D = (Skizz_Y_Drucker - 38) / Skizz_skalierte_y_laenge_D
            If x_faktor_D < y_faktor_D Then
                Skalierungsfaktor_D = x_faktor_D
            Else
                Skalierungsfaktor_D = y_faktor_D
            End If
            ' The zoom is applied after fitting, so a value above 1 can push the drawing
            ' beyond the box. Centring below uses the zoomed size, so the drawing stays
            ' centred on the box centre.
            Skalierungsfaktor_D = Skalierungsfaktor_D * PR_Deckfl_Zoom_Faktor
            ' Centring uses the spread-out width, so the widened drawing sits in the middle of the
            ' box before the manual shifts are added.
            skizz_x_fenster_D = Skizz_X_Drucker / 2 - x_v_Stern_s * Skalierungsfaktor_D / 2 + x_verschieben_D
            skizz_y_fenster_D = Skizz_Y_Drucker / 2 - Skizz_skalierte_y_laenge_D * Skalierungsfaktor_D / 2 + y_verschieben_D
            If NGAUB < 0 Then
                skizz_y_fenster_D = Skizz_Y_Drucker / 2 - Skizz_skalierte_y_laenge_D * Skalierungsfaktor_D / 2 + y_verschieben_D + LGAUB * s_alpha_D * -1 * Skalierungsfaktor_D
            End If

            'Additive Korrektur
            skizz_x_fenster_D = skizz_x_fenster_D + Deckfl_Schiebewert_horizontal * Skizz_X_Drucker / Skizz_X_Monitor
            ' The horizontal and vertical shifts set on screen are in monitor units. Scaling
            ' by the printer-to-monitor ratio keeps the same relative move on paper. Example:
            ' shift 20 with Skizz_X_Drucker 600 and Skizz_X_Monitor 400 moves the print by 30.
            skizz_y_fenster_D = skizz_y_fenster_D + Deckfl_Schiebewert_vertikal * Skizz_Y_Drucker / Skizz_Y_Monitor

            ' The corner variables follow the overview's pattern: (x_r_D, ycr_D) is front top,
            ' (x_l_D, ycl_D) front bottom, (xo_D, xu_D) rear top and (yo_D, yu_D) rear bottom,
            ' with xu_D and yu_D holding y values. Unlike the overview, the front heights come
            ' from Laenge_Rest_D and are not carried over from the previous strip.
            Dim ycl_D As Single
            Dim ycr_D As Single
            Dim yo_D As Single
            Dim yu_D As Single
            Dim x_l_D As Single
            Dim x_r_D As Single
            Dim xo_D As Single
            Dim xu_D As Single
            Dim Laenge_Rest_D As Single
            ' Extra vertical shift in page units for the "oben" and "unten" layouts. It starts at
            ' 0 and grows from strip to strip.
            Dim y_aussen As Single

            ' Page positions of the four corners after scaling, centring, the per-strip gap and
            ' y_aussen have been applied. All lines and labels in this section use these values.
            Dim ycl_D_aussen As Single
            Dim ycr_D_aussen As Single
            Dim yo_D_aussen As Single
            Dim yu_D_aussen As Single
            Dim x_l_D_aussen As Single
            Dim x_r_D_aussen As Single
            Dim xo_D_aussen As Single
            Dim xu_D_aussen As Single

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

            ' One pass per strip. The only early end is the note for a narrow last strip.
            For skizzenfaktor_D = 1 To anzahl_scharen_D
                ' The cover width is the pitch less the expansion gap. Example: DeckBREITE 50 and
                ' a Dehnungsabstand of 0.5 give 49.5.
                If skizzenfaktor_D = 1 Then
                    ScharBreite = DeckBREITE1 - Dehnungsabstand
                Else
                    ScharBreite = DeckBREITE - Dehnungsabstand
                End If
                ' For the last strip, the remainder less the gap is used. Example: a remainder of
                ' 10 with a gap of 0.5 gives 9.5.
                If skizzenfaktor_D = anzahl_scharen_D Then
                    ScharBreite = Breitenrest_Eckfalz_D - Dehnungsabstand
                    ' The narrow-strip check uses 8 for cm and 80 for mm, which is the same
                    ' length. Any other Einheit value skips the check, so the strip is always
                    ' drawn. Only the last strip is checked, and only when
                    ' schmale_Endschar_ausgeben is "nein" is it replaced by the note.
                    If Einheit = " cm" And ScharBreite < 8 Then
                        If schmale_Endschar_ausgeben = "nein" Then
                            ' The note gives the strip number and its width cut to one decimal by
                            ' Int(x * 10) / 10, so 9.57 prints as 9.5, and it suggests adding this
                            ' width to the previous strip. It is placed 15 above y_verschieben_D,
                            ' at y 525.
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
                ' The rear corners are found as in the overview: x advances by the cover width,
                ' and the y values step away from the start heights by the width times each
                ' tangent.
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
                    If Deckfl_Schema_Ausrichtung = "mittig" Then
                        y_aussen = 0
                    End If
                    If Deckfl_Schema_Ausrichtung = "oben" Then
                        ' With "oben", each pass adds this strip's scaled upper-edge step, so
                        ' later strips move further down the page. This works against the start
                        ' height ycr_D, which changes by one pitch times tan(NGAUB) per strip.
                        ' "unten" does the same with the lower-edge step.
                        y_aussen = y_aussen + breite_x_aB_D * Skalierungsfaktor_D
                    End If
                    If Deckfl_Schema_Ausrichtung = "unten" Then
                        y_aussen = y_aussen + breite_y_aB_D * Skalierungsfaktor_D
                    End If

                End If
                ' The right-side block computes page positions, draws the piece and writes its
                ' labels.
                If Radio_rechte_Seite.Checked Then
                    ' Each strip is pushed right by its number times AzwS_breite (z_x_M_S_V)
                    ' so that the strips print apart with gaps. x_v_Stern_s already counts
                    ' (strips + 1) of these gaps, so the spread-out drawing still fits the
                    ' box.
                    x_r_D_aussen = x_r_D * Skalierungsfaktor_D + skizz_x_fenster_D + z_x_M_S_V
                    ' xu_D and yu_D are y values, so they take the y origin skizz_y_fenster_D and
                    ' y_aussen, just like ycr_D and ycl_D.
                    ycr_D_aussen = ycr_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                    x_l_D_aussen = x_l_D * Skalierungsfaktor_D + skizz_x_fenster_D + z_x_M_S_V
                    ycl_D_aussen = ycl_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                    xo_D_aussen = xo_D * Skalierungsfaktor_D + skizz_x_fenster_D + z_x_M_S_V
                    xu_D_aussen = xu_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                    yo_D_aussen = yo_D * Skalierungsfaktor_D + skizz_x_fenster_D + z_x_M_S_V
                    yu_D_aussen = yu_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen

                    ' Zeichnung des Ausgabeblattes
                    schwarzeLinie.Width = 2
                    ' Thick outline of the cover piece, drawn in this order: front seam, upper
                    ' edge, lower edge, rear seam.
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
                        ' With both angles positive, thin legs turn each slanted end into a
                        ' right-angled step. At the upper end there is a vertical leg at the front
                        ' seam and a horizontal leg at the rear-top height; at the lower end, a
                        ' horizontal leg at the front-bottom height and a vertical leg at the rear
                        ' seam. The red drop values are printed beside these legs.
                        e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, x_r_D_aussen, xu_D_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, xu_D_aussen, xo_D_aussen, xu_D_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, ycl_D_aussen, yo_D_aussen, ycl_D_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, ycl_D_aussen, yo_D_aussen, yu_D_aussen)
                    End If
                    ' With NGAUB at 0 the upper edge is level, so only the lower end gets its two
                    ' legs.
                    If NGAUB = 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, ycl_D_aussen, yo_D_aussen, ycl_D_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, ycl_D_aussen, yo_D_aussen, yu_D_aussen)
                    End If
                    ' With a negative Gaube pitch, the upper legs hang from the rear corner: a
                    ' vertical leg at xo and a horizontal leg at the front-top height. The lower
                    ' legs are drawn as in the positive case.
                    If NGAUB < 0 And NDACH > 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, xo_D_aussen, ycr_D_aussen, xo_D_aussen, xu_D_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, xo_D_aussen, ycr_D_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, ycl_D_aussen, yo_D_aussen, ycl_D_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, ycl_D_aussen, yo_D_aussen, yu_D_aussen)
                    End If
                    ' With NDACH at 0 the lower edge is level, so only the upper legs are drawn,
                    ' as in the negative-pitch case.
                    If NDACH = 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, xo_D_aussen, ycr_D_aussen, xo_D_aussen, xu_D_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, xo_D_aussen, ycr_D_aussen)
                    End If
                    ' With both angles negative, the upper legs are drawn as for a negative Gaube
                    ' pitch. The lower legs sit at the front: a horizontal leg at the rear-bottom
                    ' height and a vertical leg at x_l.
                    If NGAUB < 0 And NDACH < 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, xo_D_aussen, ycr_D_aussen, xo_D_aussen, xu_D_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_D_aussen, ycr_D_aussen, xo_D_aussen, ycr_D_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_D_aussen, yu_D_aussen, x_l_D_aussen, yu_D_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_l_D_aussen, yu_D_aussen, x_l_D_aussen, ycl_D_aussen)
                    End If
                    ' The number label goes 20 above the higher of the two upper corners. With
                    ' NGAUB above 0 that is the rear corner (xu), otherwise the front corner
                    ' (ycr).
                    If NGAUB > 0 Then
                        ' Label text: the strip number and the cover width on the Rund_fak grid.
                        ' Str adds a leading space, so the result reads like "Nr 2, Br: 49.5".
                        e.Graphics.DrawString("Nr" & Str(skizzenfaktor_D) & ", Br:" & Str(Int(ScharBreite * Rund_fak + 0.5) / Rund_fak), fett_Schrift, Brushes.Black, x_r_D_aussen, xu_D_aussen - 20)
                    Else
                        e.Graphics.DrawString("Nr" & Str(skizzenfaktor_D) & ", Br:" & Str(Int(ScharBreite * Rund_fak + 0.5) / Rund_fak), fett_Schrift, Brushes.Black, x_r_D_aussen, ycr_D_aussen - 20)
                    End If

                    ' Printed lengths of the front and rear seams after scaling. They decide the
                    ' label spacing and whether the unit is shown, not the numbers printed.
                    Laenge_y_fert_D = ycl_D_aussen - ycr_D_aussen
                    Laenge_x_fert_D = yu_D_aussen - xu_D_aussen
                    ' The threshold is in printed units after scaling. Rear lengths shorter
                    ' than 60 on paper are labelled without the unit so the text fits beside
                    ' the seam.
                    If Laenge_x_fert_D < 60 Then
                        Masseinheit_D = ""
                    Else
                        Masseinheit_D = Einheit
                    End If
                    ' The rotated labels start here. The matching 90-degree turn comes after the
                    ' "gr" and "kl" marks at the end of this block.
                    e.Graphics.RotateTransform(270)

                    ' The four offsets are not declared in this routine. They are set to 0 for
                    ' every strip, so only the spacing rules of the case that applies to this
                    ' strip can move a label.
                    ykorr_L_vorn = 0
                    ykorr_Diff_ob = 0
                    ykorr_L_hint = 0
                    ykorr_Diff_unt = 0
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
                        ' If the printed rear seam is shorter than 10, its length label moves down
                        ' the page by the shortfall. Example: a rear seam of 7 gives a move of 3.
                        If yu_D_aussen - xu_D_aussen < 10 Then
                            ykorr_L_hint = 10 - (yu_D_aussen - xu_D_aussen)
                        End If
                        ' TestWert here is the room between the lower drop label and the rear
                        ' length label. Under 35, the lower drop label moves by the shortfall.
                        ' ykorr_Diff_unt is still 0 at this point after the reset, so the first
                        ' term is simply ycl_D_aussen.
                        TestWert = ycl_D_aussen + ykorr_Diff_unt - (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint)
                        If TestWert < 35 Then
                            ykorr_Diff_unt = 35 - TestWert
                        End If
                        ' Front length label: it starts one quarter of the seam above the lower
                        ' end, plus any offset, and sits 12 left of the front seam.
                        e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen - 12)
                        ' The last strip gets no rear length label. Its remaining labels are
                        ' still drawn.
                        If skizzenfaktor_D <> anzahl_scharen_D Then
                            e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen + 2)
                        End If
                        ' Upper drop label: the width times tan(NGAUB). It starts 4 below the
                        ' front top corner, plus any offset, on the outer side of the front seam.
                        e.Graphics.DrawString(Str(Int(breite_x_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycr_D_aussen + 4 + ykorr_Diff_ob) * -1, x_r_D_aussen - 12)
                        ' Lower drop label: the width times tan(NDACH). It starts at the
                        ' front-bottom height, plus any offset, just right of the rear seam.
                        e.Graphics.DrawString(Str(Int(breite_y_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_D_aussen + ykorr_Diff_unt) * -1, yo_D_aussen + 2)
                    End If
                    ' With a level upper edge there is no upper drop label. The front length label
                    ' moves when the printed front seam is shorter than 35, and the lower labels
                    ' follow the same rules as in the case above.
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
                        e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen - 12)
                        If skizzenfaktor_D <> anzahl_scharen_D Then
                            e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen + 2)
                        End If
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
                        ' TestWert is the room between the upper rise label and the rear length
                        ' label. Under 28, the rear length label moves by the shortfall.
                        TestWert = yu_D_aussen - Laenge_x_fert_D / 4 - (xu_D_aussen + ykorr_Diff_ob)
                        If TestWert < 28 Then
                            ykorr_L_hint = 28 - TestWert
                        End If
                        ' TestWert is the room between the rear length label and the lower drop
                        ' label. Under 28, the lower drop label moves by the shortfall.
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
                        ' The last strip, which has no rear length label, gets its lower drop
                        ' label beside the rear seam, 30 below the upper rise label. Every other
                        ' strip keeps it at the front-bottom height.
                        If skizzenfaktor_D <> anzahl_scharen_D Then
                            e.Graphics.DrawString(Str(Int(breite_y_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_D_aussen + ykorr_Diff_unt) * -1, yo_D_aussen + 2)
                        Else
                            e.Graphics.DrawString(Str(Int(breite_y_aB_D * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_D_aussen + ykorr_Diff_ob + 30) * -1, xo_D_aussen + 2)
                        End If
                    End If
                    ' Negative Gaube pitch with a level lower edge: there is no lower drop label,
                    ' and the other three labels follow the negative-pitch spacing.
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
                        e.Graphics.DrawString(Str(Int(x_M_V_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (ycl_D_aussen - Laenge_y_fert_D / 4 + ykorr_L_vorn) * -1, x_r_D_aussen - 12)
                        If skizzenfaktor_D <> anzahl_scharen_D Then
                            e.Graphics.DrawString(Str(Int(x_M_H_M * Rund_fak + 0.5) / Rund_fak) & Masseinheit_D, Drucker_Schrift, Brushes.Red, (yu_D_aussen - Laenge_x_fert_D / 4 + ykorr_L_hint) * -1, yo_D_aussen + 2)
                        End If
                        e.Graphics.DrawString(Str(Int((breite_x_aB_D * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_D_aussen + ykorr_Diff_ob) * -1, xo_D_aussen + 2)
                    End If
                    ' With both angles negative the lower end rises too. Its label shows the
                    ' magnitude, starts 3 below the rear-bottom height, and sits left of the front
                    ' seam.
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
                        ' TestWert is the room between the lower rise label and the front length
                        ' label. Under 28, the lower label moves by the shortfall.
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
                            ' "gr" goes 16 above the middle of the front seam and 2 inside it.
                            ' "kl" goes 10 below the middle of the rear seam and 15 inside it.
                            ' Both marks therefore sit inside the piece.
                            e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (ycl_D_aussen - (ycl_D_aussen - ycr_D_aussen) / 2 - 16) * -1, x_r_D_aussen + 2)
                            e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (yu_D_aussen - (yu_D_aussen - xu_D_aussen) / 2 + 10) * -1, yo_D_aussen - 15)
                        Else
                            e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (ycl_D_aussen - (ycl_D_aussen - ycr_D_aussen) / 2 - 16) * -1, x_r_D_aussen + 2)
                            e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (yu_D_aussen - (yu_D_aussen - xu_D_aussen) / 2 + 10) * -1, yo_D_aussen - 15)
                        End If
                    End If

                    ' This undoes the 270-degree turn. It sits after all rotated text of this
                    ' strip and is reached on every path through the block.
                    e.Graphics.RotateTransform(90)
                End If

                If Radio_linke_Seite.Checked Then
                    ' Left side is a mirror image: x is taken from x_v_Stern_s backwards, and
                    ' the per-strip shift is subtracted. y values are the same as for the
                    ' right side. The labels below sit on the other side of each seam, hence
                    ' the changed x offsets.
                    x_r_D_aussen = (x_v_Stern_s - x_r_D) * Skalierungsfaktor_D + skizz_x_fenster_D - z_x_M_S_V
                    ' In the mirror, the y values are taken unchanged from the right side.
                    ycr_D_aussen = ycr_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                    x_l_D_aussen = (x_v_Stern_s - x_l_D) * Skalierungsfaktor_D + skizz_x_fenster_D - z_x_M_S_V
                    ycl_D_aussen = ycl_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                    xo_D_aussen = (x_v_Stern_s - xo_D) * Skalierungsfaktor_D + skizz_x_fenster_D - z_x_M_S_V
                    xu_D_aussen = xu_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen
                    yo_D_aussen = (x_v_Stern_s - yo_D) * Skalierungsfaktor_D + skizz_x_fenster_D - z_x_M_S_V
                    yu_D_aussen = yu_D * Skalierungsfaktor_D + skizz_y_fenster_D + y_aussen

                    ' Zeichnung des Ausgabeblattes
                    schwarzeLinie.Width = 2
                    ' The thick outline and the thin legs are the same as on the right side, drawn
                    ' through the mirrored x positions.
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
                        ' In the mirror, the rear corner xo_D_aussen is the leftmost of the upper
                        ' corners, so the label starts there.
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
                        ' On the left side, the offsets +2 and -13 replace -12 and +2. Each label
                        ' then sits on the outer side of its mirrored seam: the front seam is now
                        ' the right edge and the rear seam the left edge.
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
                        ' Both angles negative on the left side: the lower rise label goes just
                        ' right of the mirrored front seam, at x_r_D_aussen + 2.
                        e.Graphics.DrawString(Str(Int((breite_y_aB_D * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Red, (yu_D_aussen + 3 + ykorr_Diff_unt) * -1, x_r_D_aussen + 2)
                    End If
                    If skizzenfaktor_D = 2 Or skizzenfaktor_D = 3 Then
                        If FALZRICHTUNG = "nach vorn" Then
                            ' The mirrored marks go 17 left of the front seam and 4 right of the
                            ' rear seam, which keeps them inside the mirrored piece.
                            e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (ycl_D_aussen - (ycl_D_aussen - ycr_D_aussen) / 2 - 16) * -1, x_r_D_aussen - 17)
                            e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (yu_D_aussen - (yu_D_aussen - xu_D_aussen) / 2 + 10) * -1, yo_D_aussen + 4)
                        Else
                            e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (ycl_D_aussen - (ycl_D_aussen - ycr_D_aussen) / 2 - 16) * -1, x_r_D_aussen - 17)
                            e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (yu_D_aussen - (yu_D_aussen - xu_D_aussen) / 2 + 10) * -1, yo_D_aussen + 4)
                        End If
                    End If
                    ' This undoes the 270-degree turn for the left side.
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

                ycr_D = Laenge_Rest_D * t_alpha_D
                ycl_D = Laenge_Rest_D * t_beta_D

                ' The next strip starts Dehnungsabstand past this strip's end. That gap is the
                ' expansion space in the seam: each strip's cover area is its pitch minus
                ' Dehnungsabstand, as set at the top of the loop.
                x_r_D = xo_D + Dehnungsabstand
                x_l_D = yo_D + Dehnungsabstand

            Next
        End If
#End Region

#Region "Zuschnitt"
        ' The cut section uses the same strips as the cover section. Each strip is drawn twice: a
        ' thin cover outline inside, and a thick cut outline that adds the allowances and
        ' upstands.
        If Picture_Ausgabe_Zuschnitt.Visible = True Then
            If Radio_rechte_Seite.Checked Then
                e.Graphics.DrawString("Zuschnitt der Scharen (rechte Seite, incl. aller Zugaben):", fette_Schrift, Brushes.Black, x1, drucker_y)
            End If

            If Radio_linke_Seite.Checked Then
                e.Graphics.DrawString("Zuschnitt der Scharen (linke Seite, incl. aller Zugaben):", fette_Schrift, Brushes.Black, x1, drucker_y)
            End If

            ' The same trigonometry again, in _Z copies for this block.
            Dim s_alpha_Z, s_beta_Z As Single
            Dim c_alpha_Z, c_beta_Z As Single
            Dim t_alpha_Z, t_beta_Z As Single
            s_alpha_Z = Sin(NGAUB * PI / 180)
            c_alpha_Z = Cos(NGAUB * PI / 180)
            t_alpha_Z = Tan(NGAUB * PI / 180)
            s_beta_Z = Sin(NDACH * PI / 180)
            c_beta_Z = Cos(NDACH * PI / 180)
            t_beta_Z = Tan(NDACH * PI / 180)

            Dim Skizz_skalierte_x_laenge_Z As Single
            Dim Skizz_skalierte_y_laenge_Z As Single

            Dim yb_Z As Single
            ' The extent, strip count and remainder are recomputed with the same formulas as in
            ' the other three sections.
            Skizz_skalierte_x_laenge_Z = c_beta_Z * LDACH
            If NGAUB >= 0 And NDACH >= 0 Then
                yb_Z = LDACH * s_beta_Z
            End If
            If NGAUB < 0 And NDACH > 0 Then
                yb_Z = LDACH * s_beta_Z + LGAUB * s_alpha_Z * -1
            End If
            If NGAUB <= 0 And NDACH <= 0 Then
                yb_Z = LGAUB * s_alpha_Z * -1
            End If

            Skizz_skalierte_y_laenge_Z = yb_Z
            Dim anzahl_scharen_Z As Single
            Dim Breitenrest_Eckfalz_Z As Single
            anzahl_scharen_Z = Int((Skizz_skalierte_x_laenge_Z - DeckBREITE1) / DeckBREITE + 0.99) + 1
            Breitenrest_Eckfalz_Z = Skizz_skalierte_x_laenge_Z - DeckBREITE1 - (anzahl_scharen_Z - 2) * DeckBREITE
            If anzahl_scharen_Z = 1 Then Breitenrest_Eckfalz_Z = Skizz_skalierte_x_laenge_Z

            ' AzwS_breite and x_v_Stern_s are declared again here. The earlier ones belong to the
            ' cover-area If block, so the names do not clash. Example gap: a band width of 60, a
            ' factor of 1 and upstands of 3.5 and 2.5 give 20 + 6 = 26.
            Dim AzwS_breite As Single
            Dim x_v_Stern_s As Single
            Dim Skizz_Hoehe_Z As Single
            Dim x_M_V_M As Single
            Dim x_M_H_M As Single
            Dim y_faktor As Single
            Dim x_faktor As Single
            Dim Skalierungsfaktor_Z As Single
            Dim skizz_y_fenster_Z As Integer
            Dim skizz_x_fenster_Z As Integer
            Dim x_verschieben_Z As Single
            Dim y_verschieben_Z As Single
            Dim skizzenfaktor_Z As Integer
            Dim y_H_korr_Z As Single
            Dim x_V_korr_Z As Single

            ' Gap between the spread-out cut pieces. Grossfalz and Kleinfalz are added because
            ' each cut piece is wider than its cover area by both upstands.
            AzwS_breite = Bandbreite / 3 * Zuschn_AzwS_Faktor + Grossfalz + Kleinfalz
            x_verschieben_Z = 70
            y_verschieben_Z = 540
            ' Example: an extent of 259.8, 6 strips and a gap of 26 give a spread-out width of
            ' 259.8 + 7 * 26 = 441.8.
            x_v_Stern_s = Skizz_skalierte_x_laenge_Z + (anzahl_scharen_Z + 1) * AzwS_breite
            ' Sketch height includes 2.5 times the upper and lower allowances as room for the
            ' extended cut outline, so the fit factor is based on this rather than on the bare
            ' cheek height.
            Skizz_Hoehe_Z = Skizz_skalierte_y_laenge_Z + (ZUGABSOB + ZUGABSUNT) * 2.5
            ' Fit and zoom work as in the cover section, but the height includes the allowance
            ' margin. Example: a cheek height of 150 with top and bottom allowances of 5 each
            ' gives 150 + 25 = 175.
            x_faktor = Skizz_X_Drucker / x_v_Stern_s
            y_faktor = (Skizz_Y_Drucker - 38) / Skizz_Hoehe_Z
            If x_faktor < y_faktor Then
                Skalierungsfaktor_Z = x_faktor
            Else
                Skalierungsfaktor_Z = y_faktor
            End If
            Skalierungsfaktor_Z = Skalierungsfaktor_Z * PR_Zuschn_Zoom_Faktor
            skizz_x_fenster_Z = Skizz_X_Drucker / 2 - x_v_Stern_s * Skalierungsfaktor_Z / 2 + x_verschieben_Z
            ' Vertical centring also uses Skizz_Hoehe_Z, so the allowance margin is split evenly
            ' above and below the cut drawing.
            skizz_y_fenster_Z = Skizz_Y_Drucker / 2 - Skizz_Hoehe_Z * Skalierungsfaktor_Z / 2 + y_verschieben_Z
            If NGAUB < 0 Then
                skizz_y_fenster_Z = Skizz_Y_Drucker / 2 - Skizz_Hoehe_Z * Skalierungsfaktor_Z / 2 + y_verschieben_Z + LGAUB * s_alpha_Z * -1 * Skalierungsfaktor_Z
            End If

            ' The manual shifts for this drawing come from the Zuschn values. They are converted
            ' from monitor units to printer units by the same box ratio as in the cover section.
            skizz_x_fenster_Z = skizz_x_fenster_Z + Zuschn_Schiebewert_horizontal * Skizz_X_Drucker / Skizz_X_Monitor
            skizz_y_fenster_Z = skizz_y_fenster_Z + Zuschn_Schiebewert_vertikal * Skizz_Y_Drucker / Skizz_Y_Monitor
            ' Cover corners of the current strip, with the same meaning and the same x/y pairing
            ' as the _D variables.
            Dim ycl_Z As Single
            Dim ycr_Z As Single
            Dim yo_Z As Single
            Dim yu_Z As Single
            Dim x_l_Z As Single
            Dim x_r_Z As Single
            Dim xo_Z As Single
            Dim xu_Z As Single
            Dim Laenge_Rest_Z As Single
            Dim y_aussen_Z As Single

            ' Corners of the cut outline, paired the same way: (x_r_Zug, ycr_Zug) is front top,
            ' (x_l_Zug, ycl_Zug) front bottom, (xo_Zug, xu_Zug) rear top and (yo_Zug, yu_Zug) rear
            ' bottom.
            Dim x_r_Zug As Single
            Dim ycr_Zug As Single
            Dim x_l_Zug As Single
            Dim ycl_Zug As Single
            Dim xo_Zug As Single
            Dim xu_Zug As Single
            Dim yo_Zug As Single
            Dim yu_Zug As Single

            ' Vertical shift of the cut outline at the front-top corner. A line ZUGABSOB
            ' outside the slanted upper edge lies ZUGABSOB / cos(alpha) higher, measured
            ' vertically. Moving the seam ZUGABS1 outward along that edge raises it by ZUGABS1
            ' * tan(alpha), so the two terms are subtracted. Example: alpha 30, ZUGABSOB 5,
            ' ZUGABS1 4 gives 5.774 - 2.309 = 3.465.
            y_H_korr_Z = ZUGABSOB / c_alpha_Z - ZUGABS1 * t_alpha_Z
            ' The same correction for the lower edge. Both edges rise with x, so moving the
            ' seam outward by ZUGABS1 adds to the downward offset ZUGABSUNT / cos(beta).
            ' Example: beta 45, ZUGABSUNT 5, ZUGABS1 4 gives 7.071 + 4 = 11.071. At 90 degrees
            ' the cosine is near zero and these terms become very large.
            x_V_korr_Z = ZUGABSUNT / c_beta_Z + ZUGABS1 * t_beta_Z
            ' As in the cover section, y_aussen_Z starts at 0, and the remaining length starts at
            ' the full extent.
            y_aussen_Z = 0
            Laenge_Rest_Z = Skizz_skalierte_x_laenge_Z

            x_r_Z = 0
            ycr_Z = Laenge_Rest_Z * t_alpha_Z
            x_l_Z = 0
            ycl_Z = Laenge_Rest_Z * t_beta_Z
            xo_Z = 0
            xu_Z = 0
            yo_Z = 0
            yu_Z = 0

            ' Start values for the cut corners. The loop recomputes all eight before they are
            ' drawn.
            x_r_Zug = x_r_Z - ZUGABS1
            ycr_Zug = ycr_Z - y_H_korr_Z
            x_l_Zug = x_l_Z - ZUGABS1
            ycl_Zug = ycl_Z + x_V_korr_Z
            xo_Zug = 0
            xu_Zug = 0
            yo_Zug = 0
            yu_Zug = 0

            Dim x_V_vor_Z As Single
            Dim y_H_vor_Z As Single
            ' Matwert1_Z holds the cut width shown in each strip label. It is declared outside the
            ' loop, so a FALZRICHTUNG text other than the two tested leaves it at its previous
            ' value, which is 0 on the first strip.
            Dim Matwert1_Z As Single
            Dim Beschriftungs_Falz_Br As Single
            Dim minimale_Schardeckbreite As Single
            Dim zus_bandbreite_R As Single
            Dim breite_x_aB_Z As Single
            Dim breite_y_aB_Z As Single

            Dim x_r_Z_aussen As Single
            Dim ycr_Z_aussen As Single
            Dim x_l_Z_aussen As Single
            Dim ycl_Z_aussen As Single
            Dim xo_Z_aussen As Single
            Dim xu_Z_aussen As Single
            Dim yo_Z_aussen As Single
            Dim yu_Z_aussen As Single

            Dim x_r_Zug_aussen As Single
            Dim ycr_Zug_aussen As Single
            Dim x_l_Zug_aussen As Single
            Dim ycl_Zug_aussen As Single
            Dim xo_Zug_aussen As Single
            Dim xu_Zug_aussen As Single
            Dim yo_Zug_aussen As Single
            Dim yu_Zug_aussen As Single

            Dim Laenge_x_fert_Z As Single
            Dim Laenge_y_fert_Z As Single
            Dim Masseinheit_Z As String

            ' Rear upstand width, also used as the smallest last strip that is still drawn.
            ' For any FALZRICHTUNG text other than the two tested it stays 0.
            If FALZRICHTUNG = "nach vorn" Then
                ' With "nach vorn" the rear seam carries the small upstand.
                Beschriftungs_Falz_Br = Kleinfalz
            End If
            If FALZRICHTUNG = "nach hinten" Then
                ' With "nach hinten" the rear seam carries the large upstand.
                Beschriftungs_Falz_Br = Grossfalz
            End If

            ' The minimum cover width for a last strip is 8 cm, or the same 80 mm. For any
            ' other unit it stays 0, which disables the note at the narrow-strip check.
            If Einheit = " cm" Then
                ' 8 cm and 80 mm are the same length.
                minimale_Schardeckbreite = 8
            End If
            If Einheit = " mm" Then
                minimale_Schardeckbreite = 80
            End If

            ' One pass per strip. The narrow-last-strip tests can end the loop before its last
            ' strip is drawn.
            For skizzenfaktor_Z = 1 To anzahl_scharen_Z
                ' The first strip has the front allowance ZUGABS1 at its front seam, so the
                ' corner shifts use it. The later strips have an upstand there instead.
                If skizzenfaktor_Z = 1 Then
                    ScharBreite = DeckBREITE1 - Dehnungsabstand
                    Bandbreite_Schleife = Bandbreite
                    ' First strip: with alpha 30, ZUGABSOB 5 and ZUGABS1 4, the front-top shift is
                    ' 3.465, as in the example above the loop.
                    y_H_korr_Z = ZUGABSOB / c_alpha_Z - ZUGABS1 * t_alpha_Z
                    x_V_korr_Z = ZUGABSUNT / c_beta_Z + ZUGABS1 * t_beta_Z

                Else
                    ScharBreite = DeckBREITE - Dehnungsabstand
                    Bandbreite_Schleife = Bandbreite

                    ' On later strips the front seam carries the large upstand for "nach vorn"
                    ' and the small one otherwise. The corner shifts follow the same tan rule
                    ' as for ZUGABS1.
                    If FALZRICHTUNG = "nach vorn" Then

                        ' With "nach vorn" the large upstand takes the place of ZUGABS1. Example:
                        ' alpha 30, ZUGABSOB 5 and Grossfalz 3.5 give 5.774 - 2.021 = 3.753.
                        y_H_korr_Z = ZUGABSOB / c_alpha_Z - Grossfalz * t_alpha_Z
                        x_V_korr_Z = ZUGABSUNT / c_beta_Z + Grossfalz * t_beta_Z

                    Else

                        ' Otherwise the small upstand sits at the front seam and drives both
                        ' shifts.
                        y_H_korr_Z = ZUGABSOB / c_alpha_Z - Kleinfalz * t_alpha_Z
                        x_V_korr_Z = ZUGABSUNT / c_beta_Z + Kleinfalz * t_beta_Z

                    End If
                End If
                If skizzenfaktor_Z = anzahl_scharen_Z Then
                    ' The last strip's cover width is the remainder less the gap, as in the cover
                    ' section.
                    ScharBreite = Breitenrest_Eckfalz_Z - Dehnungsabstand
                    ' The last strip is narrower than the minimum cover width but still at
                    ' least the rear upstand. If schmale_Endschar_ausgeben is "nein", a note
                    ' is printed instead and the loop ends before the turn and the drawing, so
                    ' the strip is left out. Otherwise the strip is drawn and its band width
                    ' becomes the remainder plus both upstands less the gap. Example: 10 + 3.5
                    ' + 2.5 - 0.5 = 15.5.
                    If ScharBreite < minimale_Schardeckbreite And ScharBreite >= Beschriftungs_Falz_Br Then
                        If schmale_Endschar_ausgeben = "nein" Then
                            ' This is the same kind of note as in the cover section, worded with
                            ' "eventuell". It is placed at y 525, 15 above the 540 shift.
                            e.Graphics.DrawString("Schar" & Str(skizzenfaktor_Z) & " mit " & Str(Int(ScharBreite * 10) / 10) & Einheit & " Deckbreite fehlt. Das Maß kann eventuell der Schar" & Str(skizzenfaktor_Z - 1) & " zugeschlagen werden.", Drucker_Schrift, Brushes.Black, 0 + x_verschieben_Z, y_verschieben_Z - 15)
                            Exit For
                        Else
                            Bandbreite_Schleife = Breitenrest_Eckfalz_Z + Grossfalz + Kleinfalz - Dehnungsabstand
                        End If
                    End If
                    ' A last strip narrower than the rear upstand is dropped without any note.
                    ' With a unit other than cm or mm the minimum stays 0, so this is then the
                    ' only test that can stop the last strip.
                    If ScharBreite < Beschriftungs_Falz_Br Then
                        Exit For
                    End If
                End If

                If FALZRICHTUNG = "nach vorn" Then
                    ' Vertical shifts at the rear seam. This seam moves outward to the right
                    ' by the rear upstand (Kleinfalz for "nach vorn", Grossfalz otherwise), so
                    ' the upper edge drops further there and the tan term adds. On the lower
                    ' edge the term subtracts. Example: alpha 30, ZUGABSOB 5, Kleinfalz 2.5
                    ' gives y_H_vor_Z = 5.774 + 1.443 = 7.217.
                    y_H_vor_Z = ZUGABSOB / c_alpha_Z + Kleinfalz * t_alpha_Z
                    x_V_vor_Z = ZUGABSUNT / c_beta_Z - Kleinfalz * t_beta_Z
                Else
                    ' For any text other than "nach vorn", the large upstand is taken as the rear
                    ' seam's extension.
                    y_H_vor_Z = ZUGABSOB / c_alpha_Z + Grossfalz * t_alpha_Z
                    x_V_vor_Z = ZUGABSUNT / c_beta_Z - Grossfalz * t_beta_Z
                End If

                ' Cover corners of this strip are found as in the cover section.
                breite_x_aB_Z = ScharBreite * t_alpha_Z
                breite_y_aB_Z = ScharBreite * t_beta_Z
                xo_Z = xo_Z + ScharBreite
                xu_Z = ycr_Z - breite_x_aB_Z
                yo_Z = yo_Z + ScharBreite
                yu_Z = ycl_Z - breite_y_aB_Z

                ' The cut outline extends the front seam outward by the front upstand and the
                ' rear seam by the rear upstand. For the first strip, the front extension is
                ' then replaced by ZUGABS1 just below. The order matters: moving the override
                ' above this block would lose it.
                If FALZRICHTUNG = "nach vorn" Then
                    x_r_Zug = x_r_Z - Grossfalz
                    x_l_Zug = x_l_Z - Grossfalz
                    xo_Zug = xo_Z + Kleinfalz
                    yo_Zug = yo_Z + Kleinfalz
                Else
                    x_r_Zug = x_r_Z - Kleinfalz
                    x_l_Zug = x_l_Z - Kleinfalz
                    xo_Zug = xo_Z + Grossfalz
                    yo_Zug = yo_Z + Grossfalz
                End If
                If skizzenfaktor_Z = 1 Then
                    x_r_Zug = x_r_Z - ZUGABS1
                    x_l_Zug = x_l_Z - ZUGABS1
                End If
                ' These y shifts move the cut corners outside the cover corners. The front top
                ' moves up by y_H_korr_Z, the front bottom down by x_V_korr_Z, the rear top up by
                ' y_H_vor_Z, and the rear bottom down by x_V_vor_Z. Example: a front-top cover y
                ' of 69.6 with y_H_korr_Z 3.465 gives 66.135.
                ycr_Zug = ycr_Z - y_H_korr_Z
                ycl_Zug = ycl_Z + x_V_korr_Z
                xu_Zug = xu_Z - y_H_vor_Z
                yu_Zug = yu_Z + x_V_vor_Z

                x_M_V_M = ycl_Z - ycr_Z
                x_M_H_M = yu_Z - xu_Z
                ' Per-strip push in page units, as in the cover section, but with the wider gap
                ' that includes both upstands.
                zus_bandbreite_R = skizzenfaktor_Z * AzwS_breite * Skalierungsfaktor_Z
                ' The vertical layout follows the same rules as in the cover section, driven here
                ' by Zuschn_Schema_Ausrichtung.
                If skizzenfaktor_Z > 1 Then
                    If Zuschn_Schema_Ausrichtung = "mittig" Then
                        y_aussen_Z = 0
                    End If
                    If Zuschn_Schema_Ausrichtung = "oben" Then
                        y_aussen_Z = y_aussen_Z + breite_x_aB_Z * Skalierungsfaktor_Z
                    End If
                    If Zuschn_Schema_Ausrichtung = "unten" Then
                        y_aussen_Z = y_aussen_Z + breite_y_aB_Z * Skalierungsfaktor_Z
                    End If
                End If

                If Radio_rechte_Seite.Checked Then
                    ' Cover corners turned into page positions, in the same way as in the cover
                    ' section.
                    x_r_Z_aussen = x_r_Z * Skalierungsfaktor_Z + skizz_x_fenster_Z + zus_bandbreite_R
                    ycr_Z_aussen = ycr_Z * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    x_l_Z_aussen = x_l_Z * Skalierungsfaktor_Z + skizz_x_fenster_Z + zus_bandbreite_R
                    ycl_Z_aussen = ycl_Z * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    xo_Z_aussen = xo_Z * Skalierungsfaktor_Z + skizz_x_fenster_Z + zus_bandbreite_R
                    xu_Z_aussen = xu_Z * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    yo_Z_aussen = yo_Z * Skalierungsfaktor_Z + skizz_x_fenster_Z + zus_bandbreite_R
                    yu_Z_aussen = yu_Z * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z

                    ' Zeichnung der inneren Scharenlinien
                    schwarzeLinie.Width = 1
                    ' The thin cover outline is drawn first, and the thick cut outline goes around
                    ' it.
                    e.Graphics.DrawLine(schwarzeLinie, x_r_Z_aussen, ycr_Z_aussen, x_l_Z_aussen, ycl_Z_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_Z_aussen, ycr_Z_aussen, xo_Z_aussen, xu_Z_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_l_Z_aussen, ycl_Z_aussen, yo_Z_aussen, yu_Z_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, xo_Z_aussen, xu_Z_aussen, yo_Z_aussen, yu_Z_aussen)

                    ' Cut corners turned into page positions with the same scale, origin, push and
                    ' vertical shift as the cover corners. This keeps both outlines aligned.
                    x_r_Zug_aussen = x_r_Zug * Skalierungsfaktor_Z + skizz_x_fenster_Z + zus_bandbreite_R
                    ycr_Zug_aussen = ycr_Zug * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    x_l_Zug_aussen = x_l_Zug * Skalierungsfaktor_Z + skizz_x_fenster_Z + zus_bandbreite_R
                    ycl_Zug_aussen = ycl_Zug * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    xo_Zug_aussen = xo_Zug * Skalierungsfaktor_Z + skizz_x_fenster_Z + zus_bandbreite_R
                    xu_Zug_aussen = xu_Zug * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    yo_Zug_aussen = yo_Zug * Skalierungsfaktor_Z + skizz_x_fenster_Z + zus_bandbreite_R
                    yu_Zug_aussen = yu_Zug * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z

                    ' Zuschnittkontur
                    schwarzeLinie.Width = 2
                    e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, x_l_Zug_aussen, ycl_Zug_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, xu_Zug_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_l_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, yu_Zug_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, xo_Zug_aussen, xu_Zug_aussen, yo_Zug_aussen, yu_Zug_aussen)

                    schwarzeLinie.Width = 1

                    ' Thin helper legs on the cut outline, using the same sign cases as in the
                    ' cover section.
                    If NGAUB > 0 And NDACH > 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, x_r_Zug_aussen, xu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, xu_Zug_aussen, xo_Zug_aussen, xu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_l_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, ycl_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, yu_Zug_aussen)
                    End If
                    If NGAUB = 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, x_l_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, ycl_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, yu_Zug_aussen)
                    End If
                    If NGAUB < 0 And NDACH > 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, xo_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, xu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, ycr_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_l_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, ycl_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, yu_Zug_aussen)
                    End If
                    If NDACH = 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, xo_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, xu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, ycr_Zug_aussen)
                    End If
                    If NGAUB < 0 And NDACH < 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, xo_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, xu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, ycr_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_Zug_aussen, yu_Zug_aussen, x_l_Zug_aussen, yu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_l_Zug_aussen, yu_Zug_aussen, x_l_Zug_aussen, ycl_Zug_aussen)
                    End If
                    ' Cut width shown in the label: front allowance or upstand, plus the cover
                    ' width, plus the rear upstand. Example with Grossfalz 3.5, Kleinfalz 2.5,
                    ' DeckBREITE 50, Dehnungsabstand 0.5 and "nach vorn": a middle strip is
                    ' 3.5 + 49.5 + 2.5 = 55.5.
                    If skizzenfaktor_Z = 1 Then
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1_Z = (ZUGABS1 + ScharBreite + Kleinfalz)
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1_Z = (ZUGABS1 + ScharBreite + Grossfalz)
                        End If
                    Else
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1_Z = (Grossfalz + ScharBreite + Kleinfalz)
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1_Z = (Kleinfalz + ScharBreite + Grossfalz)
                        End If
                    End If

                    ' For the last strip, the width is taken from Breitenrest_Eckfalz_Z plus
                    ' both upstands. This overrides the value set just above, so it must stay
                    ' after it.
                    If skizzenfaktor_Z = anzahl_scharen_Z Then
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1_Z = (Grossfalz + Breitenrest_Eckfalz_Z + Kleinfalz)
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1_Z = (Kleinfalz + Breitenrest_Eckfalz_Z + Grossfalz)
                        End If
                    End If

                    ' The label goes 16 above the higher of the two upper cut corners.
                    If NGAUB > 0 Then
                        e.Graphics.DrawString("Nr" & Str(skizzenfaktor_Z) & ", Br:" & Str(Int(Matwert1_Z * Rund_fak + 0.5) / Rund_fak), fett_Schrift, Brushes.Black, x_r_Zug_aussen, xu_Zug_aussen - 16)
                    Else
                        e.Graphics.DrawString("Nr" & Str(skizzenfaktor_Z) & ", Br:" & Str(Int(Matwert1_Z * Rund_fak + 0.5) / Rund_fak), fett_Schrift, Brushes.Black, x_r_Zug_aussen, ycr_Zug_aussen - 16)
                    End If

                    ' Printed lengths of the cut outline's seams, used only for label spacing
                    ' and the unit decision. The numbers shown in the labels come from the
                    ' unscaled _Zug coordinates.
                    Laenge_y_fert_Z = ycl_Zug_aussen - ycr_Zug_aussen
                    Laenge_x_fert_Z = yu_Zug_aussen - xu_Zug_aussen
                    ' Rear seams shorter than 60 on paper are labelled without the unit.
                    If Laenge_x_fert_Z < 60 Then
                        Masseinheit_Z = ""
                    Else
                        Masseinheit_Z = Einheit
                    End If

                    ' The rotated labels for this strip start here, and the matching 90-degree
                    ' turn follows the upstand marks.
                    e.Graphics.RotateTransform(270)

                    ' The offsets are reset for every strip, as in the cover section.
                    ykorr_L_vorn = 0
                    ykorr_Diff_ob = 0
                    ykorr_L_hint = 0
                    ykorr_Diff_unt = 0
                    ' The spacing rules are those of the cover section, applied to the printed cut
                    ' outline.
                    If NGAUB > 0 And NDACH > 0 Then
                        If ycr_Zug_aussen - xu_Zug_aussen < 10 Then
                            ykorr_Diff_ob = 10 - (ycr_Zug_aussen - xu_Zug_aussen)
                        End If
                        TestWert = ycl_Zug_aussen - Laenge_y_fert_Z / 4 - (ycr_Zug_aussen + 4 + ykorr_Diff_ob)
                        If TestWert < 35 Then
                            ykorr_L_vorn = 35 - TestWert
                        End If
                        'Laenge hinten
                        If yu_Zug_aussen - xu_Zug_aussen < 10 Then
                            ykorr_L_hint = 10 - (yu_Zug_aussen - xu_Zug_aussen)
                        End If
                        TestWert = ycl_Zug_aussen + ykorr_Diff_unt - (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint)
                        If TestWert < 35 Then
                            ykorr_Diff_unt = 35 - TestWert
                        End If

                        ' The texts are the real cut lengths: front seam, rear seam, and the
                        ' drops of the upper and lower ends. They are rounded to the Rund_fak
                        ' grid. Positions follow the rotated-coordinate rule, with the offsets
                        ' worked out above.
                        e.Graphics.DrawString(Str(Int((ycl_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn) * -1, x_r_Zug_aussen - 12)
                        e.Graphics.DrawString(Str(Int((yu_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint) * -1, yo_Zug_aussen + 2)
                        ' The upper drop of the cut outline, ycr_Zug - xu_Zug, works out to
                        ' tan(NGAUB) times (front extension + ScharBreite + rear upstand), because
                        ' the corner shifts add the tan terms of both extensions. On every strip
                        ' except the last, that equals the label width Matwert1_Z times the
                        ' tangent. Example: 55.5 at 30 degrees gives 32.04.
                        e.Graphics.DrawString(Str(Int((ycr_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycr_Zug_aussen + 4 + ykorr_Diff_ob) * -1, x_r_Zug_aussen - 12)
                        ' The lower drop, ycl_Zug - yu_Zug, likewise works out to tan(NDACH) times
                        ' the same three widths.
                        e.Graphics.DrawString(Str(Int((ycl_Zug - yu_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen + ykorr_Diff_unt) * -1, yo_Zug_aussen + 2)
                    End If
                    ' With a level upper edge, three labels are drawn: the front length, the rear
                    ' length and the lower drop.
                    If NGAUB = 0 And NDACH > 0 Then
                        If Laenge_y_fert_Z < 35 Then
                            ykorr_L_vorn = 35 - Laenge_y_fert_Z
                        End If
                        If yu_Zug_aussen - xu_Zug_aussen < 10 Then
                            ykorr_L_hint = 10 - (yu_Zug_aussen - xu_Zug_aussen)
                        End If
                        TestWert = ycl_Zug_aussen + ykorr_Diff_unt - (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint)
                        If TestWert < 35 Then
                            ykorr_Diff_unt = 35 - TestWert
                        End If
                        e.Graphics.DrawString(Str(Int((ycl_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn) * -1, x_r_Zug_aussen - 12)
                        e.Graphics.DrawString(Str(Int((yu_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint) * -1, yo_Zug_aussen + 2)
                        e.Graphics.DrawString(Str(Int((ycl_Zug - yu_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen + ykorr_Diff_unt) * -1, yo_Zug_aussen + 2)
                    End If
                    ' With a negative Gaube pitch the upper end rises, so the upper label uses
                    ' xu_Zug - ycr_Zug, which is then positive.
                    If NGAUB < 0 And NDACH > 0 Then
                        If Laenge_y_fert_Z < 28 Then
                            ykorr_L_vorn = 28 - Laenge_y_fert_Z
                        End If
                        If xu_Zug_aussen - ycr_Zug_aussen < 20 Then
                            ykorr_Diff_ob = 20 - (xu_Zug_aussen - ycr_Zug_aussen)
                        End If
                        TestWert = yu_Zug_aussen - Laenge_x_fert_Z / 4 - (xu_Zug_aussen + ykorr_Diff_ob)
                        If TestWert < 28 Then
                            ykorr_L_hint = 28 - TestWert
                        End If
                        TestWert = ycl_Zug_aussen - (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint)
                        If TestWert < 28 Then
                            ykorr_Diff_unt = 28 - TestWert
                        End If

                        e.Graphics.DrawString(Str(Int((ycl_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn) * -1, x_r_Zug_aussen - 12)
                        e.Graphics.DrawString(Str(Int((yu_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint) * -1, yo_Zug_aussen + 2)
                        ' This equals -tan(NGAUB) times (front extension + ScharBreite + rear
                        ' upstand), so it is positive whenever NGAUB is negative.
                        e.Graphics.DrawString(Str(Int((xu_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_Zug_aussen + ykorr_Diff_ob) * -1, xo_Zug_aussen + 2)
                        e.Graphics.DrawString(Str(Int((ycl_Zug - yu_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen + ykorr_Diff_unt) * -1, yo_Zug_aussen + 2)
                    End If
                    If NGAUB < 0 And NDACH = 0 Then
                        If Laenge_y_fert_Z < 28 Then
                            ykorr_L_vorn = 28 - Laenge_y_fert_Z
                        End If
                        If xu_Zug_aussen - ycr_Zug_aussen < 20 Then
                            ykorr_Diff_ob = 20 - (xu_Zug_aussen - ycr_Zug_aussen)
                        End If
                        TestWert = yu_Zug_aussen - Laenge_x_fert_Z / 4 - (xu_Zug_aussen + ykorr_Diff_ob)
                        If TestWert < 28 Then
                            ykorr_L_hint = 28 - TestWert
                        End If

                        e.Graphics.DrawString(Str(Int((ycl_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn) * -1, x_r_Zug_aussen - 12)
                        e.Graphics.DrawString(Str(Int((yu_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint) * -1, yo_Zug_aussen + 2)
                        e.Graphics.DrawString(Str(Int((xu_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_Zug_aussen + ykorr_Diff_ob) * -1, xo_Zug_aussen + 2)
                    End If
                    ' Both angles negative: four labels, with both end rises given as positive
                    ' differences.
                    If NGAUB < 0 And NDACH < 0 Then
                        If Laenge_y_fert_Z < 28 Then
                            ykorr_L_vorn = 28 - Laenge_y_fert_Z
                        End If
                        If xu_Zug_aussen - ycr_Zug_aussen < 20 Then
                            ykorr_Diff_ob = 20 - (xu_Zug_aussen - ycr_Zug_aussen)
                        End If
                        TestWert = yu_Zug_aussen - Laenge_x_fert_Z / 4 - (xu_Zug_aussen + ykorr_Diff_ob)
                        If TestWert < 28 Then
                            ykorr_L_hint = 28 - TestWert
                        End If
                        TestWert = yu_Zug_aussen + 3 - (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn)
                        If TestWert < 28 Then
                            ykorr_Diff_unt = 28 - TestWert
                        End If
                        e.Graphics.DrawString(Str(Int((ycl_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn) * -1, x_r_Zug_aussen - 12)
                        e.Graphics.DrawString(Str(Int((yu_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint) * -1, yo_Zug_aussen + 2)
                        e.Graphics.DrawString(Str(Int((xu_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_Zug_aussen + ykorr_Diff_ob) * -1, xo_Zug_aussen + 2)
                        ' yu_Zug - ycl_Zug equals -tan(NDACH) times the same three widths, so it
                        ' is positive here because NDACH is negative.
                        e.Graphics.DrawString(Str(Int((yu_Zug - ycl_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (yu_Zug_aussen + 3 + ykorr_Diff_unt) * -1, x_l_Zug_aussen - 12)
                    End If

                    ' As in the cover section, the upstand marks appear on strips 2 and 3 only.
                    If skizzenfaktor_Z = 2 Or skizzenfaktor_Z = 3 Then
                        If FALZRICHTUNG = "nach vorn" Then
                            ' The upstand marks are positioned on the inner cover outline
                            ' (x_r_Z_aussen, yo_Z_aussen) rather than on the cut outline, so
                            ' they sit between the two lines.
                            e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (ycl_Zug_aussen - (ycl_Zug_aussen - ycr_Zug_aussen) / 2 - 16) * -1, x_r_Z_aussen + 2)
                            e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (yu_Zug_aussen - (yu_Zug_aussen - xu_Zug_aussen) / 2 + 10) * -1, yo_Z_aussen - 15)
                        Else
                            e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (ycl_Zug_aussen - (ycl_Zug_aussen - ycr_Zug_aussen) / 2 - 16) * -1, x_r_Z_aussen + 2)
                            e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (yu_Zug_aussen - (yu_Zug_aussen - xu_Zug_aussen) / 2 + 10) * -1, yo_Z_aussen - 15)
                        End If
                    End If

                    ' This undoes the 270-degree turn for the right side of the cut drawing.
                    e.Graphics.RotateTransform(90)

                End If

                If Radio_linke_Seite.Checked Then
                    ' Mirror for the left side, as in the cover-area section: x is counted
                    ' back from x_v_Stern_s and the per-strip shift is subtracted.
                    x_r_Z_aussen = (x_v_Stern_s - x_r_Z) * Skalierungsfaktor_Z + skizz_x_fenster_Z - zus_bandbreite_R
                    ycr_Z_aussen = ycr_Z * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    x_l_Z_aussen = (x_v_Stern_s - x_l_Z) * Skalierungsfaktor_Z + skizz_x_fenster_Z - zus_bandbreite_R
                    ycl_Z_aussen = ycl_Z * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    xo_Z_aussen = (x_v_Stern_s - xo_Z) * Skalierungsfaktor_Z + skizz_x_fenster_Z - zus_bandbreite_R
                    xu_Z_aussen = xu_Z * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    yo_Z_aussen = (x_v_Stern_s - yo_Z) * Skalierungsfaktor_Z + skizz_x_fenster_Z - zus_bandbreite_R
                    yu_Z_aussen = yu_Z * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z

                    ' The mirrored thin cover outline comes first, then the thick cut outline
                    ' around it.
                    schwarzeLinie.Width = 1
                    e.Graphics.DrawLine(schwarzeLinie, x_r_Z_aussen, ycr_Z_aussen, x_l_Z_aussen, ycl_Z_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_Z_aussen, ycr_Z_aussen, xo_Z_aussen, xu_Z_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_l_Z_aussen, ycl_Z_aussen, yo_Z_aussen, yu_Z_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, xo_Z_aussen, xu_Z_aussen, yo_Z_aussen, yu_Z_aussen)

                    ' The cut corners are mirrored with the same width and push as the cover
                    ' corners, so both outlines stay aligned.
                    x_r_Zug_aussen = (x_v_Stern_s - x_r_Zug) * Skalierungsfaktor_Z + skizz_x_fenster_Z - zus_bandbreite_R
                    ycr_Zug_aussen = ycr_Zug * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    x_l_Zug_aussen = (x_v_Stern_s - x_l_Zug) * Skalierungsfaktor_Z + skizz_x_fenster_Z - zus_bandbreite_R
                    ycl_Zug_aussen = ycl_Zug * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    xo_Zug_aussen = (x_v_Stern_s - xo_Zug) * Skalierungsfaktor_Z + skizz_x_fenster_Z - zus_bandbreite_R
                    xu_Zug_aussen = xu_Zug * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z
                    yo_Zug_aussen = (x_v_Stern_s - yo_Zug) * Skalierungsfaktor_Z + skizz_x_fenster_Z - zus_bandbreite_R
                    yu_Zug_aussen = yu_Zug * Skalierungsfaktor_Z + skizz_y_fenster_Z + y_aussen_Z

                    ' Thick mirrored cut outline.
                    schwarzeLinie.Width = 2
                    e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, x_l_Zug_aussen, ycl_Zug_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, xu_Zug_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, x_l_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, yu_Zug_aussen)
                    e.Graphics.DrawLine(schwarzeLinie, xo_Zug_aussen, xu_Zug_aussen, yo_Zug_aussen, yu_Zug_aussen)

                    schwarzeLinie.Width = 1
                    If NGAUB > 0 And NDACH > 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, x_r_Zug_aussen, xu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, xu_Zug_aussen, xo_Zug_aussen, xu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_l_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, ycl_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, yu_Zug_aussen)
                    End If
                    If NGAUB = 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, x_l_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, ycl_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, yu_Zug_aussen)
                    End If
                    If NGAUB < 0 And NDACH > 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, xo_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, xu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, ycr_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_l_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, ycl_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_Zug_aussen, ycl_Zug_aussen, yo_Zug_aussen, yu_Zug_aussen)
                    End If
                    If NDACH = 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, xo_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, xu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, ycr_Zug_aussen)
                    End If
                    If NGAUB < 0 And NDACH < 0 Then
                        e.Graphics.DrawLine(schwarzeLinie, xo_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, xu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_r_Zug_aussen, ycr_Zug_aussen, xo_Zug_aussen, ycr_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, yo_Zug_aussen, yu_Zug_aussen, x_l_Zug_aussen, yu_Zug_aussen)
                        e.Graphics.DrawLine(schwarzeLinie, x_l_Zug_aussen, yu_Zug_aussen, x_l_Zug_aussen, ycl_Zug_aussen)
                    End If
                    ' The label width follows the same rules as on the right side, including the
                    ' last-strip override that follows.
                    If skizzenfaktor_Z = 1 Then
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1_Z = (ZUGABS1 + ScharBreite + Kleinfalz)
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1_Z = (ZUGABS1 + ScharBreite + Grossfalz)
                        End If
                    Else
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1_Z = (Grossfalz + ScharBreite + Kleinfalz)
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1_Z = (Kleinfalz + ScharBreite + Grossfalz)
                        End If
                    End If

                    If skizzenfaktor_Z = anzahl_scharen_Z Then
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1_Z = (Grossfalz + Breitenrest_Eckfalz_Z + Kleinfalz)
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1_Z = (Kleinfalz + Breitenrest_Eckfalz_Z + Grossfalz)
                        End If
                    End If
                    ' In the mirror, the rear corner is the leftmost of the upper corners, so the
                    ' label starts there.
                    If NGAUB > 0 Then
                        e.Graphics.DrawString("Nr" & Str(skizzenfaktor_Z) & ", Br:" & Str(Int(Matwert1_Z * Rund_fak + 0.5) / Rund_fak), fett_Schrift, Brushes.Black, xo_Zug_aussen, xu_Zug_aussen - 16)
                    Else
                        e.Graphics.DrawString("Nr" & Str(skizzenfaktor_Z) & ", Br:" & Str(Int(Matwert1_Z * Rund_fak + 0.5) / Rund_fak), fett_Schrift, Brushes.Black, xo_Zug_aussen, ycr_Zug_aussen - 16)
                    End If
                    Laenge_y_fert_Z = ycl_Zug_aussen - ycr_Zug_aussen
                    Laenge_x_fert_Z = yu_Zug_aussen - xu_Zug_aussen
                    If Laenge_x_fert_Z < 60 Then
                        Masseinheit_Z = ""
                    Else
                        Masseinheit_Z = Einheit
                    End If

                    ' Rotated labels for the left side; the text offsets are mirrored to the outer
                    ' side of each seam.
                    e.Graphics.RotateTransform(270)
                    ykorr_L_vorn = 0
                    ykorr_Diff_ob = 0
                    ykorr_L_hint = 0
                    ykorr_Diff_unt = 0
                    ' These are the same spacing rules as on the right side. Only the x offsets of
                    ' the texts change.
                    If NGAUB > 0 And NDACH > 0 Then
                        If ycr_Zug_aussen - xu_Zug_aussen < 10 Then
                            ykorr_Diff_ob = 10 - (ycr_Zug_aussen - xu_Zug_aussen)
                        End If
                        TestWert = ycl_Zug_aussen - Laenge_y_fert_Z / 4 - (ycr_Zug_aussen + 4 + ykorr_Diff_ob)
                        If TestWert < 35 Then
                            ykorr_L_vorn = 35 - TestWert
                        End If
                        'Laenge hinten
                        If yu_Zug_aussen - xu_Zug_aussen < 10 Then
                            ykorr_L_hint = 10 - (yu_Zug_aussen - xu_Zug_aussen)
                        End If
                        TestWert = ycl_Zug_aussen + ykorr_Diff_unt - (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint)
                        If TestWert < 35 Then
                            ykorr_Diff_unt = 35 - TestWert
                        End If
                        e.Graphics.DrawString(Str(Int((ycl_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn) * -1, x_r_Zug_aussen + 2)
                        e.Graphics.DrawString(Str(Int((yu_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint) * -1, yo_Zug_aussen - 13)
                        e.Graphics.DrawString(Str(Int((ycr_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycr_Zug_aussen + 4 + ykorr_Diff_ob) * -1, x_r_Zug_aussen + 2)
                        e.Graphics.DrawString(Str(Int((ycl_Zug - yu_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen + ykorr_Diff_unt) * -1, yo_Zug_aussen - 13)
                    End If
                    If NGAUB = 0 And NDACH > 0 Then
                        If Laenge_y_fert_Z < 35 Then
                            ykorr_L_vorn = 35 - Laenge_y_fert_Z
                        End If
                        If yu_Zug_aussen - xu_Zug_aussen < 10 Then
                            ykorr_L_hint = 10 - (yu_Zug_aussen - xu_Zug_aussen)
                        End If
                        TestWert = ycl_Zug_aussen + ykorr_Diff_unt - (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint)
                        If TestWert < 35 Then
                            ykorr_Diff_unt = 35 - TestWert
                        End If
                        e.Graphics.DrawString(Str(Int((ycl_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn) * -1, x_r_Zug_aussen + 2)
                        e.Graphics.DrawString(Str(Int((yu_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint) * -1, yo_Zug_aussen - 13)
                        e.Graphics.DrawString(Str(Int((ycl_Zug - yu_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen + ykorr_Diff_unt) * -1, yo_Zug_aussen - 13)
                    End If
                    If NGAUB < 0 And NDACH > 0 Then
                        If Laenge_y_fert_Z < 28 Then
                            ykorr_L_vorn = 28 - Laenge_y_fert_Z
                        End If
                        If xu_Zug_aussen - ycr_Zug_aussen < 20 Then
                            ykorr_Diff_ob = 20 - (xu_Zug_aussen - ycr_Zug_aussen)
                        End If
                        TestWert = yu_Zug_aussen - Laenge_x_fert_Z / 4 - (xu_Zug_aussen + ykorr_Diff_ob)
                        If TestWert < 28 Then
                            ykorr_L_hint = 28 - TestWert
                        End If
                        TestWert = ycl_Zug_aussen - (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint)
                        If TestWert < 28 Then
                            ykorr_Diff_unt = 28 - TestWert
                        End If
                        e.Graphics.DrawString(Str(Int((ycl_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn) * -1, x_r_Zug_aussen + 2)
                        e.Graphics.DrawString(Str(Int((yu_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint) * -1, yo_Zug_aussen - 13)
                        e.Graphics.DrawString(Str(Int((xu_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_Zug_aussen + ykorr_Diff_ob) * -1, xo_Zug_aussen - 13)
                        e.Graphics.DrawString(Str(Int((ycl_Zug - yu_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen + ykorr_Diff_unt) * -1, yo_Zug_aussen - 13)
                    End If
                    If NGAUB < 0 And NDACH = 0 Then
                        If Laenge_y_fert_Z < 28 Then
                            ykorr_L_vorn = 28 - Laenge_y_fert_Z
                        End If
                        If xu_Zug_aussen - ycr_Zug_aussen < 20 Then
                            ykorr_Diff_ob = 20 - (xu_Zug_aussen - ycr_Zug_aussen)
                        End If
                        TestWert = yu_Zug_aussen - Laenge_x_fert_Z / 4 - (xu_Zug_aussen + ykorr_Diff_ob)
                        If TestWert < 28 Then
                            ykorr_L_hint = 28 - TestWert
                        End If
                        e.Graphics.DrawString(Str(Int((ycl_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn) * -1, x_r_Zug_aussen + 2)
                        e.Graphics.DrawString(Str(Int((yu_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint) * -1, yo_Zug_aussen - 13)
                        e.Graphics.DrawString(Str(Int((xu_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_Zug_aussen + ykorr_Diff_ob) * -1, xo_Zug_aussen - 13)
                    End If
                    If NGAUB < 0 And NDACH < 0 Then
                        If Laenge_y_fert_Z < 28 Then
                            ykorr_L_vorn = 28 - Laenge_y_fert_Z
                        End If
                        If xu_Zug_aussen - ycr_Zug_aussen < 20 Then
                            ykorr_Diff_ob = 20 - (xu_Zug_aussen - ycr_Zug_aussen)
                        End If
                        TestWert = yu_Zug_aussen - Laenge_x_fert_Z / 4 - (xu_Zug_aussen + ykorr_Diff_ob)
                        If TestWert < 28 Then
                            ykorr_L_hint = 28 - TestWert
                        End If
                        TestWert = yu_Zug_aussen + 3 - (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn)
                        If TestWert < 28 Then
                            ykorr_Diff_unt = 28 - TestWert
                        End If

                        e.Graphics.DrawString(Str(Int((ycl_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (ycl_Zug_aussen - Laenge_y_fert_Z / 4 + ykorr_L_vorn) * -1, x_r_Zug_aussen + 2)
                        e.Graphics.DrawString(Str(Int((yu_Zug - xu_Zug) * Rund_fak + 0.5) / Rund_fak) & Masseinheit_Z, Drucker_Schrift, Brushes.Red, (yu_Zug_aussen - Laenge_x_fert_Z / 4 + ykorr_L_hint) * -1, yo_Zug_aussen - 13)
                        e.Graphics.DrawString(Str(Int((xu_Zug - ycr_Zug) * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Red, (xu_Zug_aussen + ykorr_Diff_ob) * -1, xo_Zug_aussen - 13)
                        ' (v * R - 0.5) * -1 equals -v * R + 0.5, so this is the same half-up
                        ' rounding applied to -(ycl_Zug - yu_Zug). It prints the same number as
                        ' the right side's yu_Zug - ycl_Zug.
                        e.Graphics.DrawString(Str(Int(((ycl_Zug - yu_Zug) * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Red, (yu_Zug_aussen + 3 + ykorr_Diff_unt) * -1, x_r_Zug_aussen + 2)
                    End If
                    If skizzenfaktor_Z = 2 Or skizzenfaktor_Z = 3 Then
                        If FALZRICHTUNG = "nach vorn" Then
                            ' The mirrored marks go 15 left of the front cover seam and 2 right of
                            ' the rear cover seam.
                            e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (ycl_Zug_aussen - (ycl_Zug_aussen - ycr_Zug_aussen) / 2 - 16) * -1, x_r_Z_aussen - 15)
                            e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (yu_Zug_aussen - (yu_Zug_aussen - xu_Zug_aussen) / 2 + 10) * -1, yo_Z_aussen + 2)
                        Else
                            e.Graphics.DrawString("kl", Drucker_Schrift, Brushes.Black, (ycl_Zug_aussen - (ycl_Zug_aussen - ycr_Zug_aussen) / 2 - 16) * -1, x_r_Z_aussen - 15)
                            e.Graphics.DrawString("gr", Drucker_Schrift, Brushes.Black, (yu_Zug_aussen - (yu_Zug_aussen - xu_Zug_aussen) / 2 + 10) * -1, yo_Z_aussen + 2)
                        End If
                    End If
                    ' This undoes the 270-degree turn for the left side.
                    e.Graphics.RotateTransform(90)

                End If
                ' The strip advance is the same as in the cover section: the remaining length
                ' shrinks by the full pitch, and the front heights are rebuilt from it.
                If skizzenfaktor_Z = 1 Then
                    Laenge_Rest_Z = Laenge_Rest_Z - DeckBREITE1
                Else
                    Laenge_Rest_Z = Laenge_Rest_Z - DeckBREITE
                End If
                ycr_Z = Laenge_Rest_Z * t_alpha_Z
                ycl_Z = Laenge_Rest_Z * t_beta_Z
                ' The next strip's front seam starts one expansion gap past this strip's rear
                ' seam.
                x_r_Z = xo_Z + Dehnungsabstand
                x_l_Z = yo_Z + Dehnungsabstand
            Next
        End If
#End Region

#Region "Matlistung"
        ' The table section draws two small key shapes, then one table row per strip, and then the
        ' area and material figures in the right-hand column.
        If Picture_Ausgabe_Kalkulationswerte.Visible = True Then
            e.Graphics.DrawString("Scharenmaße tabellarisch und Werte für die Kalkulation", fette_Schrift, Brushes.Black, x1, drucker_y)
            ' The pen widths are reset because the drawing sections above change them.
            schwarzeLinie.Width = 1
            roteLinie.Width = 1

            ' Fixed positions for the two keys (yDK) and the table below them
            ' (y_Mat_Liste_Text). The column positions further down are multiples of 35
            ' stretched by Matlistaenge.
            Dim x1_Zs As Integer = x1 + 55
            ' Fixed positions: the cut key at x1 + 55 = 145 and the cover key at 370; table values
            ' from x1 - 15 = 75 and column letters at x1 - 10 = 80; the right-hand block at 560.
            ' The keys sit at y 560, the table starts at y 625, and the area block at y 510.
            Dim x1_Dk As Integer = 370
            Dim x1_Mat_vorh As Integer = x1 - 15
            Dim x1_Mat_ab As Integer = x1 - 10
            Dim x_Matliste As Integer = 560
            Dim yDK As Single = 560
            Dim y_Mat_Liste_Text As Integer = 625
            Dim Mat_tab_logo As Integer = 510
            ' Column stretch factor. Every table x position is multiplied by it.
            Dim Matlistaenge As Single = 1.2

            ' The shape name stays empty unless one of the tests below sets it. An empty name
            ' draws no key shape.
            Dim bezeichnung_Gaubenbackenform As String
            bezeichnung_Gaubenbackenform = ""
            If Radio_rechte_Seite.Checked Then
                ' Shape name from the signs of both angles. The tests are not exclusive: with
                ' both angles 0, the later NDACH = 0 test wins. The left side uses the
                ' mirrored names. The name picks which key drawing follows, and with no side
                ' selected none is drawn.
                If NGAUB > 0 And NDACH > 0 Then
                    bezeichnung_Gaubenbackenform = "beidseits nach rechts"
                End If
                If NGAUB = 0 Then
                    bezeichnung_Gaubenbackenform = "90 Grad rechts"
                End If
                If NGAUB < 0 And NDACH > 0 Then
                    bezeichnung_Gaubenbackenform = "beidseits nach innen"
                End If
                If NDACH = 0 Then
                    bezeichnung_Gaubenbackenform = "90 Grad links"
                End If
                If NGAUB < 0 And NDACH < 0 Then
                    bezeichnung_Gaubenbackenform = "beidseits nach links"
                End If
            End If
            ' The left side uses mirrored names. "nach rechts" and "nach links" swap, as do "90
            ' Grad rechts" and "90 Grad links", while "beidseits nach innen" stays. With both
            ' angles 0, the later NDACH = 0 test wins here too.
            If Radio_linke_Seite.Checked Then
                If NGAUB > 0 And NDACH > 0 Then
                    bezeichnung_Gaubenbackenform = "beidseits nach links"
                End If
                If NGAUB = 0 Then
                    bezeichnung_Gaubenbackenform = "90 Grad links"
                End If
                If NGAUB < 0 And NDACH > 0 Then
                    bezeichnung_Gaubenbackenform = "beidseits nach innen"
                End If
                If NDACH = 0 Then
                    bezeichnung_Gaubenbackenform = "90 Grad rechts"
                End If
                If NGAUB < 0 And NDACH < 0 Then
                    bezeichnung_Gaubenbackenform = "beidseits nach rechts"
                End If
            End If

            schwarzeLinie.Width = 1
            ' Thin rectangle behind the cover key, 99 wide and 39 high. The shape lines then
            ' partly cover it.
            e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 1, x1_Dk + 1, yDK + 40)
            e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 40, x1_Dk + 100, yDK + 40)
            e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 100, yDK + 40, x1_Dk + 100, yDK + 1)
            e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 100, yDK + 1, x1_Dk + 1, yDK + 1)

            schwarzeLinie.Width = 1
            ' Thin frame around the cut key. It is larger than the cover key (from -10 to 106
            ' across and from -3 to 44 down) because the cut outline lies outside the cover
            ' outline.
            e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK - 3, x1_Zs + 106, yDK - 3)
            e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 106, yDK - 3, x1_Zs + 106, yDK + 44)
            e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 106, yDK + 44, x1_Zs - 10, yDK + 44)
            e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK + 44, x1_Zs - 10, yDK - 3)

            ' Two small keys: the right one (x1_Dk) is the cover shape with lowercase a to d,
            ' and the left one (x1_Zs) is the cut shape with uppercase A to D. Their letters
            ' name the table columns. Each shape name draws its own outline.
            If bezeichnung_Gaubenbackenform = "beidseits nach rechts" Then
                If Radio_rechte_Seite.Checked Then
                    ' Side caption to the left of the key, centred on its height: "unten" when the
                    ' right side is checked and "oben" otherwise.
                    e.Graphics.DrawString("unten", Normal_Schrift, Brushes.Black, x1_Dk - 25, (yDK + 1 + yDK + 40) / 2 - 10)
                Else
                    e.Graphics.DrawString("oben", Normal_Schrift, Brushes.Black, x1_Dk - 25, (yDK + 1 + yDK + 40) / 2 - 10)
                End If
                ' In this shape, c marks the slanted left end near the bottom and d the slanted
                ' right end at the top. The table's c and d columns hold the drops at those ends.
                e.Graphics.DrawString("c", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 30 + x1_Dk) / 2 - 10, yDK + 25)
                e.Graphics.DrawString("d", Drucker_Schrift, Brushes.Black, (90 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK - 15)

                schwarzeLinie.Width = 2
                ' Thick cover outline of the key: the top, the slanted right end, the bottom and
                ' the slanted left end.
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 1, x1_Dk + 90, yDK + 1)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 90, yDK + 1, x1_Dk + 100, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 30, yDK + 40, x1_Dk + 100, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 1, x1_Dk + 30, yDK + 40)

                e.Graphics.DrawString("b", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK + 25)
                e.Graphics.DrawString("a", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK - 15)

                schwarzeLinie.Width = 1
                ' Inside the cut key, the cover shape is drawn thin, and the thick cut outline
                ' follows around it.
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 1, yDK + 1, x1_Zs + 90, yDK + 1)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 90, yDK + 1, x1_Zs + 100, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 30, yDK + 40, x1_Zs + 100, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 1, yDK + 1, x1_Zs + 30, yDK + 40)

                schwarzeLinie.Width = 2
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK - 3, x1_Zs + 94, yDK - 3)
                e.Graphics.DrawString("A", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 100 + x1_Zs) / 2 - 5, yDK - 18)

                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 94, yDK - 3, x1_Zs + 106, yDK + 44)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 27, yDK + 44, x1_Zs + 106, yDK + 44)
                e.Graphics.DrawString("B", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 100 + x1_Zs) / 2 - 5, yDK + 26)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK - 3, x1_Zs + 27, yDK + 44)

                schwarzeLinie.Width = 1
                If Radio_rechte_Seite.Checked Then
                    e.Graphics.DrawString("unten", Normal_Schrift, Brushes.Black, x1_Zs - 35, (yDK - 3 + yDK + 44) / 2 - 8)
                Else
                    e.Graphics.DrawString("oben", Normal_Schrift, Brushes.Black, x1_Zs - 35, (yDK - 3 + yDK + 44) / 2 - 8)
                End If

                e.Graphics.DrawString("C", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 30 + x1_Zs) / 2 - 15, yDK + 28)
                e.Graphics.DrawString("D", Drucker_Schrift, Brushes.Black, (90 + x1_Zs + 100 + x1_Zs) / 2 - 0, yDK - 18)
            End If
            ' "90 Grad rechts": the right end is vertical, and only the left end slants.
            If bezeichnung_Gaubenbackenform = "90 Grad rechts" Then
                If Radio_rechte_Seite.Checked Then
                    e.Graphics.DrawString("unten", Normal_Schrift, Brushes.Black, x1_Dk - 25, (yDK + 1 + yDK + 40) / 2 - 10)
                Else
                    e.Graphics.DrawString("oben", Normal_Schrift, Brushes.Black, x1_Dk - 25, (yDK + 1 + yDK + 40) / 2 - 10)
                End If
                e.Graphics.DrawString("c", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 30 + x1_Dk) / 2 - 10, yDK + 25)
                e.Graphics.DrawString("d", Drucker_Schrift, Brushes.Black, (90 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK - 15)

                schwarzeLinie.Width = 2
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 1, x1_Dk + 100, yDK + 1)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 100, yDK + 1, x1_Dk + 100, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 30, yDK + 40, x1_Dk + 100, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 1, x1_Dk + 30, yDK + 40)

                e.Graphics.DrawString("b", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK + 25)
                e.Graphics.DrawString("a", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK - 15)

                schwarzeLinie.Width = 1
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 1, yDK + 1, x1_Zs + 100, yDK + 1)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 100, yDK + 1, x1_Zs + 100, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 30, yDK + 40, x1_Zs + 100, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 1, yDK + 1, x1_Zs + 30, yDK + 40)

                schwarzeLinie.Width = 2
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK - 3, x1_Zs + 106, yDK - 3)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 106, yDK - 3, x1_Zs + 106, yDK + 44)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 27, yDK + 44, x1_Zs + 106, yDK + 44)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK - 3, x1_Zs + 27, yDK + 44)

                e.Graphics.DrawString("A", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 100 + x1_Zs) / 2 - 5, yDK - 18)
                e.Graphics.DrawString("B", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 100 + x1_Zs) / 2 - 5, yDK + 26)

                schwarzeLinie.Width = 1
                If Radio_rechte_Seite.Checked Then
                    e.Graphics.DrawString("unten", Normal_Schrift, Brushes.Black, x1_Zs - 35, (yDK - 3 + yDK + 44) / 2 - 8)
                Else
                    e.Graphics.DrawString("oben", Normal_Schrift, Brushes.Black, x1_Zs - 35, (yDK - 3 + yDK + 44) / 2 - 8)
                End If
                e.Graphics.DrawString("C", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 30 + x1_Zs) / 2 - 15, yDK + 28)
                e.Graphics.DrawString("D", Drucker_Schrift, Brushes.Black, (90 + x1_Zs + 100 + x1_Zs) / 2 - 0, yDK - 18)
            End If

            ' "beidseits nach innen": both ends slant inward, so the bottom is shorter than the
            ' top, and d moves to the lower right.
            If bezeichnung_Gaubenbackenform = "beidseits nach innen" Then
                If Radio_rechte_Seite.Checked Then
                    e.Graphics.DrawString("unten", Normal_Schrift, Brushes.Black, x1_Dk - 25, (yDK + 1 + yDK + 40) / 2 - 10)
                Else
                    e.Graphics.DrawString("oben", Normal_Schrift, Brushes.Black, x1_Dk - 25, (yDK + 1 + yDK + 40) / 2 - 10)
                End If
                e.Graphics.DrawString("c", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 30 + x1_Dk) / 2 - 10, yDK + 25)
                e.Graphics.DrawString("d", Drucker_Schrift, Brushes.Black, (90 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK + 25)

                schwarzeLinie.Width = 2
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 1, x1_Dk + 100, yDK + 1)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 100, yDK + 1, x1_Dk + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 30, yDK + 40, x1_Dk + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 1, x1_Dk + 30, yDK + 40)

                e.Graphics.DrawString("b", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK + 25)
                e.Graphics.DrawString("a", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK - 15)

                schwarzeLinie.Width = 1
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 1, yDK + 1, x1_Zs + 100, yDK + 1)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 100, yDK + 1, x1_Zs + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 30, yDK + 40, x1_Zs + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 1, yDK + 1, x1_Zs + 30, yDK + 40)

                schwarzeLinie.Width = 2
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK - 3, x1_Zs + 106, yDK - 3)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 106, yDK - 3, x1_Zs + 85, yDK + 44)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 27, yDK + 44, x1_Zs + 85, yDK + 44)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK - 3, x1_Zs + 27, yDK + 44)

                e.Graphics.DrawString("A", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 100 + x1_Zs) / 2 - 5, yDK - 18)
                e.Graphics.DrawString("B", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 100 + x1_Zs) / 2 - 5, yDK + 26)

                schwarzeLinie.Width = 1
                If Radio_rechte_Seite.Checked Then
                    e.Graphics.DrawString("unten", Normal_Schrift, Brushes.Black, x1_Zs - 35, (yDK - 3 + yDK + 44) / 2 - 8)
                Else
                    e.Graphics.DrawString("oben", Normal_Schrift, Brushes.Black, x1_Zs - 35, (yDK - 3 + yDK + 44) / 2 - 8)
                End If
                e.Graphics.DrawString("C", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 30 + x1_Zs) / 2 - 15, yDK + 28)
                e.Graphics.DrawString("D", Drucker_Schrift, Brushes.Black, (90 + x1_Zs + 100 + x1_Zs) / 2 - 0, yDK + 28)
            End If

            ' "90 Grad links": the left end is vertical, the right end slants inward, c moves to
            ' the top and d to the bottom.
            If bezeichnung_Gaubenbackenform = "90 Grad links" Then

                If Radio_rechte_Seite.Checked Then
                    e.Graphics.DrawString("unten", Normal_Schrift, Brushes.Black, x1_Dk - 25, (yDK + 1 + yDK + 40) / 2 - 10)
                Else
                    e.Graphics.DrawString("oben", Normal_Schrift, Brushes.Black, x1_Dk - 25, (yDK + 1 + yDK + 40) / 2 - 10)
                End If
                e.Graphics.DrawString("c", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 30 + x1_Dk) / 2 - 10, yDK - 15)
                e.Graphics.DrawString("d", Drucker_Schrift, Brushes.Black, (90 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK + 25)

                schwarzeLinie.Width = 2
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 1, x1_Dk + 100, yDK + 1)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 100, yDK + 1, x1_Dk + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 40, x1_Dk + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 1, x1_Dk + 1, yDK + 40)

                e.Graphics.DrawString("b", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK + 25)
                e.Graphics.DrawString("a", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK - 15)

                schwarzeLinie.Width = 1
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 1, yDK + 1, x1_Zs + 100, yDK + 1)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 100, yDK + 1, x1_Zs + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 1, yDK + 40, x1_Zs + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 1, yDK + 1, x1_Zs + 1, yDK + 40)

                schwarzeLinie.Width = 2
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK - 3, x1_Zs + 106, yDK - 3)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 106, yDK - 3, x1_Zs + 85, yDK + 44)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK + 44, x1_Zs + 85, yDK + 44)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK - 3, x1_Zs - 10, yDK + 44)

                e.Graphics.DrawString("A", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 100 + x1_Zs) / 2 - 5, yDK - 18)
                e.Graphics.DrawString("B", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 100 + x1_Zs) / 2 - 5, yDK + 26)

                schwarzeLinie.Width = 1
                If Radio_rechte_Seite.Checked Then
                    e.Graphics.DrawString("unten", Normal_Schrift, Brushes.Black, x1_Zs - 35, (yDK - 3 + yDK + 44) / 2 - 8)
                Else
                    e.Graphics.DrawString("oben", Normal_Schrift, Brushes.Black, x1_Zs - 35, (yDK - 3 + yDK + 44) / 2 - 8)
                End If
                e.Graphics.DrawString("C", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 30 + x1_Zs) / 2 - 15, yDK - 18)
                e.Graphics.DrawString("D", Drucker_Schrift, Brushes.Black, (90 + x1_Zs + 100 + x1_Zs) / 2 - 0, yDK + 28)
            End If

            ' "beidseits nach links": both ends lean to the left, with c at the top left and d at
            ' the lower right.
            If bezeichnung_Gaubenbackenform = "beidseits nach links" Then
                If Radio_rechte_Seite.Checked Then
                    e.Graphics.DrawString("unten", Normal_Schrift, Brushes.Black, x1_Dk - 25, (yDK + 1 + yDK + 40) / 2 - 10)
                Else
                    e.Graphics.DrawString("oben", Normal_Schrift, Brushes.Black, x1_Dk - 25, (yDK + 1 + yDK + 40) / 2 - 10)
                End If
                e.Graphics.DrawString("c", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 30 + x1_Dk) / 2 - 20, yDK - 15)
                e.Graphics.DrawString("d", Drucker_Schrift, Brushes.Black, (90 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK + 25)

                schwarzeLinie.Width = 2
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 10, yDK + 1, x1_Dk + 100, yDK + 1)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 100, yDK + 1, x1_Dk + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 1, yDK + 40, x1_Dk + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Dk + 10, yDK + 1, x1_Dk + 1, yDK + 40)

                e.Graphics.DrawString("b", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK + 25)
                e.Graphics.DrawString("a", Drucker_Schrift, Brushes.Black, (1 + x1_Dk + 100 + x1_Dk) / 2 - 5, yDK - 15)

                schwarzeLinie.Width = 1
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 10, yDK + 1, x1_Zs + 100, yDK + 1)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 100, yDK + 1, x1_Zs + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 1, yDK + 40, x1_Zs + 80, yDK + 40)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 10, yDK + 1, x1_Zs + 1, yDK + 40)

                schwarzeLinie.Width = 2
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 0, yDK - 3, x1_Zs + 106, yDK - 3)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 106, yDK - 3, x1_Zs + 85, yDK + 44)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs - 10, yDK + 44, x1_Zs + 85, yDK + 44)
                e.Graphics.DrawLine(schwarzeLinie, x1_Zs + 0, yDK - 3, x1_Zs - 10, yDK + 44)

                e.Graphics.DrawString("A", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 100 + x1_Zs) / 2 - 5, yDK - 18)
                e.Graphics.DrawString("B", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 100 + x1_Zs) / 2 - 5, yDK + 26)

                schwarzeLinie.Width = 1
                If Radio_rechte_Seite.Checked Then
                    e.Graphics.DrawString("unten", Normal_Schrift, Brushes.Black, x1_Zs - 35, (yDK - 3 + yDK + 44) / 2 - 8)
                Else
                    e.Graphics.DrawString("oben", Normal_Schrift, Brushes.Black, x1_Zs - 35, (yDK - 3 + yDK + 44) / 2 - 8)
                End If
                e.Graphics.DrawString("C", Drucker_Schrift, Brushes.Black, (1 + x1_Zs + 30 + x1_Zs) / 2 - 25, yDK - 18)
                e.Graphics.DrawString("D", Drucker_Schrift, Brushes.Black, (90 + x1_Zs + 100 + x1_Zs) / 2 - 0, yDK + 28)

            End If

            'Beschriftung
            drucker_y = y_Mat_Liste_Text
            ' Table header. The cut columns come first and the cover columns follow from 220
            ' on. The column letters match the keys drawn above.
            e.Graphics.DrawString("Deckmaße" & " (" & Einheit & " )", Drucker_Schrift, Brushes.Black, 255 * Matlistaenge + x1_Mat_vorh, drucker_y)
            ' With Matlistaenge 1.2, "Zuschnittmaße" starts at 60 * 1.2 + 75 = 147 and "Deckmaße"
            ' at 255 * 1.2 + 75 = 381. When Einheit is " cm", the header reads "Deckmaße ( cm )".
            e.Graphics.DrawString("Zuschnittmaße" & " (" & Einheit & " )", Drucker_Schrift, Brushes.Black, 60 * Matlistaenge + x1_Mat_vorh, drucker_y)
            ' The column letters go 30 below, at y 655.
            drucker_y = drucker_y + 1.5 * drucker_x1
            ' The letters are placed at x1_Mat_ab, 5 to the right of the value columns that start
            ' at x1_Mat_vorh.
            e.Graphics.DrawString("Br.", Drucker_Schrift, Brushes.Black, 30 * Matlistaenge + x1_Mat_ab, drucker_y)
            e.Graphics.DrawString("A", Drucker_Schrift, Brushes.Black, 65 * Matlistaenge + x1_Mat_ab, drucker_y)
            e.Graphics.DrawString("B", Drucker_Schrift, Brushes.Black, 100 * Matlistaenge + x1_Mat_ab, drucker_y)
            e.Graphics.DrawString("C", Drucker_Schrift, Brushes.Black, 135 * Matlistaenge + x1_Mat_ab, drucker_y)
            e.Graphics.DrawString("D", Drucker_Schrift, Brushes.Black, 170 * Matlistaenge + x1_Mat_ab, drucker_y)
            e.Graphics.DrawString("Br.", Drucker_Schrift, Brushes.Black, 220 * Matlistaenge + x1_Mat_ab, drucker_y)
            e.Graphics.DrawString("a", Drucker_Schrift, Brushes.Black, 255 * Matlistaenge + x1_Mat_ab, drucker_y)
            e.Graphics.DrawString("b", Drucker_Schrift, Brushes.Black, 290 * Matlistaenge + x1_Mat_ab, drucker_y)
            e.Graphics.DrawString("c", Drucker_Schrift, Brushes.Black, 325 * Matlistaenge + x1_Mat_ab, drucker_y)
            e.Graphics.DrawString("d", Drucker_Schrift, Brushes.Black, 360 * Matlistaenge + x1_Mat_ab, drucker_y)

            ' The table repeats the trigonometry locally, so it does not depend on which drawing
            ' sections are visible.
            Dim s_alpha, s_beta As Single
            Dim c_alpha, c_beta As Single
            Dim t_alpha, t_beta As Single
            s_alpha = Sin(NGAUB * PI / 180)
            c_alpha = Cos(NGAUB * PI / 180)
            t_alpha = Tan(NGAUB * PI / 180)
            s_beta = Sin(NDACH * PI / 180)
            c_beta = Cos(NDACH * PI / 180)
            t_beta = Tan(NDACH * PI / 180)

            Dim Skizz_skalierte_x_laenge As Single
            Dim yb As Single
            Skizz_skalierte_x_laenge = c_beta * LDACH
            If NGAUB >= 0 And NDACH >= 0 Then
                yb = LDACH * s_beta
            End If
            If NGAUB < 0 And NDACH > 0 Then
                yb = LDACH * s_beta + LGAUB * s_alpha * -1
            End If
            If NGAUB <= 0 And NDACH <= 0 Then
                yb = LGAUB * s_alpha * -1
            End If
            Dim anzahl_scharen As Single
            Dim Breitenrest_Eckfalz As Single
            ' This is the same count formula as in the drawing sections, so the table lists the
            ' same strips.
            anzahl_scharen = Int((Skizz_skalierte_x_laenge - DeckBREITE1) / DeckBREITE + 0.99) + 1
            Breitenrest_Eckfalz = Skizz_skalierte_x_laenge - DeckBREITE1 - (anzahl_scharen - 2) * DeckBREITE
            If anzahl_scharen = 1 Then Breitenrest_Eckfalz = Skizz_skalierte_x_laenge

            Dim skizzenfaktor As Integer
            Dim y_H_korr As Single
            Dim x_V_korr As Single
            Dim y_H_vor As Single
            Dim x_V_vor As Single
            ' Bandlaenge_Schar is the rectangle length for one strip in case 2a, and
            ' Bandlaenge_Schar_gedreht the length for case 2b. The two totals add these up over
            ' all strips.
            Dim Bandlaenge_Schar As Single
            Dim Bandlaenge_gesamt As Single
            Dim Bandlaenge_Schar_gedreht As Single
            Dim Bandlaenge_gedreht As Single
            Dim Laenge_Rest As Single
            Dim x_r, ycr, x_l, ycl, xo, xu, yo, yu As Single
            Dim x_r_Zug, ycr_Zug, x_l_Zug, ycl_Zug, xo_Zug, xu_Zug, yo_Zug, yu_Zug As Single
            Dim breite_x_aB, breite_y_aB As Single
            Dim Laenge_a_Deck, Laenge_b_Deck As Single
            Dim Laenge_A_Zuschn, Laenge_B_Zuschn As Single
            Dim Matwert1 As Single
            ' Versatz_oben and Versatz_unten are the offsets of the two slanted ends across the
            ' whole cut width; they fill columns C and D.
            Dim Versatz_oben, Versatz_unten As Single

            ' The start corrections repeat the cut section's formulas. The loop sets them again
            ' for each strip.
            y_H_korr = ZUGABSOB / c_alpha - ZUGABS1 * t_alpha
            x_V_korr = ZUGABSUNT / c_beta + ZUGABS1 * t_beta
            ' The totals start at 0 on every page, so a reprint does not add to an earlier run.
            Bandlaenge_Schar = 0
            Bandlaenge_gesamt = 0
            Bandlaenge_Schar_gedreht = 0
            Bandlaenge_gedreht = 0
            Laenge_Rest = Skizz_skalierte_x_laenge
            x_r = 0
            ycr = Laenge_Rest * t_alpha
            x_l = 0
            ycl = Laenge_Rest * t_beta
            xo = 0
            xu = 0
            yo = 0
            yu = 0
            ' These start values are recomputed inside the loop before they are used.
            x_r_Zug = x_r - ZUGABS1
            ycr_Zug = ycr - y_H_korr
            x_l_Zug = x_l - ZUGABS1
            ycl_Zug = ycl + x_V_korr
            xo_Zug = 0
            xu_Zug = 0
            yo_Zug = 0
            yu_Zug = 0
            ' The first table row goes one line below the column letters.
            drucker_y = drucker_y + drucker_x1

            ' This loop repeats the cut-sketch geometry without drawing. Unlike the cut
            ' sketch, it has no narrow-strip exit, so the table always lists the last strip.
            For skizzenfaktor = 1 To anzahl_scharen
                ' The widths and corner shifts follow the cut section exactly, so the table
                ' numbers match the labels on the cut drawing.
                If skizzenfaktor = 1 Then
                    ScharBreite = DeckBREITE1 - Dehnungsabstand
                    Bandbreite_Schleife = Bandbreite
                    y_H_korr = ZUGABSOB / c_alpha - ZUGABS1 * t_alpha
                    x_V_korr = ZUGABSUNT / c_beta + ZUGABS1 * t_beta
                Else
                    ScharBreite = DeckBREITE - Dehnungsabstand
                    Bandbreite_Schleife = Bandbreite
                    If FALZRICHTUNG = "nach vorn" Then
                        y_H_korr = ZUGABSOB / c_alpha - Grossfalz * t_alpha
                        x_V_korr = ZUGABSUNT / c_beta + Grossfalz * t_beta
                    Else
                        y_H_korr = ZUGABSOB / c_alpha - Kleinfalz * t_alpha
                        x_V_korr = ZUGABSUNT / c_beta + Kleinfalz * t_beta
                    End If
                End If
                ' The last strip's cover width and band width come from the remainder.
                ' Example: remainder 10, upstands 3.5 and 2.5, gap 0.5 give ScharBreite 9.5
                ' and band width 15.5.
                If skizzenfaktor = anzahl_scharen Then
                    ScharBreite = Breitenrest_Eckfalz - Dehnungsabstand
                    Bandbreite_Schleife = Breitenrest_Eckfalz + Grossfalz + Kleinfalz - Dehnungsabstand
                End If
                ' The rear seam shifts follow the cut section: the rear upstand adds its tan term
                ' on the upper edge and subtracts it on the lower edge.
                If FALZRICHTUNG = "nach vorn" Then
                    y_H_vor = ZUGABSOB / c_alpha + Kleinfalz * t_alpha
                    x_V_vor = ZUGABSUNT / c_beta - Kleinfalz * t_beta
                Else
                    y_H_vor = ZUGABSOB / c_alpha + Grossfalz * t_alpha
                    x_V_vor = ZUGABSUNT / c_beta - Grossfalz * t_beta
                End If
                ' Cover corners of this strip, with xu and yu holding y values as in the drawings.
                breite_x_aB = ScharBreite * t_alpha
                breite_y_aB = ScharBreite * t_beta
                xo = xo + ScharBreite
                xu = ycr - breite_x_aB
                yo = yo + ScharBreite
                yu = ycl - breite_y_aB
                ' The cut outline's x extensions follow the cut section, and ZUGABS1 replaces the
                ' front upstand on strip 1.
                If FALZRICHTUNG = "nach vorn" Then
                    x_r_Zug = x_r - Grossfalz
                    x_l_Zug = x_l - Grossfalz
                    xo_Zug = xo + Kleinfalz
                    yo_Zug = yo + Kleinfalz
                Else
                    x_r_Zug = x_r - Kleinfalz
                    x_l_Zug = x_l - Kleinfalz
                    xo_Zug = xo + Grossfalz
                    yo_Zug = yo + Grossfalz
                End If
                If skizzenfaktor = 1 Then
                    x_r_Zug = x_r - ZUGABS1
                    x_l_Zug = x_l - ZUGABS1
                End If
                ' The corner y shifts move each cut corner outside its cover corner.
                ycr_Zug = ycr - y_H_korr
                ycl_Zug = ycl + x_V_korr
                xu_Zug = xu - y_H_vor
                yu_Zug = yu + x_V_vor
                ' a and b are the cover lengths of the front and rear seams. A and B are the
                ' same seams on the cut outline, including all allowances.
                Laenge_a_Deck = ycl - ycr
                Laenge_b_Deck = yu - xu
                ' A works out to a + ZUGABSOB / cos(alpha) + ZUGABSUNT / cos(beta) + front
                ' extension * (tan beta - tan alpha). Example: a of 80.4, allowances of 5 at 15
                ' and 30 degrees, and ZUGABS1 4 give 80.4 + 5.176 + 5.774 + 1.238 = 92.588. B is
                ' built the same way, with the rear upstand and the sign of the tan term reversed.
                Laenge_A_Zuschn = ycl_Zug - ycr_Zug
                Laenge_B_Zuschn = yu_Zug - xu_Zug

                ' Both sides compute the same width. With neither side checked, Matwert1 keeps its
                ' previous value, which is 0 before the first strip.
                If Radio_rechte_Seite.Checked Then
                    If skizzenfaktor = 1 Then
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1 = ZUGABS1 + ScharBreite + Kleinfalz
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1 = ZUGABS1 + ScharBreite + Grossfalz
                        End If
                    Else
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1 = Grossfalz + ScharBreite + Kleinfalz
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1 = Kleinfalz + ScharBreite + Grossfalz
                        End If
                    End If
                    ' The last strip's width uses the remainder plus both upstands, so this
                    ' override must stay after the block above.
                    If skizzenfaktor = anzahl_scharen Then
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1 = Grossfalz + Breitenrest_Eckfalz + Kleinfalz
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1 = Kleinfalz + Breitenrest_Eckfalz + Grossfalz
                        End If
                    End If
                End If
                If Radio_linke_Seite.Checked Then
                    If skizzenfaktor = 1 Then
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1 = ZUGABS1 + ScharBreite + Kleinfalz
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1 = ZUGABS1 + ScharBreite + Grossfalz
                        End If
                    Else
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1 = Grossfalz + ScharBreite + Kleinfalz
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1 = Kleinfalz + ScharBreite + Grossfalz
                        End If
                    End If
                    If skizzenfaktor = anzahl_scharen Then
                        If FALZRICHTUNG = "nach vorn" Then
                            Matwert1 = Grossfalz + Breitenrest_Eckfalz + Kleinfalz
                        End If
                        If FALZRICHTUNG = "nach hinten" Then
                            Matwert1 = Kleinfalz + Breitenrest_Eckfalz + Grossfalz
                        End If
                    End If
                End If
                ' Rise of each slanted end across the whole cut width Matwert1. Example:
                ' Matwert1 55.5 with a 30 degree Gaube pitch gives 55.5 * 0.5774 = 32.04. The
                ' values are negative when the matching angle is negative, which is why those
                ' columns use the magnitude rounding below.
                Versatz_oben = Matwert1 * t_alpha
                Versatz_unten = Matwert1 * t_beta

                ' The strip number is passed as an Integer and converted to text implicitly,
                ' without the leading space that Str would add.
                e.Graphics.DrawString(skizzenfaktor, Drucker_Schrift, Brushes.Black, 15 * Matlistaenge + x1_Mat_vorh, drucker_y)
                ' Values go 5 left of their column letters. Example: the cut width column lies at
                ' 30 * 1.2 + 75 = 111.
                e.Graphics.DrawString(Str(Int(Matwert1 * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 30 * Matlistaenge + x1_Mat_vorh, drucker_y)
                e.Graphics.DrawString(Str(Int(Laenge_A_Zuschn * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 65 * Matlistaenge + x1_Mat_vorh, drucker_y)
                e.Graphics.DrawString(Str(Int(Laenge_B_Zuschn * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 100 * Matlistaenge + x1_Mat_vorh, drucker_y)
                e.Graphics.DrawString(Str(Int(ScharBreite * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 220 * Matlistaenge + x1_Mat_vorh, drucker_y)
                e.Graphics.DrawString(Str(Int(Laenge_a_Deck * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 255 * Matlistaenge + x1_Mat_vorh, drucker_y)
                e.Graphics.DrawString(Str(Int(Laenge_b_Deck * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 290 * Matlistaenge + x1_Mat_vorh, drucker_y)

                If NGAUB > 0 And NDACH > 0 Then
                    ' Band length needed to cut this strip from a rectangle. With both angles
                    ' positive, that is the front cut length plus the rise of the upper end.
                    ' Where NGAUB is 0 or negative, or NDACH is 0, the front cut length alone
                    ' is taken. With both negative, the lower end falls away toward the back, so
                    ' the size of the negative Versatz_unten is added.
                    Bandlaenge_Schar = Laenge_A_Zuschn + Versatz_oben
                    If Radio_rechte_Seite.Checked Then
                        ' The side decides which offset goes in column C or D and c or d, so
                        ' the columns match the letters in the key for that side.
                        e.Graphics.DrawString(Str(Int(Versatz_unten * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 135 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int(Versatz_oben * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 170 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        ' c and d are the cover drops, the strip width times each tangent, in the
                        ' order the key for this side shows.
                        e.Graphics.DrawString(Str(Int(breite_y_aB * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 325 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int(breite_x_aB * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 360 * Matlistaenge + x1_Mat_vorh, drucker_y)
                    End If
                    If Radio_linke_Seite.Checked Then
                        e.Graphics.DrawString(Str(Int(Versatz_oben * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 135 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int(Versatz_unten * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 170 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int(breite_x_aB * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 325 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int(breite_y_aB * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 360 * Matlistaenge + x1_Mat_vorh, drucker_y)
                    End If
                End If
                ' A level upper edge gives a Versatz_oben of 0, so only the lower offset is
                ' printed: in C and c for the right side, and in D and d for the left side. With
                ' both angles 0, this block and the NDACH = 0 block both run, and both set
                ' Bandlaenge_Schar to the front cut length.
                If NGAUB = 0 Then
                    Bandlaenge_Schar = Laenge_A_Zuschn
                    If Radio_rechte_Seite.Checked Then
                        e.Graphics.DrawString(Str(Int(Versatz_unten * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 135 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int(breite_y_aB * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 325 * Matlistaenge + x1_Mat_vorh, drucker_y)
                    End If
                    If Radio_linke_Seite.Checked Then
                        e.Graphics.DrawString(Str(Int(Versatz_unten * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 170 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int(breite_y_aB * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 360 * Matlistaenge + x1_Mat_vorh, drucker_y)
                    End If
                End If
                ' (v * R - 0.5) * -1 equals -v * R + 0.5, so the negative upper values print as
                ' their magnitude, rounded half up.
                If NGAUB < 0 And NDACH > 0 Then
                    Bandlaenge_Schar = Laenge_A_Zuschn
                    If Radio_rechte_Seite.Checked Then
                        e.Graphics.DrawString(Str(Int(Versatz_unten * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 135 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int((Versatz_oben * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 170 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int(breite_y_aB * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 325 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int((breite_x_aB * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 360 * Matlistaenge + x1_Mat_vorh, drucker_y)
                    End If
                    If Radio_linke_Seite.Checked Then
                        e.Graphics.DrawString(Str(Int((Versatz_oben * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 135 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int(Versatz_unten * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 170 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int((breite_x_aB * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 325 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int(breite_y_aB * Rund_fak + 0.5) / Rund_fak), Drucker_Schrift, Brushes.Black, 360 * Matlistaenge + x1_Mat_vorh, drucker_y)
                    End If
                End If
                ' A level lower edge gives a Versatz_unten of 0, so only the upper offset and drop
                ' are printed, as magnitudes.
                If NDACH = 0 Then
                    Bandlaenge_Schar = Laenge_A_Zuschn
                    If Radio_rechte_Seite.Checked Then
                        e.Graphics.DrawString(Str(Int((Versatz_oben * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 170 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int((breite_x_aB * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 360 * Matlistaenge + x1_Mat_vorh, drucker_y)
                    End If
                    If Radio_linke_Seite.Checked Then
                        e.Graphics.DrawString(Str(Int((Versatz_oben * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 135 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int((breite_x_aB * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 325 * Matlistaenge + x1_Mat_vorh, drucker_y)
                    End If
                End If
                ' Example: an A of 92.6 and a Versatz_unten of -10 give a rectangle length of
                ' 102.6.
                If NGAUB < 0 And NDACH < 0 Then
                    Bandlaenge_Schar = Laenge_A_Zuschn - Versatz_unten
                    If Radio_rechte_Seite.Checked Then
                        e.Graphics.DrawString(Str(Int((Versatz_unten * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 135 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int((Versatz_oben * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 170 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int((breite_y_aB * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 325 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int((breite_x_aB * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 360 * Matlistaenge + x1_Mat_vorh, drucker_y)
                    End If
                    If Radio_linke_Seite.Checked Then
                        e.Graphics.DrawString(Str(Int((Versatz_oben * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 135 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int((Versatz_unten * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 170 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int((breite_x_aB * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 325 * Matlistaenge + x1_Mat_vorh, drucker_y)
                        e.Graphics.DrawString(Str(Int((breite_y_aB * Rund_fak - 0.5) * -1) / Rund_fak), Drucker_Schrift, Brushes.Black, 360 * Matlistaenge + x1_Mat_vorh, drucker_y)
                    End If
                End If
                ' Strip 1 always counts its full rectangle length, also in case 2b.
                If skizzenfaktor = 1 Then
                    Bandlaenge_Schar_gedreht = Bandlaenge_Schar
                Else
                    ' Estimate for 2b, where every second strip may be turned around.
                    ' skizzenfaktor / 2 is a floating division, so it equals its Int only for
                    ' even numbers. Even strips then count the rear cut length B, odd strips
                    ' from 3 on count the front cut length A, and strip 1 keeps its full
                    ' rectangle length.
                    If skizzenfaktor / 2 = Int(skizzenfaktor / 2) Then
                        ' Example with four strips: strip 1 counts its rectangle, strip 2 counts
                        ' B, strip 3 counts A, and strip 4 counts B.
                        Bandlaenge_Schar_gedreht = Laenge_B_Zuschn
                    Else
                        Bandlaenge_Schar_gedreht = Laenge_A_Zuschn
                    End If
                End If
                ' One row per strip. With many strips, the rows run on toward the bottom of
                ' the page.
                drucker_y = drucker_y + drucker_x1
                ' The strip advance matches the cut section, so each row uses that strip's start
                ' heights.
                If skizzenfaktor = 1 Then
                    Laenge_Rest = Laenge_Rest - DeckBREITE1
                Else
                    Laenge_Rest = Laenge_Rest - DeckBREITE
                End If
                ycr = Laenge_Rest * t_alpha
                ycl = Laenge_Rest * t_beta
                ' The next front seam starts one expansion gap past this strip's rear seam.
                x_r = xo + Dehnungsabstand
                x_l = yo + Dehnungsabstand
                ' The totals add up only the strips listed in this loop. They feed the band
                ' lengths in section 2.
                Bandlaenge_gesamt = Bandlaenge_gesamt + Bandlaenge_Schar
                Bandlaenge_gedreht = Bandlaenge_gedreht + Bandlaenge_Schar_gedreht
            Next

            'Fläche der Seitenbacke
            Dim Halbumfang As Single
            Dim Dreieckflaeche As Single
            Dim Winkel_vorn As Single
            Dim t_unten As Single
            Dim t_vorn As Single
            Dim Abschnitt_unten As Single
            Dim Abschnitt_vorn As Single
            Dim Flaeche_Zwickel As Single
            Dim Flaeche_Wasserlauf As Single
            Dim Flaeche_netto_m2 As Single
            Dim Flaeche_Wasserlauf_m2 As Single
            Dim Flaeche_Aufmass_m2 As Single
            Dim EFV_Faktor As Single
            Dim EFV_Prozent As Single
            Dim Zugabe_vorn_Fl As Single
            Dim Zugabe_unten_Fl As Single
            Dim Zugabe_oben_Fl As Single
            Dim Zugaben_m2 As Single
            Dim Zugaben_EFV_m2 As Single
            Dim Gesamtmaterial_1 As Single
            Dim Prozent_1 As Single
            Dim Gesamtmaterial_2a As Single
            Dim Prozent_2a As Single
            Dim Gesamtmaterial_2b As Single
            Dim Prozent_2b As Single

            ' Half of the perimeter of the cheek triangle. Example: sides 150, 300 and 250 give
            ' 350.
            Halbumfang = (HOEHE + LDACH + LGAUB) / 2
            ' Heron's formula: the cheek triangle's area from its three sides HOEHE, LDACH and
            ' LGAUB, in square units of Einheit. Example: sides 3, 4 and 5 give a half
            ' perimeter of 6 and sqrt(6 * 3 * 2 * 1) = 6. If the sides cannot form a triangle,
            ' the product is negative, Sqrt returns NaN, and every figure derived from the
            ' area prints as NaN.
            Dreieckflaeche = Sqrt(Halbumfang * (Halbumfang - HOEHE) * (Halbumfang - LDACH) * (Halbumfang - LGAUB))
            ' Val reads the leading number of the text box and uses "." as the decimal
            ' separator whatever the culture. Text without a leading number gives 0.
            Mass_Seitenblech = Val(Text_h_bis_Wasserlauf.Text)
            ' Winkel_vorn is the triangle's third interior angle. At the lower front corner, a
            ' band of height Mass_Seitenblech reaches along each side by height / tan(angle).
            ' The corner piece is then (run_unten + run_vorn) * height / 2, and the band along
            ' the lower side adds LDACH * height. Example: height 10, W_unten 45, W_oben 90,
            ' so Winkel_vorn is 45, both runs are 10, the corner piece is 100, and with LDACH
            ' 200 the total is 2100.
            Winkel_vorn = 180 - W_oben - W_unten
            ' The tangents feed the corner runs. An angle of 90 degrees makes the run close to 0.
            t_unten = Tan(W_unten * PI / 180)
            t_vorn = Tan(Winkel_vorn * PI / 180)
            Abschnitt_unten = Mass_Seitenblech / t_unten
            Abschnitt_vorn = Mass_Seitenblech / t_vorn
            Flaeche_Zwickel = (Abschnitt_unten + Abschnitt_vorn) * Mass_Seitenblech / 2
            Flaeche_Wasserlauf = LDACH * Mass_Seitenblech + Flaeche_Zwickel
            ' With a distance of 0, the area block is skipped and the material heading moves
            ' up to Mat_tab_logo + 40, so the two layouts do not overlap.
            If Mass_Seitenblech <> 0 Then
                ' The area block starts at y 510 in the right-hand column, above the level of the
                ' keys.
                drucker_y = Mat_tab_logo
                e.Graphics.DrawString("Fläche der Seitenbacke", fette_Schrift, Brushes.Black, x_Matliste, drucker_y)
                drucker_y = drucker_y + 1.3 * drucker_x1
                If Einheit = " cm" Then
                    ' Converts square units to square metres: 10 000 cm² or 1 000 000 mm² per
                    ' m². For any other unit the value stays 0.
                    Flaeche_netto_m2 = Dreieckflaeche / 10000
                End If
                If Einheit = " mm" Then
                    Flaeche_netto_m2 = Dreieckflaeche / 1000000
                End If
                ' Areas print at x_Matliste + 135 = 695, with three decimals by Int(x * 1000 +
                ' 0.5) / 1000.
                e.Graphics.DrawString("Netto:  ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
                e.Graphics.DrawString(Str(Int(Flaeche_netto_m2 * 1000 + 0.5) / 1000) & " m²", Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
                drucker_y = drucker_y + drucker_x1
                ' The caption repeats the distance read from the text box, with its unit.
                If Einheit = " cm" Then
                    e.Graphics.DrawString("bei " & Str(Int(Mass_Seitenblech * 1000 + 0.5) / 1000) & " cm Abstand", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
                End If
                If Einheit = " mm" Then
                    e.Graphics.DrawString("bei " & Str(Int(Mass_Seitenblech * 1000 + 0.5) / 1000) & " mm Abstand", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
                End If
                drucker_y = drucker_y + drucker_x1
                ' The area from the lower side up to the given distance, converted like the net
                ' area.
                If Einheit = " cm" Then
                    Flaeche_Wasserlauf_m2 = Flaeche_Wasserlauf / 10000
                End If
                If Einheit = " mm" Then
                    Flaeche_Wasserlauf_m2 = Flaeche_Wasserlauf / 1000000
                End If
                e.Graphics.DrawString("zum Wasserlauf    +", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
                e.Graphics.DrawString(Str(Int(Flaeche_Wasserlauf_m2 * 1000 + 0.5) / 1000) & " m²", Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
                drucker_y = drucker_y + drucker_x1
                ' Area for the survey: the triangle plus the strip toward the lower side.
                If Einheit = " cm" Then
                    Flaeche_Aufmass_m2 = (Dreieckflaeche + Flaeche_Wasserlauf) / 10000
                End If
                If Einheit = " mm" Then
                    Flaeche_Aufmass_m2 = (Dreieckflaeche + Flaeche_Wasserlauf) / 1000000
                End If
                e.Graphics.DrawString("für das Aufmaß:   ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
                e.Graphics.DrawString(Str(Int(Flaeche_Aufmass_m2 * 1000 + 0.5) / 1000) & " m²", Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
                ' The material block then starts 30 below.
                drucker_y = drucker_y + 1.5 * drucker_x1
            Else
                ' With no area block, the material block starts at y 550.
                drucker_y = Mat_tab_logo + 40
            End If

            'Materialbedarf
            e.Graphics.DrawString("Materialbedarf", fette_Schrift, Brushes.Black, x_Matliste, drucker_y)
            drucker_y = drucker_y + 1.5 * drucker_x1
            e.Graphics.DrawString("1. Mit der Fläche berechnet:", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            drucker_y = drucker_y + drucker_x1
            ' The net area is computed again here, so it is set even when the area block above was
            ' skipped.
            If Einheit = " cm" Then
                Flaeche_netto_m2 = Dreieckflaeche / 10000
            End If
            If Einheit = " mm" Then
                Flaeche_netto_m2 = Dreieckflaeche / 1000000
            End If
            e.Graphics.DrawString("Dreieckfläche (1) = ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            e.Graphics.DrawString(Str(Int(Flaeche_netto_m2 * 1000 + 0.5) / 1000) & " m²", Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
            drucker_y = drucker_y + drucker_x1
            ' Seam loss: the band width over the cover width. Example: band width 60, cover
            ' width 50 gives a factor of 1.2 and 20 %. The allowance areas below are
            ' multiplied by the same factor.
            EFV_Faktor = Bandbreite / DeckBREITE
            ' This equals (EFV_Faktor - 1) * 100 and is printed to one decimal.
            EFV_Prozent = 100 * (Bandbreite - DeckBREITE) / DeckBREITE
            e.Graphics.DrawString("Einfalzverlust (EFV): ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            e.Graphics.DrawString(Str(Int(EFV_Prozent * 10 + 0.5) / 10) & " %", Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
            drucker_y = drucker_y + drucker_x1
            e.Graphics.DrawString("Dreieckfl. (mit EFV) = ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            e.Graphics.DrawString(Str(Int(Flaeche_netto_m2 * EFV_Faktor * 1000 + 0.5) / 1000) & " m²", Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
            drucker_y = drucker_y + drucker_x1
            If FALZRICHTUNG = "nach vorn" Then
                ' The front allowance replaces the front upstand that the seam-loss factor
                ' already counts. Only the part of ZUGABS1 beyond that upstand is added as
                ' area. For any other FALZRICHTUNG text it stays 0.
                Zugabe_vorn_Fl = HOEHE * (ZUGABS1 - Grossfalz)
            End If
            ' With "nach hinten" the front upstand is the small one, so only the part of ZUGABS1
            ' beyond Kleinfalz counts.
            If FALZRICHTUNG = "nach hinten" Then
                Zugabe_vorn_Fl = HOEHE * (ZUGABS1 - Kleinfalz)
            End If
            ' Each allowance area is the side length times its allowance. Example: LDACH 300 with
            ' ZUGABSUNT 5 gives 1500, which is 0.15 m² in cm.
            Zugabe_unten_Fl = LDACH * ZUGABSUNT
            Zugabe_oben_Fl = LGAUB * ZUGABSOB
            ' Unit conversion as for the net area. Other unit texts leave Zugaben_m2 at 0.
            If Einheit = " cm" Then
                Zugaben_m2 = (Zugabe_vorn_Fl + Zugabe_unten_Fl + Zugabe_oben_Fl) / 10000
            End If
            If Einheit = " mm" Then
                Zugaben_m2 = (Zugabe_vorn_Fl + Zugabe_unten_Fl + Zugabe_oben_Fl) / 1000000
            End If
            ' The allowances get the same seam-loss factor as the triangle.
            Zugaben_EFV_m2 = Zugaben_m2 * EFV_Faktor
            e.Graphics.DrawString("Zugaben (mit EFV)= ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            e.Graphics.DrawString(Str(Int(Zugaben_EFV_m2 * 1000 + 0.5) / 1000) & " m²", Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
            drucker_y = drucker_y + drucker_x1
            ' Example: a net area of 1.0 m², a factor of 1.2 and allowances of 0.1 m² give 1.2 +
            ' 0.12 = 1.32 m², printed as 132 %.
            Gesamtmaterial_1 = Flaeche_netto_m2 * EFV_Faktor + Zugaben_EFV_m2
            e.Graphics.DrawString("Gesamtmaterial = ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            e.Graphics.DrawString(Str(Int(Gesamtmaterial_1 * 1000 + 0.5) / 1000) & " m²", Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
            drucker_y = drucker_y + drucker_x1
            ' Each total is shown as a percentage of the net triangle area. A Single division
            ' by a zero area does not fail: it prints infinity or NaN.
            Prozent_1 = Gesamtmaterial_1 * 100 / Flaeche_netto_m2
            ' Str adds a leading space, so the text reads "das sind 132 % der Fläche (1)".
            e.Graphics.DrawString("das sind" & Str(Int(Prozent_1 * 10 + 0.5) / 10) & " % der Fläche (1)", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            drucker_y = drucker_y + 1.5 * drucker_x1
            ' Method 2 uses the band lengths summed in the table loop, times the band width.
            e.Graphics.DrawString("2. Mit der Bandlänge berechnet:", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            drucker_y = drucker_y + drucker_x1
            e.Graphics.DrawString("a) wenn jede Schar aus einem ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            drucker_y = drucker_y + drucker_x1
            e.Graphics.DrawString("Rechteck zugeschnitten wird:", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            drucker_y = drucker_y + drucker_x1
            e.Graphics.DrawString("Bandlänge = ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            ' Einheit already starts with a space, so the extra " " puts two spaces before the
            ' unit.
            e.Graphics.DrawString(Str(Int(Bandlaenge_gesamt * Rund_fak + 0.5) / Rund_fak) & " " & Einheit, Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
            drucker_y = drucker_y + drucker_x1
            ' Example: a band length of 800 cm and a band width of 60 cm give 48000 cm², which is
            ' 4.8 m², or 480 % of a net area of 1.0 m².
            If Einheit = " cm" Then
                Gesamtmaterial_2a = Bandlaenge_gesamt * Bandbreite / 10000
            End If
            If Einheit = " mm" Then
                Gesamtmaterial_2a = Bandlaenge_gesamt * Bandbreite / 1000000
            End If
            e.Graphics.DrawString("Gesamtmaterial = ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            e.Graphics.DrawString(Str(Int(Gesamtmaterial_2a * 1000 + 0.5) / 1000) & " m²", Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
            drucker_y = drucker_y + drucker_x1
            ' Same percentage rule as in method 1.
            Prozent_2a = Gesamtmaterial_2a * 100 / Flaeche_netto_m2
            e.Graphics.DrawString("das sind" & Str(Int(Prozent_2a * 10 + 0.5) / 10) & " % der Fläche (1)", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            drucker_y = drucker_y + 1.5 * drucker_x1
            ' Case 2b uses the estimate from the table loop, in which strips from 2 on count A or
            ' B alternately.
            e.Graphics.DrawString("b) wenn jede zweite Schar ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            drucker_y = drucker_y + drucker_x1
            e.Graphics.DrawString("gedreht werden kann (etwa):", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            drucker_y = drucker_y + drucker_x1
            e.Graphics.DrawString("Bandlänge = ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            e.Graphics.DrawString(Str(Int(Bandlaenge_gedreht * Rund_fak + 0.5) / Rund_fak) & " " & Einheit, Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
            drucker_y = drucker_y + drucker_x1
            ' Converted in the same way as case 2a.
            If Einheit = " cm" Then
                Gesamtmaterial_2b = Bandlaenge_gedreht * Bandbreite / 10000
            End If
            If Einheit = " mm" Then
                Gesamtmaterial_2b = Bandlaenge_gedreht * Bandbreite / 1000000
            End If
            e.Graphics.DrawString("Gesamtmaterial = ", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
            e.Graphics.DrawString(Str(Int(Gesamtmaterial_2b * 1000 + 0.5) / 1000) & " m²", Drucker_Schrift, Brushes.Black, x_Matliste + 135, drucker_y)
            drucker_y = drucker_y + drucker_x1
            ' The percentage of the net area, as for the other two totals.
            Prozent_2b = Gesamtmaterial_2b * 100 / Flaeche_netto_m2
            e.Graphics.DrawString("das sind" & Str(Int(Prozent_2b * 10 + 0.5) / 10) & " % der Fläche (1)", Drucker_Schrift, Brushes.Black, x_Matliste, drucker_y)
        End If
#End Region

    End Sub
#End Region

End Class
