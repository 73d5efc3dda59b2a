' Handles the input side of the form: it rearranges and enables the length and angle boxes for the
' chosen input mode, reacts to the fold-direction, side and unit radio buttons, filters keystrokes
' in the numeric boxes, and switches between the output pictures. Most input handlers first call
' Alle_Ausgabefelder_ausschalten, which hides every output and copies the project text boxes into
' the Objekt_ fields through Objektwerte_uebernehmen, and then start a recalculation or reload.
' The output buttons act only while Dreieck_Kontroll_Ergebnis equals "in Ordnung", and each one
' shows a single output picture while hiding the others. All numeric boxes pass their keystrokes
' through TastenKontrolle, which changes or drops the key before it reaches the box.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies one of four input modes chosen by radio buttons. Each mode sets which length boxes,
    ''' angle boxes and angle-type radios are enabled, and moves the active inputs to the top,
    ''' starting at 72. Each block is tested on its own, so if more than one mode button were
    ''' checked the last matching block would decide. Within a block a label sits 20 above its
    ''' length box and the angle boxes sit 40 below their panel. In the three-lengths mode, for
    ''' example, this gives label 72, box 92, next label 122, box 142, and the disabled angle panels
    ''' from 202 on.
    ''' </summary>
    Private Sub Eingabefenster_aktiv_passiv_setzen_und_umgruppieren()
        If Radio_drei_Laengen.Checked = True Then
            'Alle 4 Winkelfelder auf inaktiv setzen, die Längenfelder aktivieren und neuen Lageplan wählen:

            TextBox_Laenge_oben.Enabled = True
            TextBox_Laenge_unten.Enabled = True

            ' Both upper angle boxes and their type radios are disabled here, whichever radio is
            ' checked, because this mode takes its input from the length boxes.
            TextBox_aussen_Winkel_oben.Enabled = False
            TextBox_innen_Winkel_oben.Enabled = False
            Radio_Neigung_oben.Enabled = False
            Radio_InnenWinkel_oben.Enabled = False

            TextBox_aussen_Winkel_unten.Enabled = False
            TextBox_innen_Winkel_unten.Enabled = False
            Radio_Neigung_unten.Enabled = False
            Radio_InnenWinkel_unten.Enabled = False

            ' The length inputs move to the top slots and the disabled angle panels are pushed
            ' below them.
            Label_Laenge_oben.Top = 72
            TextBox_Laenge_oben.Top = 92
            Label_Laenge_unten.Top = 122
            TextBox_Laenge_unten.Top = 142
            Panel_Winkel_oben.Top = 202
            TextBox_aussen_Winkel_oben.Top = 242
            TextBox_innen_Winkel_oben.Top = 242 'Ranfangs vorerst aussen- und Innenwinkel überlagen anzeigen (als Platzhalter für Rundworte mit den jeweilen bezeichnungen )

            Panel_Winkel_unten.Top = 272
            TextBox_aussen_Winkel_unten.Top = 312 'Ranfangs vorerst aussen- und Innenwinkel überlagen anzeigen (als Platzhalter für Rundworte mit den jeweilen bezeichnungen )
            TextBox_innen_Winkel_unten.Top = 312 'Ranfangs vorerst aussen- und Innenwinkel überlagen anzeigen (als Platzhalter für Rundworte mit den jeweilen bezeichnungen )
        End If

        ' Angle mode: both pairs of angle-type radios become selectable, and on each side the
        ' enabled angle box follows its radio.
        If Radio_vorn_plus_2Winkel.Checked = True Then
            'Längenfelder inaktiv setzen und Winkelfelder aktivieren und neuen Lageplan wählen:
            TextBox_Laenge_oben.Enabled = False
            TextBox_Laenge_unten.Enabled = False

            Radio_Neigung_oben.Enabled = True
            Radio_InnenWinkel_oben.Enabled = True
            Radio_Neigung_unten.Enabled = True
            Radio_InnenWinkel_unten.Enabled = True

            ' The outer and inner boxes on one side share the same Top, so enabling only one of
            ' them decides which one the user types into. If neither radio on a side is checked,
            ' that side's boxes keep their previous enabled state.
            If Radio_Neigung_oben.Checked = True Then
                TextBox_aussen_Winkel_oben.Enabled = True
                TextBox_innen_Winkel_oben.Enabled = False
            End If
            If Radio_InnenWinkel_oben.Checked = True Then
                TextBox_aussen_Winkel_oben.Enabled = False
                TextBox_innen_Winkel_oben.Enabled = True
            End If
            If Radio_Neigung_unten.Checked = True Then
                TextBox_aussen_Winkel_unten.Enabled = True
                TextBox_innen_Winkel_unten.Enabled = False
            End If
            If Radio_InnenWinkel_unten.Checked = True Then
                TextBox_aussen_Winkel_unten.Enabled = False
                TextBox_innen_Winkel_unten.Enabled = True
            End If

            ' Here the angle panels take the top slots at 72 and 142, and the disabled length
            ' inputs move down to 242 to 312, the reverse of the three-lengths layout.
            Panel_Winkel_oben.Top = 72
            TextBox_aussen_Winkel_oben.Top = 112
            TextBox_innen_Winkel_oben.Top = 112 'Ranfangs vorerst aussen- und Innenwinkel überlagen anzeigen (als Platzhalter für Rundworte mit den jeweilen bezeichnungen )
            Panel_Winkel_unten.Top = 142
            TextBox_aussen_Winkel_unten.Top = 182 'Ranfangs vorerst aussen- und Innenwinkel überlagen anzeigen (als Platzhalter für Rundworte mit den jeweilen bezeichnungen )
            TextBox_innen_Winkel_unten.Top = 182 'Ranfangs vorerst aussen- und Innenwinkel überlagen anzeigen (als Platzhalter für Rundworte mit den jeweilen bezeichnungen )

            Label_Laenge_oben.Top = 242
            TextBox_Laenge_oben.Top = 262
            Label_Laenge_unten.Top = 292
            TextBox_Laenge_unten.Top = 312
        End If


        ' Upper length plus upper angle: only the upper angle-type radios stay selectable, and the
        ' whole lower side is locked.
        If Radio_Laenge_und_Winkel_oben.Checked = True Then

            TextBox_Laenge_oben.Enabled = True

            Radio_Neigung_oben.Enabled = True
            Radio_InnenWinkel_oben.Enabled = True
            Radio_Neigung_unten.Enabled = False
            Radio_InnenWinkel_unten.Enabled = False


            ' Of the two upper angle boxes only the one its radio button selects is enabled. The
            ' lower length and both lower angle boxes stay disabled.
            TextBox_aussen_Winkel_oben.Enabled = Radio_Neigung_oben.Checked
            TextBox_innen_Winkel_oben.Enabled = Radio_InnenWinkel_oben.Checked
            TextBox_Laenge_unten.Enabled = False
            TextBox_aussen_Winkel_unten.Enabled = False
            TextBox_innen_Winkel_unten.Enabled = False


            ' The upper length and upper angle take the top slots. The lower inputs keep the same
            ' spacing further down, from 222 to 312.
            Label_Laenge_oben.Top = 72
            TextBox_Laenge_oben.Top = 92
            Panel_Winkel_oben.Top = 122
            TextBox_aussen_Winkel_oben.Top = 162
            TextBox_innen_Winkel_oben.Top = 162
            Label_Laenge_unten.Top = 222
            TextBox_Laenge_unten.Top = 242
            Panel_Winkel_unten.Top = 272
            TextBox_aussen_Winkel_unten.Top = 312
            TextBox_innen_Winkel_unten.Top = 312
        End If

        ' Lower length plus lower angle: the mirror of the upper mode, with only the lower radios
        ' selectable.
        If Radio_Laenge_und_Winkel_unten.Checked = True Then
            TextBox_Laenge_oben.Enabled = False
            Radio_Neigung_oben.Enabled = False
            Radio_InnenWinkel_oben.Enabled = False
            Radio_Neigung_unten.Enabled = True
            Radio_InnenWinkel_unten.Enabled = True


            TextBox_aussen_Winkel_oben.Enabled = False
            TextBox_innen_Winkel_oben.Enabled = False
            TextBox_Laenge_unten.Enabled = True
            ' Mirror of the upper mode: the lower length and the lower angle box its radio button
            ' selects are enabled, and all upper inputs are disabled.
            TextBox_aussen_Winkel_unten.Enabled = Radio_Neigung_unten.Checked
            TextBox_innen_Winkel_unten.Enabled = Radio_InnenWinkel_unten.Checked


            ' Same slots as the upper mode with upper and lower swapped: the lower length label is
            ' at 72 and the upper angle boxes are at 312.
            Label_Laenge_unten.Top = 72
            TextBox_Laenge_unten.Top = 92
            Panel_Winkel_unten.Top = 122
            TextBox_aussen_Winkel_unten.Top = 162
            TextBox_innen_Winkel_unten.Top = 162
            Label_Laenge_oben.Top = 222
            TextBox_Laenge_oben.Top = 242
            Panel_Winkel_oben.Top = 272
            TextBox_aussen_Winkel_oben.Top = 312
            TextBox_innen_Winkel_oben.Top = 312
        End If
    End Sub
    ''' <summary>
    ''' Only a mouse release on the button runs this, so selecting it by keyboard does not. Outputs
    ''' are hidden before the recalculation, and then one of the two fold-direction pictures is
    ''' shown: a front fold on the right side shows the nl picture, on the left side the nr picture.
    ''' </summary>
    Private Sub Radio_Falz_nach_vorn_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio_Falz_nach_vorn.MouseUp
        Call Alle_Ausgabefelder_ausschalten()
        Call Berechnung_starten()
        If Radio_rechte_Seite.Checked = True Then
            Picture_Falzrichtung_nl.Visible = True
            Picture_Falzrichtung_nr.Visible = False
        End If
        If Radio_linke_Seite.Checked = True Then
            Picture_Falzrichtung_nl.Visible = False
            Picture_Falzrichtung_nr.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the front-fold handler: a back fold on the right side shows the nr picture and on
    ''' the left side the nl picture, so side and direction together select one picture.
    ''' </summary>
    Private Sub Radio_Falz_nach_hinten_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio_Falz_nach_hinten.MouseUp
        Call Alle_Ausgabefelder_ausschalten()
        Call Berechnung_starten()
        If Radio_rechte_Seite.Checked = True Then
            Picture_Falzrichtung_nl.Visible = False
            Picture_Falzrichtung_nr.Visible = True
        End If
        If Radio_linke_Seite.Checked = True Then
            Picture_Falzrichtung_nl.Visible = True
            Picture_Falzrichtung_nr.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Switching to cm hides the outputs and the overview picture, reloads the values, shows the
    ''' overview again and relabels three group captions with the unit.
    ''' </summary>
    Private Sub Radio_Einheit_cm_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio_Einheit_cm.MouseUp

        Text_Einheitenhinweis.Visible = True
        Call Alle_Ausgabefelder_ausschalten()
        Picture_Monitor_Uebersicht.Visible = False

        ' In demo mode the panel width is set to the same physical width for each unit: 40 here in
        ' cm, 400 in the mm handler. It is set before the recalculation, which reads the box.
        If DEMO = "ja" Then
            Bandbreite = 40
            ' Str puts a leading space before positive numbers, so the box shows " 40".
            TextBox_Bandbreite.Text = Str(Bandbreite)
        End If

        ' The overview picture stays hidden while the values are reloaded and is shown again only
        ' afterwards.
        Call Werte_vom_Monitor_holen()

        Picture_Monitor_Uebersicht.Visible = True

        GroupBox1.Text = ("2. Gaubenmaße (cm)")
        GroupBox2.Text = ("3. Scharenmaße (cm)")
        GroupBox4.Text = ("4. sonstige Angaben in cm")
    End Sub

    ''' <summary>
    ''' Same sequence as the cm handler; only the demo width of 400 and the unit in the captions
    ''' differ.
    ''' </summary>
    Private Sub Radio_Einheit_mm_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio_Einheit_mm.MouseUp
        Text_Einheitenhinweis.Visible = True
        Call Alle_Ausgabefelder_ausschalten()
        Picture_Monitor_Uebersicht.Visible = False

        If DEMO = "ja" Then
            Bandbreite = 400
            TextBox_Bandbreite.Text = Str(Bandbreite)
        End If

        Call Werte_vom_Monitor_holen()

        Picture_Monitor_Uebersicht.Visible = True

        GroupBox1.Text = ("2. Gaubenmaße (mm)")
        GroupBox2.Text = ("3. Scharenmaße (mm)")
        GroupBox4.Text = ("4. sonstige Angaben in mm")

    End Sub


    ''' <summary>
    ''' Uses the same side-and-direction rule as the fold handlers, read from the side: on the
    ''' right, a front fold shows nl and a back fold shows nr. Unlike the fold handlers it reloads
    ''' through Werte_vom_Monitor_holen and does not call Berechnung_starten.
    ''' </summary>
    Private Sub Radio_rechte_Seite_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio_rechte_Seite.MouseUp

        Call Alle_Ausgabefelder_ausschalten()
        If Radio_Falz_nach_vorn.Checked = True Then
            Picture_Falzrichtung_nl.Visible = True
            Picture_Falzrichtung_nr.Visible = False
        End If
        If Radio_Falz_nach_hinten.Checked = True Then
            Picture_Falzrichtung_nl.Visible = False
            Picture_Falzrichtung_nr.Visible = True
        End If


        'Alle Skizzen löschen und neu laden
        Picture_Monitor_Uebersicht.Visible = False
        'Hier wird auch der Monitor neu geladen
        Call Werte_vom_Monitor_holen()

        Picture_Monitor_Uebersicht.Visible = True

    End Sub
    ''' <summary>
    ''' The left side reverses the right-side choice: a front fold shows nr and a back fold shows
    ''' nl.
    ''' </summary>
    Private Sub Radio_linke_Seite_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio_linke_Seite.MouseUp
        Call Alle_Ausgabefelder_ausschalten()

        If Radio_Falz_nach_vorn.Checked = True Then
            Picture_Falzrichtung_nl.Visible = False
            Picture_Falzrichtung_nr.Visible = True
        End If
        If Radio_Falz_nach_hinten.Checked = True Then
            Picture_Falzrichtung_nl.Visible = True
            Picture_Falzrichtung_nr.Visible = False
        End If

        'Alle Skizzen löschen und neu laden
        Picture_Monitor_Uebersicht.Visible = False
        'Hier wird auch der Monitor neu geladen
        Call Werte_vom_Monitor_holen()

        Picture_Monitor_Uebersicht.Visible = True
    End Sub
    ''' <summary>
    ''' Every numeric box uses this pattern. The typed character goes through TastenKontrolle as its
    ''' character code and is written back, possibly changed, and a code of 0 marks the key as
    ''' handled so the box drops it. For example a typed ',' comes back as '.' and is inserted as a
    ''' period.
    ''' </summary>
    Private Sub TextBox_Laenge_vorn_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Laenge_vorn.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub TextBox_Laenge_unten_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Laenge_unten.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub TextBox_Laenge_oben_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Laenge_oben.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' The four angle boxes and the other length boxes use the same filter, so a change to the
    ''' accepted keys belongs in TastenKontrolle, not in these handlers.
    ''' </summary>
    Private Sub TextBox_aussen_Winkel_oben_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_aussen_Winkel_oben.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub TextBox_innen_Winkel_oben_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_innen_Winkel_oben.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub TextBox_aussen_Winkel_unten_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_aussen_Winkel_unten.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub TextBox_innen_Winkel_unten_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_innen_Winkel_unten.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' The panel width box is filtered the same way, so it also accepts only digits, '.' (or ','
    ''' turned into '.') and backspace.
    ''' </summary>
    Private Sub TextBox_Bandbreite_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Bandbreite.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub TextBox_gr_Falz_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_gr_Falz.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub TextBox_kl_Falz_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_kl_Falz.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub TextBox_Falzdehnung_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Falzdehnung.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub TextBox_Zugabe_vorn_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Zugabe_vorn.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub TextBox_Zugabe_unten_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Zugabe_unten.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub TextBox_Zugabe_oben_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Zugabe_oben.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub Text_h_bis_Wasserlauf_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text_h_bis_Wasserlauf.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TastenKontrolle(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' Takes the character code by reference and changes it in place for the caller. A comma is
    ''' turned into a period first, so it passes the later check. Enter (13) only shows a hint to
    ''' leave the field with Tab; its code is left unchanged, so the key is not dropped here. Any
    ''' other code outside '0' to '9' that is neither backspace nor '.' is set to 0 with an error
    ''' message, e.g. 'a' (97) becomes 0.
    ''' </summary>
    Private Sub TastenKontrolle(ByRef KeyAscii As Object)
        If KeyAscii = Asc(",") Then KeyAscii = Asc(".")
        If KeyAscii = 13 Then
            Reaktion = MsgBox("Beenden Sie die Eingabe mit ´TAB´ (nicht mit ´RETURN´) " & _
            "oder klicken Sie mit der Maus in das nächste Eingabefeld.", 0, "Eingabefehler")

        ElseIf KeyAscii < Asc("0") Or KeyAscii > Asc("9") Then
            ' Backspace has to pass or the user could not delete, and '.' has to pass as the
            ' decimal separator, including commas converted above.
            If KeyAscii <> Keys.Back And KeyAscii <> Asc(".") Then
                KeyAscii = 0
                Reaktion = MsgBox("Dieses Feld nimmt nur Zahlen an (eventuell ist " & _
                "´caps lock´/ Großbuchstaben umgestellt).", 0, "Eingabefehler")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the extended project-data panel and uses Panel3's visibility as the state. Opening
    ''' widens the name box (Left 614, Width 210) and hides every output picture and the print
    ''' button. Closing restores the compact layout (645/177 and 830/175) and then copies the
    ''' project boxes into the Objekt_ fields, so entries made in the panel are kept.
    ''' </summary>
    Private Sub Button_Eingabe_Projektdaten_erweitern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Eingabe_Projektdaten_erweitern.Click

        If Panel3.Visible = False Then
            Button_Eingabe_Projektdaten_erweitern.Text = ("zurück")
            Text_Objekt_Name.Left = 413 + 201 '201 ist die verkürzte größe
            Text_Objekt_Name.Width = 210
            Text_Objekt_Bemerkung_1.Left = 828 + 2
            Text_Objekt_Bemerkung_1.Width = 210
            Panel3.Visible = True
            'alle Ausgaben aus
            Picture_Ausgabe_Uebersicht.Visible = False
            Picture_Ausgabe_Deckflaeche.Visible = False
            Picture_Ausgabe_Zuschnitt.Visible = False
            Call Buttons_Ausgabe_Verändern_aus()
            Picture_Ausgabe_Kalkulationswerte.Visible = False
            Button_Ansicht_drucken.Visible = False

            Text_Meldung_Kalkul.Visible = False
            Text_h_bis_Wasserlauf.Visible = False
            Label33.Visible = False

        ElseIf Panel3.Visible = True Then
            Button_Eingabe_Projektdaten_erweitern.Text = ("erweitert")
            Text_Objekt_Name.Left = 645
            Text_Objekt_Name.Width = 177
            Text_Objekt_Bemerkung_1.Left = 828 + 2
            Text_Objekt_Bemerkung_1.Width = 175

            Panel3.Visible = False
            Call Objektwerte_uebernehmen()
        End If

    End Sub

    ''' <summary>
    ''' Each output button acts only while Dreieck_Kontroll_Ergebnis equals "in Ordnung"; otherwise
    ''' the click does nothing. This one collapses the extended panel, stores the project data,
    ''' restores the compact layout and shows the overview picture as the only output, together with
    ''' the print button.
    ''' </summary>
    Private Sub Button_Ausgabe_Uebersicht_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Ausgabe_Uebersicht.Click

        If Dreieck_Kontroll_Ergebnis = "in Ordnung" Then
            Panel3.Visible = False
            Call Objektwerte_uebernehmen()
            Button_Eingabe_Projektdaten_erweitern.Text = ("erweitert")
            Text_Objekt_Name.Left = 645
            Text_Objekt_Name.Width = 177
            Text_Objekt_Bemerkung_1.Left = 828 + 2
            Text_Objekt_Bemerkung_1.Width = 175
            Picture_Ausgabe_Uebersicht.Visible = True
            Picture_Ausgabe_Deckflaeche.Visible = False


            Picture_Ausgabe_Zuschnitt.Visible = False
            ' The overview has no change buttons, so they are switched off here.
            Call Buttons_Ausgabe_Verändern_aus()
            Picture_Ausgabe_Kalkulationswerte.Visible = False
            Button_Ansicht_drucken.Visible = True

            Text_Meldung_Kalkul.Visible = False
            Text_h_bis_Wasserlauf.Visible = False
            Label33.Visible = False
        End If



    End Sub

    ''' <summary>
    ''' Same steps as the overview button, but it shows Picture_Ausgabe_Deckflaeche, sets
    ''' Weglassen_der_kl_Endschar_anbieten to "ja" and switches the change buttons on.
    ''' </summary>
    Private Sub Button_Ausgabe_Deckflaeche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Ausgabe_Deckflaeche.Click
        If Dreieck_Kontroll_Ergebnis = "in Ordnung" Then
            Weglassen_der_kl_Endschar_anbieten = ("ja")
            Panel3.Visible = False
            Call Objektwerte_uebernehmen()
            Button_Eingabe_Projektdaten_erweitern.Text = ("erweitert")
            Text_Objekt_Name.Left = 645
            Text_Objekt_Name.Width = 177
            Text_Objekt_Bemerkung_1.Left = 828 + 2
            Text_Objekt_Bemerkung_1.Width = 175
            Picture_Ausgabe_Uebersicht.Visible = False
            Picture_Ausgabe_Deckflaeche.Visible = True
            Call Buttons_Ausgabe_Verändern_an()
            Picture_Ausgabe_Zuschnitt.Visible = False
            Picture_Ausgabe_Kalkulationswerte.Visible = False
            Button_Ansicht_drucken.Visible = True

            Text_Meldung_Kalkul.Visible = False
            Text_h_bis_Wasserlauf.Visible = False
            Label33.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the Deckflaeche button, but it shows Picture_Ausgabe_Zuschnitt. Both buttons
    ''' set the flag to "ja" and enable the change buttons.
    ''' </summary>
    Private Sub Button_Ausgabe_Zuschnitte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Ausgabe_Zuschnitte.Click
        If Dreieck_Kontroll_Ergebnis = "in Ordnung" Then
            Weglassen_der_kl_Endschar_anbieten = ("ja")
            Panel3.Visible = False
            Call Objektwerte_uebernehmen()
            Button_Eingabe_Projektdaten_erweitern.Text = ("erweitert")
            Text_Objekt_Name.Left = 645
            Text_Objekt_Name.Width = 177
            Text_Objekt_Bemerkung_1.Left = 828 + 2
            Text_Objekt_Bemerkung_1.Width = 175

            Picture_Ausgabe_Uebersicht.Visible = False
            Picture_Ausgabe_Deckflaeche.Visible = False


            Picture_Ausgabe_Zuschnitt.Visible = True
            Call Buttons_Ausgabe_Verändern_an()
            Picture_Ausgabe_Kalkulationswerte.Visible = False
            Button_Ansicht_drucken.Visible = True


            Text_Meldung_Kalkul.Visible = False
            Text_h_bis_Wasserlauf.Visible = False
            Label33.Visible = False


        End If

    End Sub

    ''' <summary>
    ''' Shows the calculation-values picture and, beside it, Label33, the height box and the message
    ''' box, which are visible only in this view.
    ''' </summary>
    Private Sub Button_Ausgabe_Kalkul_Werte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Ausgabe_Kalkul_Werte.Click
        If Dreieck_Kontroll_Ergebnis = "in Ordnung" Then
            Panel3.Visible = False
            Call Objektwerte_uebernehmen()
            Button_Eingabe_Projektdaten_erweitern.Text = ("erweitert")
            Text_Objekt_Name.Left = 645
            Text_Objekt_Name.Width = 177
            Text_Objekt_Bemerkung_1.Left = 828 + 2
            Text_Objekt_Bemerkung_1.Width = 175

            Picture_Ausgabe_Uebersicht.Visible = False
            Picture_Ausgabe_Deckflaeche.Visible = False
            Picture_Ausgabe_Zuschnitt.Visible = False
            Call Buttons_Ausgabe_Verändern_aus()
            Picture_Ausgabe_Kalkulationswerte.Visible = True
            Button_Ansicht_drucken.Visible = True

            ' These three controls are stacked in one column at Left 895: the label at 270, the
            ' height box at 300 and the message box below at 330, sized 135 by 250.
            Label33.Left = 890 + 5
            Label33.Top = 270
            Text_h_bis_Wasserlauf.Left = 890 + 5
            Text_h_bis_Wasserlauf.Top = 300
            Text_Meldung_Kalkul.Left = 890 + 5
            Text_Meldung_Kalkul.Top = 330
            Text_Meldung_Kalkul.Width = 135
            Text_Meldung_Kalkul.Height = 250
            Text_Meldung_Kalkul.Visible = True
            Text_h_bis_Wasserlauf.Visible = True

            Label33.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Resets the form to input only. It collapses the extended panel, stores the project data,
    ''' restores the compact layout, and hides every output picture, the change buttons, the print
    ''' button and the calculation-view controls. Input handlers call it first so that no output
    ''' from earlier inputs stays on screen.
    ''' </summary>
    Private Sub Alle_Ausgabefelder_ausschalten()
        Panel3.Visible = False 'Erweiterte Eingabefelder
        Call Objektwerte_uebernehmen()
        Button_Eingabe_Projektdaten_erweitern.Text = ("erweitert")
        Text_Objekt_Name.Left = 645
        Text_Objekt_Name.Width = 177
        ' 830 equals the 828 + 2 used by the button handlers, so every path places this box at the
        ' same spot.
        Text_Objekt_Bemerkung_1.Left = 830
        Text_Objekt_Bemerkung_1.Width = 175
        Picture_Ausgabe_Uebersicht.Visible = False
        Picture_Ausgabe_Deckflaeche.Visible = False
        Picture_Ausgabe_Zuschnitt.Visible = False
        Call Buttons_Ausgabe_Verändern_aus()
        Picture_Ausgabe_Kalkulationswerte.Visible = False
        Button_Ansicht_drucken.Visible = False

        Text_Meldung_Kalkul.Visible = False
        Text_h_bis_Wasserlauf.Visible = False
        Label33.Visible = False

    End Sub

    ''' <summary>
    ''' Copies the eight project text boxes into the Objekt_ fields and overwrites them on every
    ''' call. The fields therefore hold whatever the boxes contained at the last collapse, output
    ''' switch or reset, including empty text.
    ''' </summary>
    Private Sub Objektwerte_uebernehmen()
        Objekt_Name = Text_Objekt_Name.Text
        Objekt_Anschrift = Text_Objekt_Anschrift.Text
        Objekt_Ort = Text_Objekt_Ort.Text
        Objekt_Tel_Fax = Text_Objekt_Tel_Fax.Text
        Objekt_Bemerkung_1 = Text_Objekt_Bemerkung_1.Text
        Objekt_Bemerkung_2 = Text_Objekt_Bemerkung_2.Text
        Objekt_Bemerkung_3 = Text_Objekt_Bemerkung_3.Text
        Objekt_Bemerkung_4 = Text_Objekt_Bemerkung_4.Text

    End Sub

End Class
