' Draws the calculation sheet for one strip-covered area into a picture box: a sketch of the strip
' shape, a table of cut and cover measurements for each strip, and the material figures for the
' whole area. The single Paint handler reads angles, lengths, fold widths, allowances, unit and
' rounding factor from form fields, from the two side radio buttons and from one text box. It
' writes ScharBreite, Bandbreite_Schleife and Mass_Seitenblech back to form fields. Control runs
' top to bottom: header text, a shape label chosen from the signs of NGAUB and NDACH, the two
' sketches for that label, then a loop that walks the covered width strip by strip while adding up
' two band lengths. The area block comes last because it needs those totals and the triangle area
' from Heron's formula. Nothing is kept between calls, so every repaint recomputes all values from
' the current field contents.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Picture_Ausgabe_Kalkulationswerte_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture_Ausgabe_Kalkulationswerte.Paint

        ' sd ends up as the covered width of the last strip, the remainder left after the first
        ' strip and all full strips; it decides both the last strip's ScharBreite and its cut
        ' width.
        Dim sd As Single
        ' tonG and tocosinusG belong to NGAUB, tonD and tocosinusD to NDACH; a tangent turns a
        ' width into the offset along a slanted edge, and dividing by a cosine stretches an
        ' allowance measured square to that edge.
        Dim tonG, tocosinusG, tonD, tocosinusD, TiefeDa As Single
        ' Anzahl is the number of strips; it is a Single but serves as the upper bound of the
        ' Integer loop counter.
        Dim Dy1, ZusDy1, Anzahl As Single
        Dim Mabs1, Mabs2 As Single
        ' These hold running positions of the current strip along the two slanted sides (the Dyob
        ' family for the NGAUB side, the Dxob family for the NDACH side), at its near edge and its
        ' far edge.
        Dim ZusDyob, ZusDxob, ZusDyunt, ZusDyunt2, ZusDyunt3, ZusDy3, ZusDy1_U, ZusDy1_O As Single
        Dim ZusDxunt, ZusDxunt2, ZusDxob1, ZusDxob2 As Single
        Dim Zupafot, ZupafoL, Zupafot2, ZupafoL2 As Single
        Dim Lange_der_Dachseite_unten1, Lange_der_Dachseite_unten2, Lange_der_Dachseite_oben1, Lange_der_Dachseite_oben2 As Single
        Dim Dach_Seitenblech_unten_und_rechts, Dach_Seitenblech_unten_und_rechts1, Dach_Seitenblech_oben_und_links1 As Single
        Dim Bandlaenge_Schar, Bandlaengeges, Bandlaengeges_Wasserlauf As Single

        Dim Deckbreite_Wasserlauf As Single
        Dim Zugabe_Wasserlauf_oben As Single
        Dim Zugabe_Wasserlauf_unten As Single

        ' Areas converted to square metres for the material block; Fafak, FsFak and Fafab are
        ' percentages of the triangle area Fa5.
        Dim Fabru, Faauf, Fazug, Famit, Fafak As Single
        Dim Maggt, FsFak, Fsaufgep As Single

        Dim Zugabe_Falzhoehe As Single         ' Zugabe Feuchtigkeitssperre
        Dim Zugabe_Dachseite_unten As Single   'Zugabe an der Unterseite

        Dim Fa5, Fafab As Single

        Dim zaehlen As Integer

        Dim WinkGAU, WinkOb As Single
        Dim s, WinkFaFa, WinkOv, tonW_unten, tonW_oben, Fw1, Fw2, Fbackec, Kanstu As Single
        Dim EinfalzFakDA, EinfalzVerlust, Fadazu, tonH, tonmag, tocos As Single

        ' Shape label used to pick one of five sketches; it stays empty when no sign combination
        ' below matches, and then no shape is drawn.
        Dim Rechte_Seite_Linke_Seite As String

        Dim SchriftA, Schriftart_normal, SchriftF As Font
        Dim SchriftG As Font

        SchriftA = New Font("Arial", 8)
        Schriftart_normal = New Font("Arial", 10)
        SchriftF = New Font("Arial", 8, FontStyle.Bold)
        SchriftG = New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)


        ' schwarzeLinie is a form-level pen whose width is switched between 1 and 2 while drawing,
        ' so it is reset here so every repaint starts thin whatever width the last drawing left.
        schwarzeLinie.Width = 1
        roteLinie.Width = 1


        ' Layout in pixels: Buchstaben_Spalte is the x of the right-hand material column, Gun the
        ' x offset of the left sketch, and yUnterste_Linie (233) is used as the x offset of the
        ' right sketch.
        Dim Buchstaben_Spalte As Integer = 384
        Dim xSpalte_Buchstaben As Single = 15
        Dim Gun As Integer = 48
        Dim yUnterste_Linie As Integer = 125 + 105 + 3
        Dim NebenmassLinieLinks As Integer = xSpalte_Buchstaben - 24
        Dim NebenmassLinieRechts As Integer = xSpalte_Buchstaben - 15
        ' xZahlmass scales the table's column positions; at 1 the columns sit at their literal
        ' pixel values.
        Dim xZahlmass As Single = 1

        Dim yabstand_da As Single = 90
        Dim paras_b As Integer = 155
        Dim para As Integer = 25
        Dim abstand As Integer = 14
        Dim Halbabstand As Integer = 3


        e.Graphics.DrawString("Beim Druck dieser Darstellung werden der Firmenkopf und alle Objektangaben hier ausgedruckt.", SchriftF, Brushes.Black, xSpalte_Buchstaben, Halbabstand)
        ' Halbabstand is an Integer, so fractional steps are rounded on assignment: 3 + 14 * 1.5
        ' gives 24, and later 1.3 * 14 = 18.2 adds 18.
        Halbabstand = Halbabstand + (abstand * 1.5)
        e.Graphics.DrawString("Scharenmaße tabellarisch und Werte für die Kalkulation", SchriftG, Brushes.Black, xSpalte_Buchstaben, Halbabstand)
        Halbabstand = Halbabstand + (abstand * 1.5)

        Rechte_Seite_Linke_Seite = ""
        If Radio_rechte_Seite.Checked = True Then
            If NGAUB > 0 And NDACH > 0 Then Rechte_Seite_Linke_Seite = "beidseits nach rechts"
            If NGAUB = 0 Then Rechte_Seite_Linke_Seite = "90 Grad rechts"
            If NGAUB < 0 And NDACH > 0 Then Rechte_Seite_Linke_Seite = "beidseits nach innen"
            If NDACH = 0 Then Rechte_Seite_Linke_Seite = "90 Grad links"
            If NGAUB < 0 And NDACH < 0 Then Rechte_Seite_Linke_Seite = "beidseits nach links"
        End If
        ' The left side mirrors the right-hand cases: each label swaps rechts and links, and only
        ' "beidseits nach innen" is shared.
        If Radio_linke_Seite.Checked = True Then
            If NGAUB > 0 And NDACH > 0 Then Rechte_Seite_Linke_Seite = "beidseits nach links"
            If NGAUB = 0 Then Rechte_Seite_Linke_Seite = "90 Grad links"
            If NGAUB < 0 And NDACH > 0 Then Rechte_Seite_Linke_Seite = "beidseits nach innen"
            If NDACH = 0 Then Rechte_Seite_Linke_Seite = "90 Grad rechts"
            If NGAUB < 0 And NDACH < 0 Then Rechte_Seite_Linke_Seite = "beidseits nach rechts"
        End If

        schwarzeLinie.Width = 1
        ' Thin frame around the right sketch, a 99 by 39 box that the cover shape below fits into.
        e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 1 + yabstand_da, 1 + yUnterste_Linie, 40 + yabstand_da)
        e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 40 + yabstand_da, 100 + yUnterste_Linie, 40 + yabstand_da)
        e.Graphics.DrawLine(schwarzeLinie, 100 + yUnterste_Linie, 40 + yabstand_da, 100 + yUnterste_Linie, 1 + yabstand_da)
        e.Graphics.DrawLine(schwarzeLinie, 100 + yUnterste_Linie, 1 + yabstand_da, 1 + yUnterste_Linie, 1 + yabstand_da)

        schwarzeLinie.Width = 1
        ' Thin frame around the left sketch, drawn a few pixels larger on each side than the inner
        ' shape so the bold cut outline can follow it.
        e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, -3 + yabstand_da, 106 + Gun, -3 + yabstand_da)
        e.Graphics.DrawLine(schwarzeLinie, 106 + Gun, -3 + yabstand_da, 106 + Gun, 44 + yabstand_da)
        e.Graphics.DrawLine(schwarzeLinie, 106 + Gun, 44 + yabstand_da, -10 + Gun, 44 + yabstand_da)
        e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, 44 + yabstand_da, -10 + Gun, -3 + yabstand_da)

        ' Both side edges lean to the right. The top edge runs from 1 to 90 and the bottom edge
        ' from 30 to 100, so d marks the right slant at the top and c the left slant at the
        ' bottom.
        If Rechte_Seite_Linke_Seite = "beidseits nach rechts" Then
            If Radio_rechte_Seite.Checked = True Then
                ' The label beside each sketch reads "unten" for the right-hand side and "oben"
                ' for the left-hand side, so the same drawing serves both orientations.
                e.Graphics.DrawString("unten", Schriftart_normal, Brushes.Black, yUnterste_Linie - 25, (((1 + yabstand_da) + (40 + yabstand_da)) / 2) - 10)
            Else
                e.Graphics.DrawString("oben", Schriftart_normal, Brushes.Black, yUnterste_Linie - 25, (((1 + yabstand_da) + (40 + yabstand_da)) / 2) - 10)
            End If


            e.Graphics.DrawString("c", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 30 + yUnterste_Linie) / 2) - 10, 25 + yabstand_da)
            e.Graphics.DrawString("d", SchriftA, Brushes.Black, ((90 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, yabstand_da - 15)
            schwarzeLinie.Width = 2
            ' Bold outline of the cover shape, labelled with lower-case letters matching the
            ' Deckmaße columns a to d of the table.
            e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 1 + yabstand_da, 90 + yUnterste_Linie, +1 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 90 + yUnterste_Linie, +1 + yabstand_da, 100 + yUnterste_Linie, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 30 + yUnterste_Linie, 40 + yabstand_da, 100 + yUnterste_Linie, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 1 + yabstand_da, 30 + yUnterste_Linie, 40 + yabstand_da)

            e.Graphics.DrawString("b", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, 25 + yabstand_da)
            e.Graphics.DrawString("a", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, yabstand_da - 15)

            schwarzeLinie.Width = 1
            ' The same cover shape, drawn thin inside the left sketch so the space between it and
            ' the bold cut outline shows the allowances.
            e.Graphics.DrawLine(schwarzeLinie, 1 + Gun, 1 + yabstand_da, 90 + Gun, +1 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 90 + Gun, +1 + yabstand_da, 100 + Gun, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 30 + Gun, 40 + yabstand_da, 100 + Gun, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 1 + Gun, 1 + yabstand_da, 30 + Gun, 40 + yabstand_da)

            schwarzeLinie.Width = 2
            ' Bold cut outline labelled A to D, matching the Zuschnittmaße columns; its corners
            ' extend beyond the thin shape by the frame margins of 11 and 6 pixels and 3 or 4
            ' pixels in height.
            e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, -3 + yabstand_da, 94 + Gun, -3 + yabstand_da)
            e.Graphics.DrawString("A", SchriftA, Brushes.Black, ((1 + Gun + 100 + Gun) / 2) - 5, yabstand_da - 15 - 3)
            e.Graphics.DrawLine(schwarzeLinie, 94 + Gun, -3 + yabstand_da, 106 + Gun, 44 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 27 + Gun, 44 + yabstand_da, 106 + Gun, 44 + yabstand_da)
            e.Graphics.DrawString("B", SchriftA, Brushes.Black, ((1 + Gun + 100 + Gun) / 2) - 5, 25 + 1 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, -3 + yabstand_da, 27 + Gun, 44 + yabstand_da)
            schwarzeLinie.Width = 1
            If Radio_rechte_Seite.Checked = True Then
                e.Graphics.DrawString("unten", Schriftart_normal, Brushes.Black, Gun - 35, ((-3 + yabstand_da + 44 + yabstand_da) / 2) - 8)
            Else
                e.Graphics.DrawString("oben", Schriftart_normal, Brushes.Black, Gun - 35, ((-3 + yabstand_da + 44 + yabstand_da) / 2) - 8)
            End If
            e.Graphics.DrawString("C", SchriftA, Brushes.Black, ((1 + Gun + 30 + Gun) / 2) - 15, 25 + 3 + yabstand_da)
            e.Graphics.DrawString("D", SchriftA, Brushes.Black, ((90 + Gun + 100 + Gun) / 2) - 0, yabstand_da - 15 - 3)

        End If

        ' Right edge vertical: only the left edge slants, so c is still drawn but the table leaves
        ' the d column empty.
        If Rechte_Seite_Linke_Seite = "90 Grad rechts" Then
            If Radio_rechte_Seite.Checked = True Then
                e.Graphics.DrawString("unten", Schriftart_normal, Brushes.Black, yUnterste_Linie - 25, (((1 + yabstand_da) + (40 + yabstand_da)) / 2) - 10)
            Else
                e.Graphics.DrawString("oben", Schriftart_normal, Brushes.Black, yUnterste_Linie - 25, (((1 + yabstand_da) + (40 + yabstand_da)) / 2) - 10)
            End If


            e.Graphics.DrawString("c", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 30 + yUnterste_Linie) / 2) - 10, 25 + yabstand_da)
            e.Graphics.DrawString("d", SchriftA, Brushes.Black, ((90 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, yabstand_da - 15)
            schwarzeLinie.Width = 2
            ' Top and bottom edges both end at x 100 here, giving the vertical right side.
            e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 1 + yabstand_da, 100 + yUnterste_Linie, +1 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 100 + yUnterste_Linie, +1 + yabstand_da, 100 + yUnterste_Linie, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 30 + yUnterste_Linie, 40 + yabstand_da, 100 + yUnterste_Linie, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 1 + yabstand_da, 30 + yUnterste_Linie, 40 + yabstand_da)

            e.Graphics.DrawString("b", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, 25 + yabstand_da)
            e.Graphics.DrawString("a", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, yabstand_da - 15)

            schwarzeLinie.Width = 1
            e.Graphics.DrawLine(schwarzeLinie, 1 + Gun, 1 + yabstand_da, 100 + Gun, +1 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 100 + Gun, +1 + yabstand_da, 100 + Gun, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 30 + Gun, 40 + yabstand_da, 100 + Gun, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 1 + Gun, 1 + yabstand_da, 30 + Gun, 40 + yabstand_da)

            schwarzeLinie.Width = 2
            e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, -3 + yabstand_da, 106 + Gun, -3 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 106 + Gun, -3 + yabstand_da, 106 + Gun, 44 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 27 + Gun, 44 + yabstand_da, 106 + Gun, 44 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, -3 + yabstand_da, 27 + Gun, 44 + yabstand_da)
            e.Graphics.DrawString("A", SchriftA, Brushes.Black, ((1 + Gun + 100 + Gun) / 2) - 5, yabstand_da - 15 - 3)
            e.Graphics.DrawString("B", SchriftA, Brushes.Black, ((1 + Gun + 100 + Gun) / 2) - 5, 25 + 1 + yabstand_da)

            schwarzeLinie.Width = 1
            If Radio_rechte_Seite.Checked = True Then
                e.Graphics.DrawString("unten", Schriftart_normal, Brushes.Black, Gun - 35, ((-3 + yabstand_da + 44 + yabstand_da) / 2) - 8)
            Else
                e.Graphics.DrawString("oben", Schriftart_normal, Brushes.Black, Gun - 35, ((-3 + yabstand_da + 44 + yabstand_da) / 2) - 8)
            End If
            e.Graphics.DrawString("C", SchriftA, Brushes.Black, ((1 + Gun + 30 + Gun) / 2) - 15, 25 + 3 + yabstand_da)
            e.Graphics.DrawString("D", SchriftA, Brushes.Black, ((90 + Gun + 100 + Gun) / 2) - 0, yabstand_da - 15 - 3)

        End If


        ' The right edge slants inward from 100 at the top to 80 at the bottom, so both side edges
        ' narrow the shape downward and the d label moves below the shape.
        If Rechte_Seite_Linke_Seite = "beidseits nach innen" Then
            If Radio_rechte_Seite.Checked = True Then
                e.Graphics.DrawString("unten", Schriftart_normal, Brushes.Black, yUnterste_Linie - 25, (((1 + yabstand_da) + (40 + yabstand_da)) / 2) - 10)
            Else
                e.Graphics.DrawString("oben", Schriftart_normal, Brushes.Black, yUnterste_Linie - 25, (((1 + yabstand_da) + (40 + yabstand_da)) / 2) - 10)
            End If


            e.Graphics.DrawString("c", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 30 + yUnterste_Linie) / 2) - 10, 25 + yabstand_da)
            e.Graphics.DrawString("d", SchriftA, Brushes.Black, ((90 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, 25 + yabstand_da)
            schwarzeLinie.Width = 2
            e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 1 + yabstand_da, 100 + yUnterste_Linie, +1 + yabstand_da)
            ' Right edge inward; the bottom edge now runs from 30 to 80.
            e.Graphics.DrawLine(schwarzeLinie, 100 + yUnterste_Linie, +1 + yabstand_da, 80 + yUnterste_Linie, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 30 + yUnterste_Linie, 40 + yabstand_da, 80 + yUnterste_Linie, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 1 + yabstand_da, 30 + yUnterste_Linie, 40 + yabstand_da)

            e.Graphics.DrawString("b", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, 25 + yabstand_da)
            e.Graphics.DrawString("a", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, yabstand_da - 15)

            schwarzeLinie.Width = 1
            e.Graphics.DrawLine(schwarzeLinie, 1 + Gun, 1 + yabstand_da, 100 + Gun, +1 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 100 + Gun, +1 + yabstand_da, 80 + Gun, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 30 + Gun, 40 + yabstand_da, 80 + Gun, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 1 + Gun, 1 + yabstand_da, 30 + Gun, 40 + yabstand_da)

            schwarzeLinie.Width = 2
            e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, -3 + yabstand_da, 106 + Gun, -3 + yabstand_da)
            ' Outer cut outline follows the inward right edge, ending at 85 on the bottom line.
            e.Graphics.DrawLine(schwarzeLinie, 106 + Gun, -3 + yabstand_da, 85 + Gun, 44 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 27 + Gun, 44 + yabstand_da, 85 + Gun, 44 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, -3 + yabstand_da, 27 + Gun, 44 + yabstand_da)
            e.Graphics.DrawString("A", SchriftA, Brushes.Black, ((1 + Gun + 100 + Gun) / 2) - 5, yabstand_da - 15 - 3)
            e.Graphics.DrawString("B", SchriftA, Brushes.Black, ((1 + Gun + 100 + Gun) / 2) - 5, 25 + 1 + yabstand_da)

            schwarzeLinie.Width = 1
            If Radio_rechte_Seite.Checked = True Then
                e.Graphics.DrawString("unten", Schriftart_normal, Brushes.Black, Gun - 35, ((-3 + yabstand_da + 44 + yabstand_da) / 2) - 8)
            Else
                e.Graphics.DrawString("oben", Schriftart_normal, Brushes.Black, Gun - 35, ((-3 + yabstand_da + 44 + yabstand_da) / 2) - 8)
            End If
            e.Graphics.DrawString("C", SchriftA, Brushes.Black, ((1 + Gun + 30 + Gun) / 2) - 15, 25 + 3 + yabstand_da)
            e.Graphics.DrawString("D", SchriftA, Brushes.Black, ((90 + Gun + 100 + Gun) / 2) - 0, 25 + 3 + yabstand_da)

        End If

        ' Left edge vertical and right edge inward; the c label moves above the shape because the
        ' slant that remains starts at the top.
        If Rechte_Seite_Linke_Seite = "90 Grad links" Then
            If Radio_rechte_Seite.Checked = True Then
                e.Graphics.DrawString("unten", Schriftart_normal, Brushes.Black, yUnterste_Linie - 25, (((1 + yabstand_da) + (40 + yabstand_da)) / 2) - 10)
            Else
                e.Graphics.DrawString("oben", Schriftart_normal, Brushes.Black, yUnterste_Linie - 25, (((1 + yabstand_da) + (40 + yabstand_da)) / 2) - 10)
            End If


            e.Graphics.DrawString("c", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 30 + yUnterste_Linie) / 2) - 10, yabstand_da - 15)
            e.Graphics.DrawString("d", SchriftA, Brushes.Black, ((90 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, 25 + yabstand_da)
            schwarzeLinie.Width = 2
            e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 1 + yabstand_da, 100 + yUnterste_Linie, +1 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 100 + yUnterste_Linie, +1 + yabstand_da, 80 + yUnterste_Linie, 40 + yabstand_da)
            ' Bottom edge now starts at 1, directly under the top-left corner, giving the vertical
            ' left side.
            e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 40 + yabstand_da, 80 + yUnterste_Linie, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 1 + yabstand_da, 1 + yUnterste_Linie, 40 + yabstand_da)

            e.Graphics.DrawString("b", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, 25 + yabstand_da)
            e.Graphics.DrawString("a", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, yabstand_da - 15)

            schwarzeLinie.Width = 1
            e.Graphics.DrawLine(schwarzeLinie, 1 + Gun, 1 + yabstand_da, 100 + Gun, +1 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 100 + Gun, +1 + yabstand_da, 80 + Gun, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 1 + Gun, 40 + yabstand_da, 80 + Gun, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 1 + Gun, 1 + yabstand_da, 1 + Gun, 40 + yabstand_da)

            schwarzeLinie.Width = 2
            e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, -3 + yabstand_da, 106 + Gun, -3 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 106 + Gun, -3 + yabstand_da, 85 + Gun, 44 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, 44 + yabstand_da, 85 + Gun, 44 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, -3 + yabstand_da, -10 + Gun, 44 + yabstand_da)
            e.Graphics.DrawString("A", SchriftA, Brushes.Black, ((1 + Gun + 100 + Gun) / 2) - 5, yabstand_da - 15 - 3)
            e.Graphics.DrawString("B", SchriftA, Brushes.Black, ((1 + Gun + 100 + Gun) / 2) - 5, 25 + 1 + yabstand_da)

            schwarzeLinie.Width = 1
            If Radio_rechte_Seite.Checked = True Then
                e.Graphics.DrawString("unten", Schriftart_normal, Brushes.Black, Gun - 35, ((-3 + yabstand_da + 44 + yabstand_da) / 2) - 8)
            Else
                e.Graphics.DrawString("oben", Schriftart_normal, Brushes.Black, Gun - 35, ((-3 + yabstand_da + 44 + yabstand_da) / 2) - 8)
            End If
            e.Graphics.DrawString("C", SchriftA, Brushes.Black, ((1 + Gun + 30 + Gun) / 2) - 15, yabstand_da - 15 - 3)
            e.Graphics.DrawString("D", SchriftA, Brushes.Black, ((90 + Gun + 100 + Gun) / 2) - 0, 25 + 3 + yabstand_da)

        End If


        ' Both edges lean left: the top edge starts at 10 and the bottom at 1, so c sits above the
        ' left slant and d below the right one.
        If Rechte_Seite_Linke_Seite = "beidseits nach links" Then
            If Radio_rechte_Seite.Checked = True Then
                e.Graphics.DrawString("unten", Schriftart_normal, Brushes.Black, yUnterste_Linie - 25, (((1 + yabstand_da) + (40 + yabstand_da)) / 2) - 10)
            Else
                e.Graphics.DrawString("oben", Schriftart_normal, Brushes.Black, yUnterste_Linie - 25, (((1 + yabstand_da) + (40 + yabstand_da)) / 2) - 10)
            End If


            e.Graphics.DrawString("c", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 30 + yUnterste_Linie) / 2) - 20, yabstand_da - 15)
            e.Graphics.DrawString("d", SchriftA, Brushes.Black, ((90 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, 25 + yabstand_da)
            schwarzeLinie.Width = 2
            e.Graphics.DrawLine(schwarzeLinie, 10 + yUnterste_Linie, 1 + yabstand_da, 100 + yUnterste_Linie, +1 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 100 + yUnterste_Linie, +1 + yabstand_da, 80 + yUnterste_Linie, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 1 + yUnterste_Linie, 40 + yabstand_da, 80 + yUnterste_Linie, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 10 + yUnterste_Linie, 1 + yabstand_da, 1 + yUnterste_Linie, 40 + yabstand_da)

            e.Graphics.DrawString("b", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, 25 + yabstand_da)
            e.Graphics.DrawString("a", SchriftA, Brushes.Black, ((1 + yUnterste_Linie + 100 + yUnterste_Linie) / 2) - 5, yabstand_da - 15)

            schwarzeLinie.Width = 1
            e.Graphics.DrawLine(schwarzeLinie, 10 + Gun, 1 + yabstand_da, 100 + Gun, +1 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 100 + Gun, +1 + yabstand_da, 80 + Gun, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 1 + Gun, 40 + yabstand_da, 80 + Gun, 40 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 10 + Gun, 1 + yabstand_da, 1 + Gun, 40 + yabstand_da)

            schwarzeLinie.Width = 2
            e.Graphics.DrawLine(schwarzeLinie, 0 + Gun, -3 + yabstand_da, 106 + Gun, -3 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 106 + Gun, -3 + yabstand_da, 85 + Gun, 44 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, -10 + Gun, 44 + yabstand_da, 85 + Gun, 44 + yabstand_da)
            e.Graphics.DrawLine(schwarzeLinie, 0 + Gun, -3 + yabstand_da, -10 + Gun, 44 + yabstand_da)
            e.Graphics.DrawString("A", SchriftA, Brushes.Black, ((1 + Gun + 100 + Gun) / 2) - 5, yabstand_da - 15 - 3)
            e.Graphics.DrawString("B", SchriftA, Brushes.Black, ((1 + Gun + 100 + Gun) / 2) - 5, 25 + 1 + yabstand_da)

            schwarzeLinie.Width = 1
            If Radio_rechte_Seite.Checked = True Then
                e.Graphics.DrawString("unten", Schriftart_normal, Brushes.Black, Gun - 35, ((-3 + yabstand_da + 44 + yabstand_da) / 2) - 8)
            Else
                e.Graphics.DrawString("oben", Schriftart_normal, Brushes.Black, Gun - 35, ((-3 + yabstand_da + 44 + yabstand_da) / 2) - 8)
            End If
            ' The C label is shifted further left than in the other cases so it clears the
            ' leftward slant of the outline.
            e.Graphics.DrawString("C", SchriftA, Brushes.Black, ((1 + Gun + 30 + Gun) / 2) - 25, yabstand_da - 15 - 3)
            e.Graphics.DrawString("D", SchriftA, Brushes.Black, ((90 + Gun + 100 + Gun) / 2) - 0, 25 + 3 + yabstand_da)

        End If


        ' Table headings: cut measurements (Zuschnittmaße) are placed at x 60 on the left, cover
        ' measurements (Deckmaße) at x 255 on the right, each followed by the unit text in
        ' Einheit.
        Halbabstand = paras_b
        e.Graphics.DrawString("Deckmaße (" + Einheit + " )", SchriftA, Brushes.Black, 255 * xZahlmass + NebenmassLinieLinks, Halbabstand)
        e.Graphics.DrawString("Zuschnittmaße (" + Einheit + " )", SchriftA, Brushes.Black, 60 * xZahlmass + NebenmassLinieLinks, Halbabstand)
        Halbabstand = Halbabstand + (1.5 * abstand)


        ' Column letters sit at NebenmassLinieRechts (offset 0) while the values below use
        ' NebenmassLinieLinks (offset -9), so each number starts 9 pixels left of its heading.
        e.Graphics.DrawString("Br.", SchriftA, Brushes.Black, 30 * xZahlmass + NebenmassLinieRechts, Halbabstand)
        e.Graphics.DrawString("A", SchriftA, Brushes.Black, 65 * xZahlmass + NebenmassLinieRechts, Halbabstand)
        e.Graphics.DrawString("B", SchriftA, Brushes.Black, 100 * xZahlmass + NebenmassLinieRechts, Halbabstand)
        e.Graphics.DrawString("C", SchriftA, Brushes.Black, 135 * xZahlmass + NebenmassLinieRechts, Halbabstand)
        e.Graphics.DrawString("D", SchriftA, Brushes.Black, 170 * xZahlmass + NebenmassLinieRechts, Halbabstand)

        e.Graphics.DrawString("Br.", SchriftA, Brushes.Black, 220 * xZahlmass + NebenmassLinieRechts, Halbabstand)
        e.Graphics.DrawString("a", SchriftA, Brushes.Black, 255 * xZahlmass + NebenmassLinieRechts, Halbabstand)
        e.Graphics.DrawString("b", SchriftA, Brushes.Black, 290 * xZahlmass + NebenmassLinieRechts, Halbabstand)
        e.Graphics.DrawString("c", SchriftA, Brushes.Black, 325 * xZahlmass + NebenmassLinieRechts, Halbabstand)
        e.Graphics.DrawString("d", SchriftA, Brushes.Black, 360 * xZahlmass + NebenmassLinieRechts, Halbabstand)


        ' Angles are stored in degrees and converted with PI / 180; a negative NGAUB or NDACH
        ' gives a negative sine and tangent, which the sign cases below rely on.
        WinkGAU = Math.Sin(NGAUB * PI / 180)
        tocosinusG = Math.Cos(NGAUB * PI / 180)
        tonG = Math.Tan(NGAUB * PI / 180)

        WinkOb = Math.Sin(NDACH * PI / 180)
        tocosinusD = Math.Cos(NDACH * PI / 180)
        tonD = Math.Tan(NDACH * PI / 180)


        ' Dy1 is the width across which strips are laid, the projection of LDACH by the cosine of
        ' NDACH; for example LDACH 400 and NDACH 45 give about 282.8.
        Dy1 = tocosinusD * LDACH
        If NGAUB >= 0 And NDACH >= 0 Then TiefeDa = LDACH * WinkOb
        If NGAUB < 0 And NDACH > 0 Then TiefeDa = (LDACH * WinkOb) + (LGAUB * WinkGAU * -1)
        If NGAUB <= 0 And NDACH <= 0 Then TiefeDa = LGAUB * WinkGAU * -1

        ' Strip count: the first strip covers DeckBREITE1, and the rest is divided by DeckBREITE
        ' and rounded up by adding 0.99. With Dy1 300, DeckBREITE1 50 and DeckBREITE 60: 250 / 60
        ' = 4.17, plus 0.99 gives 5, plus 1 gives 6 strips. A remainder of one hundredth or less
        ' is not rounded up. If Dy1 is much smaller than DeckBREITE1, Int floors a negative value
        ' and Anzahl can become 0, and then the loop does not run.
        Anzahl = Int(((Dy1 - DeckBREITE1) / DeckBREITE) + 0.99) + 1

        ' Remaining width for the last strip: with the numbers above, 300 - 50 - 4 * 60 = 10.
        ' Exact fits leave a full strip: Dy1 290 gives 5 strips and sd 60. A remainder under one
        ' hundredth is folded into the last strip, so 290.3 gives sd 60.3.
        sd = Dy1 - DeckBREITE1 - ((Anzahl - 2) * DeckBREITE)
        ' With a single strip there is no first-strip width to subtract, so that strip takes the
        ' whole of Dy1.
        If Anzahl = 1 Then sd = Dy1

        ' Allowance at the NGAUB side for the first strip: ZUGABSOB stretched by 1/cos, less the
        ' shift that ZUGABS1 causes along the slant. The Dachseite_unten allowance adds ZUGABSUNT
        ' the same way on the NDACH side.
        Zugabe_Falzhoehe = ZUGABSOB / tocosinusG - ZUGABS1 * tonG          ' Zugabe Feuchtigkeitssperre
        Zugabe_Dachseite_unten = ZUGABSUNT / tocosinusD + ZUGABS1 * tonD     'Zugabe an der Unterseite

        ' The band-length totals start at zero on each repaint, because the loop only ever adds to
        ' them.
        Bandlaenge_Schar = 0 : Bandlaengeges = 0 : Deckbreite_Wasserlauf = 0 : Bandlaengeges_Wasserlauf = 0

        ' ZusDy1 is the width still to be covered, measured from the current strip's near edge;
        ' multiplying it by the two tangents gives that edge's position on each slanted side.
        ZusDy1 = Dy1
        ZusDy1_U = 0
        ZusDyob = ZusDy1 * tonG
        ZusDy1_O = 0
        ZusDxob = ZusDy1 * tonD
        ZusDyunt = 0
        ZusDyunt3 = 0
        ZusDyunt2 = 0
        ZusDy3 = 0

        ZusDxunt = ZusDy1_U - ZUGABS1
        Zupafot = ZusDyob - Zugabe_Falzhoehe
        ZusDxunt2 = ZusDy1_O - ZUGABS1
        ZupafoL = ZusDxob + Zugabe_Dachseite_unten
        ZusDxob1 = 0
        Zupafot2 = 0
        ZusDxob2 = 0
        ZupafoL2 = 0

        Halbabstand = Halbabstand + abstand


        ' One pass per strip, first to last. Each pass derives the widths and allowances, computes
        ' cover and cut lengths, prints one table row, then moves ZusDy1 and the offsets on to the
        ' next strip.
        For zaehlen = 1 To Anzahl

            ' The first strip uses DeckBREITE1 and the side allowance ZUGABS1. Every later strip
            ' uses DeckBREITE and the fold width chosen by FALZRICHTUNG, Grossfalz for "nach vorn"
            ' and Kleinfalz otherwise. Dehnungsabstand is always taken off the cover width.
            If zaehlen = 1 Then
                ScharBreite = DeckBREITE1 - Dehnungsabstand
                Bandbreite_Schleife = Bandbreite
                Zugabe_Falzhoehe = ZUGABSOB / tocosinusG - ZUGABS1 * tonG          ' Zugabe Feuchtigkeitssperre
                Zugabe_Dachseite_unten = ZUGABSUNT / tocosinusD + ZUGABS1 * tonD     'Zugabe an der Unterseite
            Else
                ScharBreite = DeckBREITE - Dehnungsabstand
                Bandbreite_Schleife = Bandbreite


                ' Any FALZRICHTUNG other than "nach vorn" takes the Kleinfalz branch here, whereas
                ' the width blocks further down test for "nach hinten" explicitly.
                If FALZRICHTUNG = "nach vorn" Then
                    Zugabe_Falzhoehe = ZUGABSOB / tocosinusG - Grossfalz * tonG
                    Zugabe_Dachseite_unten = ZUGABSUNT / tocosinusD + Grossfalz * tonD
                Else
                    Zugabe_Falzhoehe = ZUGABSOB / tocosinusG - Kleinfalz * tonG
                    Zugabe_Dachseite_unten = ZUGABSUNT / tocosinusD + Kleinfalz * tonD
                End If


            End If

            ' Placed after the first/other choice so it also overrides the first strip when Anzahl
            ' is 1. Bandbreite_Schleife then grows from Bandbreite to the remainder plus both
            ' folds.
            If zaehlen = Anzahl Then
                ScharBreite = sd - Dehnungsabstand
                Bandbreite_Schleife = sd + Grossfalz + Kleinfalz - Dehnungsabstand 'für die richtige Bandlänge
            End If


            ' The allowance on the strip's far edge uses the other fold and the opposite tangent
            ' sign from the near edge: "nach vorn" puts Grossfalz on the near edge and Kleinfalz
            ' on the far edge.
            If FALZRICHTUNG = "nach vorn" Then
                Zugabe_Wasserlauf_oben = ZUGABSOB / tocosinusG + (Kleinfalz * tonG)
                Zugabe_Wasserlauf_unten = ZUGABSUNT / tocosinusD - (Kleinfalz * tonD)
            Else
                Zugabe_Wasserlauf_oben = ZUGABSOB / tocosinusG + (Grossfalz * tonG)
                Zugabe_Wasserlauf_unten = ZUGABSUNT / tocosinusD - (Grossfalz * tonD)
            End If


            ' Mabs1 and Mabs2 are how far each slanted side moves across one strip's width; for
            ' example ScharBreite 50 with NDACH 45 gives Mabs2 = 50.
            Mabs1 = ScharBreite * tonG
            Mabs2 = ScharBreite * tonD

            ' ZusDyunt and ZusDyunt2 both add up the strip widths so far and always hold the same
            ' value. ZusDyunt3 and ZusDy3 are the side positions at the strip's far edge.
            ZusDyunt = ZusDyunt + ScharBreite
            ZusDyunt3 = ZusDyob - Mabs1

            ZusDyunt2 = ZusDyunt2 + ScharBreite
            ZusDy3 = ZusDxob - Mabs2

            If FALZRICHTUNG = "nach vorn" Then
                ZusDxunt = ZusDy1_U - Grossfalz
                ZusDxunt2 = ZusDy1_O - Grossfalz

                ZusDxob1 = ZusDyunt + Kleinfalz
                ZusDxob2 = ZusDyunt2 + Kleinfalz
            Else
                ZusDxunt = ZusDy1_U - Kleinfalz
                ZusDxunt2 = ZusDy1_O - Kleinfalz

                ZusDxob1 = ZusDyunt + Grossfalz
                ZusDxob2 = ZusDyunt2 + Grossfalz
            End If

            If zaehlen = 1 Then
                ZusDxunt = ZusDy1_U - ZUGABS1
                ZusDxunt2 = ZusDy1_O - ZUGABS1
            End If


            ' Side positions extended by the allowances: near edge with the fold allowances, far
            ' edge with the Wasserlauf allowances. Their differences below give the cut lengths.
            Zupafot = ZusDyob - Zugabe_Falzhoehe
            ZupafoL = ZusDxob + Zugabe_Dachseite_unten

            Zupafot2 = ZusDyunt3 - Zugabe_Wasserlauf_oben
            ZupafoL2 = ZusDy3 + Zugabe_Wasserlauf_unten

            ' Cover lengths a and b reduce to ZusDy1 * (tonD - tonG) at the near edge and (ZusDy1
            ' - ScharBreite) * (tonD - tonG) at the far edge. With NGAUB 0, NDACH 45, ZusDy1 282.8
            ' and ScharBreite 50, that gives a = 282.8 and b = 232.8.
            Lange_der_Dachseite_unten1 = ZusDxob - ZusDyob
            Lange_der_Dachseite_unten2 = ZusDy3 - ZusDyunt3


            ' Cut lengths A and B are the cover lengths plus the allowances at both ends.
            ' Continuing the example with ZUGABSUNT 5, ZUGABS1 3 and ZUGABSOB 10:
            ' Zugabe_Dachseite_unten = 5 / 0.7071 + 3 * 1 = 10.07 and Zugabe_Falzhoehe = 10, so A
            ' = 282.8 + 10.07 + 10 = 302.87.
            Lange_der_Dachseite_oben1 = ZupafoL - Zupafot
            Lange_der_Dachseite_oben2 = ZupafoL2 - Zupafot2


            ' Cut width Br.: the cover width plus a fold on each side. The first strip replaces
            ' the near-side fold with ZUGABS1, and the last strip uses sd without taking
            ' Dehnungsabstand off. Middle strips get the same sum in both fold directions. If
            ' FALZRICHTUNG matches neither text, the value from the previous strip remains (0 for
            ' the first).
            If Radio_rechte_Seite.Checked = True Then
                If zaehlen = 1 Then
                    If FALZRICHTUNG = "nach vorn" Then Dach_Seitenblech_unten_und_rechts = ZUGABS1 + ScharBreite + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then Dach_Seitenblech_unten_und_rechts = ZUGABS1 + ScharBreite + Grossfalz
                Else
                    If FALZRICHTUNG = "nach vorn" Then Dach_Seitenblech_unten_und_rechts = Grossfalz + ScharBreite + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then Dach_Seitenblech_unten_und_rechts = Kleinfalz + ScharBreite + Grossfalz
                End If
                If zaehlen = Anzahl Then
                    If FALZRICHTUNG = "nach vorn" Then Dach_Seitenblech_unten_und_rechts = Grossfalz + sd + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then Dach_Seitenblech_unten_und_rechts = Kleinfalz + sd + Grossfalz
                End If
            End If

            ' Gives exactly the same width values as the right-side block; the side only changes
            ' which column receives which slant further down.
            If Radio_linke_Seite.Checked = True Then
                If zaehlen = 1 Then
                    If FALZRICHTUNG = "nach vorn" Then Dach_Seitenblech_unten_und_rechts = ZUGABS1 + ScharBreite + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then Dach_Seitenblech_unten_und_rechts = ZUGABS1 + ScharBreite + Grossfalz
                Else
                    If FALZRICHTUNG = "nach vorn" Then Dach_Seitenblech_unten_und_rechts = Grossfalz + ScharBreite + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then Dach_Seitenblech_unten_und_rechts = Kleinfalz + ScharBreite + Grossfalz
                End If
                If zaehlen = Anzahl Then
                    If FALZRICHTUNG = "nach vorn" Then Dach_Seitenblech_unten_und_rechts = Grossfalz + sd + Kleinfalz
                    If FALZRICHTUNG = "nach hinten" Then Dach_Seitenblech_unten_und_rechts = Kleinfalz + sd + Grossfalz
                End If
            End If

            ' The slant across the full cut width on each side gives the C and D offsets of the
            ' cut shape; a negative angle makes the value negative.
            Dach_Seitenblech_unten_und_rechts1 = Dach_Seitenblech_unten_und_rechts * tonG 'hier entstehen die Zugaben
            Dach_Seitenblech_oben_und_links1 = Dach_Seitenblech_unten_und_rechts * tonD 'hier entstehen die Zugaben


            ' Values are rounded half up to the precision set by Rund_fak: with Rund_fak 10, 12.34
            ' becomes Int(123.9) / 10 = 12.3. Str adds a leading space before non-negative
            ' numbers.
            e.Graphics.DrawString(zaehlen, SchriftA, Brushes.Black, 15 * xZahlmass + NebenmassLinieLinks, Halbabstand)
            e.Graphics.DrawString(Str(Int(Dach_Seitenblech_unten_und_rechts * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 30 * xZahlmass + NebenmassLinieLinks, Halbabstand)
            e.Graphics.DrawString(Str(Int(Lange_der_Dachseite_oben1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 65 * xZahlmass + NebenmassLinieLinks, Halbabstand)
            e.Graphics.DrawString(Str(Int(Lange_der_Dachseite_oben2 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 100 * xZahlmass + NebenmassLinieLinks, Halbabstand)

            e.Graphics.DrawString(Str(Int(ScharBreite * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 220 * xZahlmass + NebenmassLinieLinks, Halbabstand)

            e.Graphics.DrawString(Str(Int(Lange_der_Dachseite_unten1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 255 * xZahlmass + NebenmassLinieLinks, Halbabstand)
            e.Graphics.DrawString(Str(Int(Lange_der_Dachseite_unten2 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 290 * xZahlmass + NebenmassLinieLinks, Halbabstand)

            ' Bandlaenge_Schar is the rectangle length a strip is cut from. When both angles are
            ' positive, the top slant over the cut width is added to cut length A.
            If NGAUB > 0 And NDACH > 0 Then
                ' The existing comment names this case; note that the slant used is the NGAUB one,
                ' unten_und_rechts1.
                Bandlaenge_Schar = Lange_der_Dachseite_oben1 + Dach_Seitenblech_unten_und_rechts1

                ' The right side prints the NDACH slant under C/c and the NGAUB slant under D/d,
                ' and the left side swaps them to match the mirrored sketch.
                If Radio_rechte_Seite.Checked = True Then
                    e.Graphics.DrawString(Str(Int(Dach_Seitenblech_oben_und_links1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 135 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int(Dach_Seitenblech_unten_und_rechts1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 170 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int(Mabs2 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 325 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int(Mabs1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 360 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                End If

                If Radio_linke_Seite.Checked = True Then
                    e.Graphics.DrawString(Str(Int(Dach_Seitenblech_unten_und_rechts1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 135 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int(Dach_Seitenblech_oben_und_links1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 170 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int(Mabs1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 325 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int(Mabs2 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 360 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                End If

            End If

            ' With NGAUB 0 the NGAUB tangent is 0, so only the NDACH slant is printed. It goes in
            ' column C on the right side and in column D on the left side, the one edge that
            ' slants, and the cut rectangle needs no extra length.
            If NGAUB = 0 Then
                Bandlaenge_Schar = Lange_der_Dachseite_oben1
                If Radio_rechte_Seite.Checked = True Then
                    e.Graphics.DrawString(Str(Int(Dach_Seitenblech_oben_und_links1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 135 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int(Mabs2 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 325 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                End If
                If Radio_linke_Seite.Checked = True Then
                    e.Graphics.DrawString(Str(Int(Dach_Seitenblech_oben_und_links1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 170 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int(Mabs2 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 360 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                End If
            End If

            ' NGAUB negative makes the NGAUB slants negative, and they are printed as magnitudes:
            ' (x * Rund_fak - 0.5) * -1, then Int. With Rund_fak 10, -12.34 gives Int(123.9) =
            ' 123, shown as 12.3.
            If NGAUB < 0 And NDACH > 0 Then
                Bandlaenge_Schar = Lange_der_Dachseite_oben1
                If Radio_rechte_Seite.Checked = True Then
                    e.Graphics.DrawString(Str(Int(Dach_Seitenblech_oben_und_links1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 135 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int((Dach_Seitenblech_unten_und_rechts1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 170 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int(Mabs2 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 325 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int((Mabs1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 360 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                End If
                If Radio_linke_Seite.Checked = True Then
                    e.Graphics.DrawString(Str(Int((Dach_Seitenblech_unten_und_rechts1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 135 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int(Dach_Seitenblech_oben_und_links1 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 170 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int((Mabs1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 325 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int(Mabs2 * Rund_fak + 0.5) / Rund_fak), SchriftA, Brushes.Black, 360 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                End If
            End If

            If NDACH = 0 Then
                Bandlaenge_Schar = Lange_der_Dachseite_oben1
                If Radio_rechte_Seite.Checked = True Then
                    e.Graphics.DrawString(Str(Int((Dach_Seitenblech_unten_und_rechts1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 170 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int((Mabs1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 360 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                End If
                If Radio_linke_Seite.Checked = True Then
                    e.Graphics.DrawString(Str(Int((Dach_Seitenblech_unten_und_rechts1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 135 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int((Mabs1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 325 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                End If
            End If


            ' Both angles negative: the NDACH slant is negative, so subtracting it lengthens the
            ' band. For example, A 300 and a slant of -20 give 320.
            If NGAUB < 0 And NDACH < 0 Then
                Bandlaenge_Schar = Lange_der_Dachseite_oben1 - Dach_Seitenblech_oben_und_links1
                If Radio_rechte_Seite.Checked = True Then
                    e.Graphics.DrawString(Str(Int((Dach_Seitenblech_oben_und_links1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 135 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int((Dach_Seitenblech_unten_und_rechts1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 170 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int((Mabs2 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 325 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int((Mabs1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 360 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                End If
                If Radio_linke_Seite.Checked = True Then
                    e.Graphics.DrawString(Str(Int((Dach_Seitenblech_unten_und_rechts1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 135 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int((Dach_Seitenblech_oben_und_links1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 170 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int((Mabs1 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 325 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                    e.Graphics.DrawString(Str(Int((Mabs2 * Rund_fak - 0.5) * -1) / Rund_fak), SchriftA, Brushes.Black, 360 * xZahlmass + NebenmassLinieLinks, Halbabstand)
                End If
            End If


            ' Approximate band length when every second strip can be turned: the first strip
            ' counts its full rectangle, even-numbered strips their B length and odd ones their A
            ' length. For example, zaehlen 4 gives 4 / 2 = Int(2), so B is used.
            If zaehlen = 1 Then
                Deckbreite_Wasserlauf = Bandlaenge_Schar
            Else

                If zaehlen / 2 = Int(zaehlen / 2) Then
                    Deckbreite_Wasserlauf = Lange_der_Dachseite_oben2
                Else
                    Deckbreite_Wasserlauf = Lange_der_Dachseite_oben1
                End If

            End If


            Halbabstand = Halbabstand + abstand

            ' ZusDy1 shrinks by the full cover width, Dehnungsabstand included, while ZusDyunt
            ' grew only by ScharBreite; ZusDy1_U and ZusDy1_O add the Dehnungsabstand back.
            If zaehlen = 1 Then
                ZusDy1 = ZusDy1 - DeckBREITE1
            Else
                ZusDy1 = ZusDy1 - DeckBREITE
            End If

            ' These must be refreshed here, because the next pass takes its far-edge positions and
            ' allowance-extended lengths from them.
            ZusDyob = ZusDy1 * tonG
            ZusDxob = ZusDy1 * tonD

            ZusDy1_U = ZusDyunt + Dehnungsabstand
            ZusDy1_O = ZusDyunt2 + Dehnungsabstand

            ' Running totals for method 2a (one rectangle per strip) and method 2b (every second
            ' strip turned).
            Bandlaengeges = Bandlaengeges + Bandlaenge_Schar
            Bandlaengeges_Wasserlauf = Bandlaengeges_Wasserlauf + Deckbreite_Wasserlauf

        Next



        ' Heron's formula for the triangle with sides HOEHE, LDACH and LGAUB. For example, sides
        ' 3, 4 and 5 give s = 6 and area sqrt(6 * 3 * 2 * 1) = 6. Side lengths that cannot form a
        ' triangle make the product negative, and Math.Sqrt returns NaN.
        s = (HOEHE + LDACH + LGAUB) / 2
        WinkFaFa = Math.Sqrt(s * (s - HOEHE) * (s - LDACH) * (s - LGAUB))

        ' Val reads the leading number of the text and returns 0 for empty or non-numeric input,
        ' which hides the Seitenbacke block below.
        Mass_Seitenblech = Val(Text_h_bis_Wasserlauf.Text)

        ' Third angle of the triangle from the two given ones: W_oben 60 and W_unten 50 leave 70.
        WinkOv = 180 - W_oben - W_unten

        tonW_unten = Math.Tan(W_unten * PI / 180)
        tonW_oben = Math.Tan(WinkOv * PI / 180)

        ' Horizontal spans at the two ends of a band of height Mass_Seitenblech: height divided by
        ' the tangent of each end angle.
        Fw1 = Mass_Seitenblech / tonW_unten
        Fw2 = Mass_Seitenblech / tonW_oben

        ' Area between those spans: (Fw1 + Fw2) * height / 2, which is added to the band along
        ' LDACH to give Kanstu.
        Fbackec = ((Fw1 + Fw2) * Mass_Seitenblech) / 2

        Kanstu = LDACH * Mass_Seitenblech + Fbackec 'hier wird die Fläche errechnet



        ' The Seitenbacke block is only drawn for a non-zero height; otherwise the material block
        ' moves up to para + 40.
        If Mass_Seitenblech <> 0 Then

            Halbabstand = para
            e.Graphics.DrawString("Fläche der Seitenbacke", Schriftart_normal, Brushes.Black, Buchstaben_Spalte, Halbabstand)

            Halbabstand = Halbabstand + (1.3 * abstand)

            ' cm² are divided by 10,000 and mm² by 1,000,000 to give m². Einheit carries a leading
            ' space, and any other unit leaves Fa5 at 0.
            If Einheit = " cm" Then Fa5 = WinkFaFa / 10000
            If Einheit = " mm" Then Fa5 = WinkFaFa / 1000000

            e.Graphics.DrawString("Netto:  ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)

            ' Areas are shown to three decimals, rounded half up: 1.23456 m² becomes Int(1235.06)
            ' / 1000 = 1.235.
            e.Graphics.DrawString(Str(Int(Fa5 * 1000 + 0.5) / 1000) + " m²", SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)

            Halbabstand = Halbabstand + abstand

            If Einheit = " cm" Then e.Graphics.DrawString("bei " + Str(Int(Mass_Seitenblech * 1000 + 0.5) / 1000) + " cm Abstand", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
            If Einheit = " mm" Then e.Graphics.DrawString("bei " + Str(Int(Mass_Seitenblech * 1000 + 0.5) / 1000) + " mm Abstand", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
            Halbabstand = Halbabstand + abstand

            If Einheit = " cm" Then Fabru = Kanstu / 10000
            If Einheit = " mm" Then Fabru = Kanstu / 1000000
            e.Graphics.DrawString("zum Wasserlauf    +", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
            e.Graphics.DrawString(Str(Int(Fabru * 1000 + 0.5) / 1000) + " m²", SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)
            Halbabstand = Halbabstand + abstand

            ' Measured area: the triangle plus the band toward the Wasserlauf.
            If Einheit = " cm" Then Faauf = (WinkFaFa + Kanstu) / 10000
            If Einheit = " mm" Then Faauf = (WinkFaFa + Kanstu) / 1000000

            e.Graphics.DrawString("für das Aufmaß:   ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
            e.Graphics.DrawString(Str(Int(Faauf * 1000 + 0.5) / 1000) + " m²", SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)

            Halbabstand = Halbabstand + (1.5 * abstand)

        Else
            Halbabstand = para + 40
        End If

        e.Graphics.DrawString("Materialbedarf", Schriftart_normal, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        Halbabstand = Halbabstand + (1.3 * abstand)

        e.Graphics.DrawString("1. Mit der Fläche berechnet:", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)



        ' Fa5 is set again because the earlier assignment only runs when Mass_Seitenblech is
        ' non-zero, and the percentages below divide by it.
        Halbabstand = Halbabstand + abstand
        If Einheit = " cm" Then Fa5 = WinkFaFa / 10000
        If Einheit = " mm" Then Fa5 = WinkFaFa / 1000000
        e.Graphics.DrawString("Dreieckfläche (1) = ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        e.Graphics.DrawString(Str(Int(Fa5 * 1000 + 0.5) / 1000) + " m²", SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)


        Halbabstand = Halbabstand + abstand

        ' Fold-in factor and loss: Bandbreite 60 over DeckBREITE 50 gives a factor of 1.2 and a
        ' loss of 20 %.
        EinfalzFakDA = Bandbreite / DeckBREITE
        EinfalzVerlust = (100 * (Bandbreite - DeckBREITE)) / DeckBREITE
        e.Graphics.DrawString("Einfalzverlust (EFV): ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        e.Graphics.DrawString(Str(Int(EinfalzVerlust * 10 + 0.5) / 10) + " %", SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)

        Halbabstand = Halbabstand + abstand
        e.Graphics.DrawString("Dreieckfl. (mit EFV) = ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        e.Graphics.DrawString(Str(Int(Fa5 * EinfalzFakDA * 1000 + 0.5) / 1000) + " m²", SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)

        Halbabstand = Halbabstand + abstand


        ' Allowance area along HOEHE: the side allowance less the fold that is already counted in
        ' the fold-in factor, Grossfalz for "nach vorn" and Kleinfalz for "nach hinten".
        If FALZRICHTUNG = "nach vorn" Then tonH = HOEHE * (ZUGABS1 - Grossfalz)
        If FALZRICHTUNG = "nach hinten" Then tonH = HOEHE * (ZUGABS1 - Kleinfalz)


        ' Allowance areas along the two other sides: LDACH times the lower allowance and LGAUB
        ' times the upper allowance.
        tonmag = LDACH * ZUGABSUNT
        tocos = LGAUB * ZUGABSOB

        If Einheit = " cm" Then Fazug = (tonH + tonmag + tocos) / 10000
        If Einheit = " mm" Then Fazug = (tonH + tonmag + tocos) / 1000000

        ' Allowances are scaled by the same fold-in factor as the triangle, so both parts of Famit
        ' include the fold-in loss.
        Fadazu = Fazug * EinfalzFakDA
        e.Graphics.DrawString("Zugaben (mit EFV)= ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        e.Graphics.DrawString(Str(Int(Fadazu * 1000 + 0.5) / 1000) + " m²", SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)

        Halbabstand = Halbabstand + abstand
        Famit = (Fa5 * EinfalzFakDA) + Fadazu
        e.Graphics.DrawString("Gesamtmaterial = ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        e.Graphics.DrawString(Str(Int(Famit * 1000 + 0.5) / 1000) + " m²", SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)

        Halbabstand = Halbabstand + abstand
        ' Total material as a percentage of the bare triangle. If Fa5 is 0, the Single division
        ' yields infinity or NaN instead of raising an error.
        Fafak = (Famit * 100) / Fa5
        e.Graphics.DrawString("das sind" + Str(Int(Fafak * 10 + 0.5) / 10) + " % der Fläche (1)", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)

        Halbabstand = Halbabstand + (1.5 * abstand)
        e.Graphics.DrawString("2. Mit der Bandlänge berechnet:", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)

        Halbabstand = Halbabstand + abstand
        e.Graphics.DrawString("a) wenn jede Schar aus einem ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        Halbabstand = Halbabstand + abstand
        e.Graphics.DrawString("Rechteck zugeschnitten wird:", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)

        Halbabstand = Halbabstand + abstand
        ' Method 2a prints the summed rectangle lengths from the loop, rounded with Rund_fak, in
        ' the current unit.
        e.Graphics.DrawString("Bandlänge = ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        e.Graphics.DrawString(Str(Int(Bandlaengeges * Rund_fak + 0.5) / Rund_fak) + " " + Einheit, SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)

        Halbabstand = Halbabstand + abstand
        ' Band length times Bandbreite gives the bought area, converted to m² with the same
        ' factors as above.
        If Einheit = " cm" Then Maggt = (Bandlaengeges * Bandbreite) / 10000
        If Einheit = " mm" Then Maggt = (Bandlaengeges * Bandbreite) / 1000000
        e.Graphics.DrawString("Gesamtmaterial = ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        e.Graphics.DrawString(Str(Int(Maggt * 1000 + 0.5) / 1000) + " m²", SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)

        Halbabstand = Halbabstand + abstand
        ' Percentage relative to the same triangle area Fa5, so it can be compared directly with
        ' the figure from method 1.
        FsFak = (Maggt * 100) / Fa5
        e.Graphics.DrawString("das sind" + Str(Int(FsFak * 10 + 0.5) / 10) + " % der Fläche (1)", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)

        Halbabstand = Halbabstand + (1.5 * abstand)
        e.Graphics.DrawString("b) wenn jede zweite Schar ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        Halbabstand = Halbabstand + abstand
        e.Graphics.DrawString("gedreht werden kann (etwa):", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)

        Halbabstand = Halbabstand + abstand
        e.Graphics.DrawString("Bandlänge = ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        ' Method 2b uses the alternating total from the loop; its heading marks the result as
        ' approximate.
        e.Graphics.DrawString(Str(Int(Bandlaengeges_Wasserlauf * Rund_fak + 0.5) / Rund_fak) + " " + Einheit, SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)

        Halbabstand = Halbabstand + abstand
        ' Same conversion as method 2a, applied to the total with every second strip turned.
        If Einheit = " cm" Then Fsaufgep = (Bandlaengeges_Wasserlauf * Bandbreite) / 10000
        If Einheit = " mm" Then Fsaufgep = (Bandlaengeges_Wasserlauf * Bandbreite) / 1000000
        e.Graphics.DrawString("Gesamtmaterial = ", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)
        e.Graphics.DrawString(Str(Int(Fsaufgep * 1000 + 0.5) / 1000) + " m²", SchriftA, Brushes.Black, Buchstaben_Spalte + 110, Halbabstand)

        Halbabstand = Halbabstand + abstand
        ' Like the other two percentages, relative to Fa5, so all three methods can be read side
        ' by side.
        Fafab = (Fsaufgep * 100) / Fa5
        e.Graphics.DrawString("das sind" + Str(Int(Fafab * 10 + 0.5) / 10) + " % der Fläche (1)", SchriftA, Brushes.Black, Buchstaben_Spalte, Halbabstand)


    End Sub
End Class
