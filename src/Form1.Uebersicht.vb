' Paints the overview sheet of the dormer-cheek calculation onto Picture_Ausgabe_Uebersicht: a
' header with company and object data, the input values in three columns chosen by the checked
' input mode, unit and side, and a scaled sketch of the cheek divided into numbered strips. All
' values come from form-level fields and radio buttons, so the calculation must have filled them
' before the box repaints. Text rows advance one shared y cursor, while the sketch maps cheek
' coordinates through a single scale factor and start offset and mirrors x for the left side.
' Painting changes the width of the form-level pen schwarzeLinie and leaves the last strip width
' in the field ScharBreite.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Picture_Ausgabe_Uebersicht_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture_Ausgabe_Uebersicht.Paint
        ' The 6 pt font is used only for the rotated edge lengths in the sketch, 8 pt for ordinary
        ' text, bold for headings and strip numbers, and bold underlined for the title.
        Dim E_Font_01 As Font = New Font("Arial", 6)
        Dim E_Font_02 As Font = New Font("Arial", 8)
        Dim E_Font_04 As Font = New Font("Arial", 8, FontStyle.Bold)
        Dim E_Font_06 As Font = New Font("Arial", 8, FontStyle.Underline Or FontStyle.Bold)
        ' The pens are form-level, so their widths are reset here because the strip loop below
        ' leaves schwarzeLinie at whatever width it set last.
        schwarzeLinie.Width = 1
        roteLinie.Width = 1

        ' Adressfeld beim Drucken
        Dim DruckBereich_x_spalte_1 As Single = 30
        Dim DruckBereich_x_spalte_3 As Single = 380
        Dim DruckBereich_x_spalte_4 As Single = 230
        Dim DruckBereich_x_spalte_5 As Single = 430
        Dim Kursor_start_x As Single
        ' Horizontal gap between a label and its value inside the same column, so values start 115
        ' units right of the column's x.
        Kursor_start_x = 115
        Dim DruckBereich_x_abs1 As Single
        Dim DruckBereich_x_abs2 As Single
        ' Variablentext vom Bildschirm
        Dim DruckBereich_y_abs1 As Integer = 12
        ' Adressfeld beim Drucken
        Dim Kursor_start_y As Integer = 10
        ' Company block in the right column, one 12-unit row per line.
        e.Graphics.DrawString(Firmen_Name, E_Font_04, Brushes.Black, DruckBereich_x_spalte_3, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1
        e.Graphics.DrawString(Firma_Strasse, E_Font_02, Brushes.Black, DruckBereich_x_spalte_3, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1
        e.Graphics.DrawString(Firma_PLZ_Ort, E_Font_02, Brushes.Black, DruckBereich_x_spalte_3, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1
        e.Graphics.DrawString(Tel_Fax_usw, E_Font_02, Brushes.Black, DruckBereich_x_spalte_3, Kursor_start_y)
        ' The y cursor goes back to 10 so the title shares its top row with the company block
        ' instead of starting below it.
        Kursor_start_y = 10
        e.Graphics.DrawString("Berechnung von Gaubenbacken", E_Font_06, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1 * 3
        e.Graphics.DrawString("Objekt:", E_Font_04, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        ' Multiplying the Integer cursor by a fractional factor yields a Double that is rounded
        ' back into the Integer, so 12 * 1.2 = 14.4 adds 14 units.
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1 * 1.2
        e.Graphics.DrawString(Objekt_Name, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        e.Graphics.DrawString(Objekt_Bemerkung_1, E_Font_02, Brushes.Black, DruckBereich_x_spalte_4, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1
        e.Graphics.DrawString(Objekt_Anschrift, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        e.Graphics.DrawString(Objekt_Bemerkung_2, E_Font_02, Brushes.Black, DruckBereich_x_spalte_4, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1
        e.Graphics.DrawString(Objekt_Ort, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        e.Graphics.DrawString(Objekt_Bemerkung_3, E_Font_02, Brushes.Black, DruckBereich_x_spalte_4, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1
        e.Graphics.DrawString("Tel/Fax: " & Objekt_Tel_Fax, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        e.Graphics.DrawString(Objekt_Bemerkung_4, E_Font_02, Brushes.Black, DruckBereich_x_spalte_4, Kursor_start_y)

        ' Berechnung beim Drucken
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1 * 1.5
        ' Settings rows: the left column holds lengths or angles depending on the input mode, the
        ' middle column holds fold data and cover widths, and the right column holds the fold
        ' direction and unit.
        e.Graphics.DrawString("Vorgaben:", E_Font_04, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1
        e.Graphics.DrawString("Länge vorn: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        ' Str puts a leading space before non-negative numbers, which separates the value from the
        ' label.
        e.Graphics.DrawString(Str(HOEHE) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
        e.Graphics.DrawString("Bandbreite: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_4, Kursor_start_y)
        e.Graphics.DrawString(Str(Bandbreite) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_4 + Kursor_start_x, Kursor_start_y)
        e.Graphics.DrawString("Falzrichtung", E_Font_02, Brushes.Black, DruckBereich_x_spalte_5, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1

        ' Which of the following blocks fills the left cell of this row depends on the checked
        ' input-mode radio button; each one writes to the same position.
        If Radio_drei_Laengen.Checked Then
            e.Graphics.DrawString("Länge oben: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
            e.Graphics.DrawString(Str(LGAUB) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
        End If

        If Radio_drei_Laengen.Checked Then
            e.Graphics.DrawString("Länge oben: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
            e.Graphics.DrawString(Str(LGAUB) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
        End If

        If Radio_vorn_plus_2Winkel.Checked Then
            If Radio_Neigung_oben.Checked = True Then
                e.Graphics.DrawString("Neigung Gaubendach: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
                ' The ".0" format gives one decimal place, so a pitch of 35.25 prints as 35.3
                ' (rounded) followed by " Grad".
                e.Graphics.DrawString(Str(Format(NGAUB, ".0")) & " Grad", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
            Else
                e.Graphics.DrawString("Innenwinkel oben: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
                e.Graphics.DrawString(Str(Format(W_oben, ".0")) & " Grad", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
            End If
        End If

        If Radio_Laenge_und_Winkel_oben.Checked Then
            e.Graphics.DrawString("Länge oben: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
            ' Rounds to a step of 1/Rund_fak: with Rund_fak of 10, 12.34 gives Int(123.4 + 0.5) =
            ' 123 and prints 12.3.
            e.Graphics.DrawString(Str(Int(LGAUB * Rund_fak + 0.5) / Rund_fak) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
        End If

        If Radio_Laenge_und_Winkel_unten.Checked Then
            e.Graphics.DrawString("Länge unten: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
            e.Graphics.DrawString(Str(Int(LDACH * Rund_fak + 0.5) / Rund_fak) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
        End If


        e.Graphics.DrawString("gr. Aufkantung: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_4, Kursor_start_y)
        e.Graphics.DrawString(Str(Grossfalz) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_4 + Kursor_start_x, Kursor_start_y)
        e.Graphics.DrawString(FALZRICHTUNG, E_Font_02, Brushes.Black, DruckBereich_x_spalte_5, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1

        ' Third settings row; again only the blocks for the checked mode write its left cell.
        If Radio_drei_Laengen.Checked Then
            e.Graphics.DrawString("Länge unten: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
            e.Graphics.DrawString(Str(Int(LDACH * Rund_fak + 0.5) / Rund_fak) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
        End If

        If Radio_vorn_plus_2Winkel.Checked Then
            If Radio_Neigung_unten.Checked = True Then
                e.Graphics.DrawString("Neigung Hauptdach: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
                e.Graphics.DrawString(Str(Format(NDACH, ".0")) & " Grad", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
            Else
                e.Graphics.DrawString("Innenwinkel unten: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
                e.Graphics.DrawString(Str(Format(W_unten, ".0")) & " Grad", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
            End If
        End If

        If Radio_Laenge_und_Winkel_oben.Checked Then
            If Radio_Neigung_oben.Checked = True Then
                e.Graphics.DrawString("Neigung Gaubendach: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
                e.Graphics.DrawString(Str(Format(NGAUB, ".0")) & " Grad", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
            Else
                e.Graphics.DrawString("Innenwinkel oben: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
                e.Graphics.DrawString(Str(Format(W_oben, ".0")) & " Grad", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
            End If
        End If

        If Radio_Laenge_und_Winkel_unten.Checked Then
            If Radio_Neigung_unten.Checked = True Then
                e.Graphics.DrawString("Neigung Hauptdach: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
                e.Graphics.DrawString(Str(Format(NDACH, ".0")) & " Grad", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
            Else
                e.Graphics.DrawString("Innenwinkel unten: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
                e.Graphics.DrawString(Str(Format(W_unten, ".0")) & " Grad", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
            End If
        End If

        e.Graphics.DrawString("kl. Aufkantung: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_4, Kursor_start_y)
        e.Graphics.DrawString(Str(Kleinfalz) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_4 + Kursor_start_x, Kursor_start_y)
        ' The unit note goes in the right column of the same row as the small fold.
        If Radio_Einheit_cm.Checked Then
            e.Graphics.DrawString("Maßeinheit: cm", E_Font_02, Brushes.Black, DruckBereich_x_spalte_5, Kursor_start_y)
        End If

        If Radio_Einheit_mm.Checked Then
            e.Graphics.DrawString("Maßeinheit: mm", E_Font_02, Brushes.Black, DruckBereich_x_spalte_5, Kursor_start_y)
        End If

        ' The last three settings rows put a length allowance on the left and a fold or
        ' cover-width value in the middle column.
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1
        e.Graphics.DrawString("Zugabe vorn: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        e.Graphics.DrawString(Str(ZUGABS1) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
        e.Graphics.DrawString("Dehnung i.d.Falzen: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_4, Kursor_start_y)
        e.Graphics.DrawString(Str(Dehnungsabstand) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_4 + Kursor_start_x, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1
        e.Graphics.DrawString("Zugabe oben: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        e.Graphics.DrawString(Str(ZUGABSOB) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
        e.Graphics.DrawString("Deckbr. Scharen: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_4, Kursor_start_y)
        e.Graphics.DrawString(Str(DeckBREITE) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_4 + Kursor_start_x, Kursor_start_y)
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1
        e.Graphics.DrawString("Zugabe unten: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        e.Graphics.DrawString(Str(ZUGABSUNT) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_1 + Kursor_start_x, Kursor_start_y)
        e.Graphics.DrawString("Deckbr. 1. Schar: ", E_Font_02, Brushes.Black, DruckBereich_x_spalte_4, Kursor_start_y)
        e.Graphics.DrawString(Str(DeckBREITE1) & Einheit, E_Font_02, Brushes.Black, DruckBereich_x_spalte_4 + Kursor_start_x, Kursor_start_y)
        ' The cursor grows by 12 * 1.5 = 18 before the sketch heading.
        Kursor_start_y = Kursor_start_y + DruckBereich_y_abs1 * 1.5

        If Radio_rechte_Seite.Checked Then
            e.Graphics.DrawString("Übersichts-Skizze der Gaubenbacke (rechte Seite):", E_Font_04, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        End If
        If Radio_linke_Seite.Checked Then
            e.Graphics.DrawString("Übersichts-Skizze der Gaubenbacke (linke Seite):", E_Font_04, Brushes.Black, DruckBereich_x_spalte_1, Kursor_start_y)
        End If

        ' Trig values of the dormer pitch NGAUB and the main roof pitch NDACH, converted from
        ' degrees to radians.
        Dim ygaub As Single
        Dim ydach As Single
        Dim xdach As Single
        Dim WYgaub As Single
        Dim WXdach As Single
        ygaub = Math.Sin(NGAUB * PI / 180)
        WYgaub = Math.Tan(NGAUB * PI / 180)
        ydach = Math.Sin(NDACH * PI / 180)
        xdach = Math.Cos(NDACH * PI / 180)
        WXdach = Math.Tan(NDACH * PI / 180)

        Dim LAnzahl_Scharen As Single
        Dim LDSchar_letzte As Single
        Dim WBreiteOFF As Single
        Dim HoeheUSGes As Single
        ' Horizontal run of the lower edge, which sets the sketch's x extent and the total width
        ' that is divided into strips.
        HoeheUSGes = xdach * LDACH
        ' Vertical extent of the sketch by sign case: both pitches non-negative use the lower
        ' edge's rise, a negative dormer pitch adds the upper edge's drop, and both non-positive
        ' use the upper edge only; if no case matches (positive NGAUB with negative NDACH),
        ' WBreiteOFF stays 0.
        If NGAUB >= 0 And NDACH >= 0 Then
            WBreiteOFF = LDACH * ydach
        End If
        If NGAUB < 0 And NDACH > 0 Then
            WBreiteOFF = (LDACH * ydach) + (LGAUB * ygaub * -1)
        End If
        If NGAUB <= 0 And NDACH <= 0 Then
            WBreiteOFF = (LGAUB * ygaub * -1)
        End If

        ' Strip count: the first strip takes DeckBREITE1, the remainder is divided by DeckBREITE
        ' and rounded up through +0.99, and the first strip is added back. With HoeheUSGes 100,
        ' DeckBREITE1 30 and DeckBREITE 25, (70/25 + 0.99) = 3.79 gives 3, so there are 4 strips.
        LAnzahl_Scharen = Int((HoeheUSGes - DeckBREITE1) / DeckBREITE + 0.99) + 1
        ' The last strip takes the remainder after the first and middle strips; in the example,
        ' 100 - 30 - 2 * 25 = 20.
        LDSchar_letzte = HoeheUSGes - DeckBREITE1 - ((LAnzahl_Scharen - 2) * DeckBREITE)
        ' When the total is no wider than the first strip, e.g. 20 against 30, Int(-0.4 + 0.99) =
        ' 0 gives one strip, and that strip spans the whole run.
        If LAnzahl_Scharen = 1 Then LDSchar_letzte = HoeheUSGes
        Dim Zwanz_x As Single
        Dim Zwanz_y As Single
        ' Size of the sketch area in drawing units (x extent 370, y extent 190); Zwanz_y and
        ' Zwanz_x are the offsets added to the x and y start points respectively.
        DruckBereich_x_abs1 = 370
        DruckBereich_x_abs2 = 190
        Zwanz_y = 110
        Zwanz_x = 225

        Dim Massst_1, Massst_2 As Single
        Dim DXo, DYo, DXu, DYu As Single
        Dim FuallXo, FuallYo, FuallXu, FuallYu As Single
        Dim Umrechnungsfaktor As Single
        Dim xstart As Integer
        Dim ystart As Integer
        Dim lauf As Integer

        ' One scale factor for both axes keeps the cheek's proportions, and taking the smaller one
        ' makes both extents fit. For example, 370/100 = 3.7 against 190/50 = 3.8 picks 3.7. A
        ' WBreiteOFF of 0 makes Massst_2 infinite in Single arithmetic, so Massst_1 wins.
        Massst_1 = DruckBereich_x_abs1 / HoeheUSGes
        Massst_2 = DruckBereich_x_abs2 / WBreiteOFF

        If Massst_1 < Massst_2 Then
            Umrechnungsfaktor = Massst_1
        Else
            Umrechnungsfaktor = Massst_2
        End If

        ' Centres the scaled sketch inside the area and then shifts it by the offsets; the results
        ' are rounded into Integers.
        xstart = DruckBereich_x_abs1 / 2 - (HoeheUSGes * Umrechnungsfaktor) / 2 + Zwanz_y
        ystart = DruckBereich_x_abs2 / 2 - (WBreiteOFF * Umrechnungsfaktor) / 2 + Zwanz_x

        ' A negative dormer pitch gives the upper edge negative y values, so the start is pushed
        ' down by that drop to keep the sketch inside the area.
        If NGAUB < 0 Then
            ystart = DruckBereich_x_abs2 / 2 - (WBreiteOFF * Umrechnungsfaktor) / 2 + Zwanz_x + (LGAUB * ygaub * -1 * Umrechnungsfaktor)
        End If


        ' Both edges begin at x 0: the upper edge at the dormer height LGAUB * sin(NGAUB) and the
        ' lower edge at LDACH * sin(NDACH). D* holds a strip's start boundary and Fuall* holds its
        ' end boundary.
        DXo = 0
        DYo = LGAUB * ygaub
        DXu = 0
        DYu = LDACH * ydach
        FuallXo = 0
        FuallYo = 0
        FuallXu = 0
        FuallYu = 0


        ' LAnzahl_Scharen is a Single, but it holds a whole number from Int, so the loop runs
        ' exactly that many times.
        For lauf = 1 To LAnzahl_Scharen
            If lauf = 1 Then
                ScharBreite = DeckBREITE1
            Else
                ScharBreite = DeckBREITE
            End If

            ' This is checked after the first-strip case, so with a single strip the width is
            ' LDSchar_letzte (the whole run), not DeckBREITE1.
            If lauf = LAnzahl_Scharen Then
                ScharBreite = LDSchar_letzte
            End If

            Dim DYverz As Single
            Dim DXverZ As Single
            ' Across one strip the upper edge changes y by width * tan(dormer pitch) and the lower
            ' edge by width * tan(main pitch).
            DYverz = ScharBreite * WYgaub
            DXverZ = ScharBreite * WXdach


            ' Both edges advance by the same strip width in x, so every strip boundary is a
            ' vertical segment between the two edges.
            FuallXo = FuallXo + ScharBreite
            FuallYo = DYo - DYverz

            FuallXu = FuallXu + ScharBreite
            FuallYu = DYu - DXverZ

            Dim Nummero_x As Single
            Dim Nummero_y As Single
            ' The number position is the average of the midpoints of the strip's start and end
            ' boundaries, roughly the centre of the strip.
            Nummero_x = (DXu - ((DXu - DXo) / 2) + (FuallXu - ((FuallXu - FuallXo) / 2))) / 2
            Nummero_y = (DYu - ((DYu - DYo) / 2) + (FuallYu - ((FuallYu - FuallYo) / 2))) / 2

            ' Right side: the upper and lower edges of each strip are drawn 2 wide as the outline,
            ' only the first start boundary is bold, and the other boundaries are 1 wide.
            If Radio_rechte_Seite.Checked Then
                schwarzeLinie.Width = 2

                e.Graphics.DrawLine(schwarzeLinie, DXo * Umrechnungsfaktor + xstart, DYo * Umrechnungsfaktor + ystart, FuallXo * Umrechnungsfaktor + xstart, FuallYo * Umrechnungsfaktor + ystart)
                e.Graphics.DrawLine(schwarzeLinie, DXu * Umrechnungsfaktor + xstart, DYu * Umrechnungsfaktor + ystart, FuallXu * Umrechnungsfaktor + xstart, FuallYu * Umrechnungsfaktor + ystart)

                If lauf = 1 Then : schwarzeLinie.Width = 2 : Else : schwarzeLinie.Width = 1 : End If
                e.Graphics.DrawLine(schwarzeLinie, DXo * Umrechnungsfaktor + xstart, DYo * Umrechnungsfaktor + ystart, DXu * Umrechnungsfaktor + xstart, DYu * Umrechnungsfaktor + ystart)

                schwarzeLinie.Width = 1
                e.Graphics.DrawLine(schwarzeLinie, FuallXo * Umrechnungsfaktor + xstart, FuallYo * Umrechnungsfaktor + ystart, FuallXu * Umrechnungsfaktor + xstart, FuallYu * Umrechnungsfaktor + ystart)

                ' The Integer loop counter is converted to text implicitly; the -5 and -10 offsets
                ' move the number up and to the left of the computed centre.
                e.Graphics.DrawString(lauf, E_Font_04, Brushes.Black, (Nummero_x * Umrechnungsfaktor) + xstart - 5, (Nummero_y * Umrechnungsfaktor) + ystart - 10)

                ' After a 270 degree rotation, a point (u, v) lands on the device at (v, -u), so
                ' passing -(y) as u and x as v puts the text at the unrotated point (x, y),
                ' reading upward. The label is the length of the start boundary, placed a third of
                ' that length up from the lower edge.
                e.Graphics.RotateTransform(270)
                e.Graphics.DrawString(Str(Int((DYu - DYo) * Rund_fak + 0.5) / Rund_fak), E_Font_01, Brushes.Black, ((DYu - ((DYu - DYo) / 3)) * Umrechnungsfaktor + ystart) * -1, (DXu * Umrechnungsfaktor) + xstart + 2)
                ' Adding 90 degrees completes a full turn, which restores the normal orientation
                ' for the next strip's lines and number.
                e.Graphics.RotateTransform(90)
            End If

            ' Left side: the same strips mirrored by drawing every x as HoeheUSGes - x, so strip 1
            ' starts at the right end of the sketch.
            If Radio_linke_Seite.Checked Then
                schwarzeLinie.Width = 2
                e.Graphics.DrawLine(schwarzeLinie, ((HoeheUSGes - DXo) * Umrechnungsfaktor) + xstart, DYo * Umrechnungsfaktor + ystart, ((HoeheUSGes - FuallXo) * Umrechnungsfaktor) + xstart, FuallYo * Umrechnungsfaktor + ystart)
                e.Graphics.DrawLine(schwarzeLinie, ((HoeheUSGes - DXu) * Umrechnungsfaktor) + xstart, DYu * Umrechnungsfaktor + ystart, ((HoeheUSGes - FuallXu) * Umrechnungsfaktor) + xstart, FuallYu * Umrechnungsfaktor + ystart)

                If lauf = 1 Then : schwarzeLinie.Width = 2 : Else : schwarzeLinie.Width = 1 : End If
                e.Graphics.DrawLine(schwarzeLinie, ((HoeheUSGes - DXo) * Umrechnungsfaktor) + xstart, DYo * Umrechnungsfaktor + ystart, ((HoeheUSGes - DXu) * Umrechnungsfaktor) + xstart, DYu * Umrechnungsfaktor + ystart)

                schwarzeLinie.Width = 1
                e.Graphics.DrawLine(schwarzeLinie, ((HoeheUSGes - FuallXo) * Umrechnungsfaktor) + xstart, FuallYo * Umrechnungsfaktor + ystart, ((HoeheUSGes - FuallXu) * Umrechnungsfaktor) + xstart, FuallYu * Umrechnungsfaktor + ystart)

                e.Graphics.DrawString(lauf, E_Font_04, Brushes.Black, ((HoeheUSGes - Nummero_x) * Umrechnungsfaktor) + xstart - 5, (Nummero_y * Umrechnungsfaktor) + ystart - 10)

                e.Graphics.RotateTransform(270)
                ' The mirrored edge label uses -12 instead of +2 so it sits on the other side of
                ' the boundary line.
                e.Graphics.DrawString(Str(Int((DYu - DYo) * Rund_fak + 0.5) / Rund_fak), E_Font_01, Brushes.Black, (((DYu + -((DYu - DYo) / 3)) * Umrechnungsfaktor) + ystart) * -1, ((HoeheUSGes - DXu) * Umrechnungsfaktor) + xstart - 12)
                e.Graphics.RotateTransform(90)
            End If

            ' Each strip's end boundary becomes the next strip's start boundary, which chains the
            ' strips without gaps.
            DXo = FuallXo
            DYo = FuallYo
            DXu = FuallXu
            DYu = FuallYu
        Next lauf
    End Sub

End Class
