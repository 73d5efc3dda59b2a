' Handles saving a template and closing the program; on closing it rereads the working values file
' "Arbeitswerte.tmp" and compares each stored value with what the form currently shows, to decide
' whether to offer saving. Wertangaben_Aenderung_pruefen sets the shared field
' Werte_wurden_geaendert, which FormClosing reads right after calling it, so the check must run
' first. Both the template button and the closing prompt write through Projekt_in_Datei_schreiben.
' Two small helpers switch the group box captions between cm and mm.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button_Vorlage_Speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Vorlage_Speichern.Click
        ' Only a Yes answer sets Muster_uebernehmen to "ja" before writing, so the write call sees
        ' the flag; No leaves everything untouched.
        Reaktion = MsgBox("Alle Werte des Projekts, die momentan auf dem Monitor sind, werden als Vorlage gespeichert und dann bei jedem Neustart des Programmn (als Muster) übernommen. In Ordnung?", vbYesNo, "Vorlage speichern")
        If Reaktion = vbYes Then
            Muster_uebernehmen = "ja"
            Projekt_in_Datei_schreiben()
        Else
            Exit Sub
        End If

    End Sub

    Private Sub Form1_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The comparison must run before the flag is read, because the flag keeps whatever the
        ' previous check left in it.
        Wertangaben_Aenderung_pruefen()
        If Werte_wurden_geaendert = "ja" Then
            ' If nothing changed, no prompt appears and closing proceeds normally; otherwise End
            ' stops the program at once after either answer.
            Reaktion = MsgBox("Soll das Projekt gespeichert werden?", vbYesNo, "Programm beenden")
            If Reaktion = vbYes Then
                Projekt_in_Datei_schreiben()
                End
            Else
                End
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads channel 1 strictly in the order the values were written, comparing each value as soon
    ''' as it is read; the first mismatch jumps to Erg_Geaendert_ja, so the rest of the file is
    ''' never read. Any change to the file layout must be mirrored here in the same order.
    ''' </summary>
    Private Sub Wertangaben_Aenderung_pruefen()
        '  prüfen, ob die Werte, mit denen das Programm gestartet wurde sich geändert haben.
        Dim Version As String = ""
        FileOpen(1, "Arbeitswerte.tmp", OpenMode.Input)
        Input(1, Version)   '-------------------------------------------------------------------------------------------------------- Version
        ' The empty Then branch means a file with a different version header is not compared at
        ' all and falls through to Erg_Geaendert_ja, so it counts as changed.
        If Version <> "Wertedatei für die Gaubenberechnung Version 01.2011" Then
        Else
            Objekt_Name = LineInput(1)
            If Objekt_Name <> Text_Objekt_Name.Text Then GoTo Erg_Geaendert_ja
            Objekt_Anschrift = LineInput(1)
            If Objekt_Anschrift <> Text_Objekt_Anschrift.Text Then GoTo Erg_Geaendert_ja
            Objekt_Ort = LineInput(1)
            If Objekt_Ort <> Text_Objekt_Ort.Text Then GoTo Erg_Geaendert_ja
            Objekt_Tel_Fax = LineInput(1)
            If Objekt_Tel_Fax <> Text_Objekt_Tel_Fax.Text Then GoTo Erg_Geaendert_ja
            Objekt_Bemerkung_1 = LineInput(1)
            If Objekt_Bemerkung_1 <> Text_Objekt_Bemerkung_1.Text Then GoTo Erg_Geaendert_ja
            Objekt_Bemerkung_2 = LineInput(1)
            If Objekt_Bemerkung_2 <> Text_Objekt_Bemerkung_2.Text Then GoTo Erg_Geaendert_ja
            Objekt_Bemerkung_3 = LineInput(1)
            If Objekt_Bemerkung_3 <> Text_Objekt_Bemerkung_3.Text Then GoTo Erg_Geaendert_ja
            Objekt_Bemerkung_4 = LineInput(1)
            If Objekt_Bemerkung_4 <> Text_Objekt_Bemerkung_4.Text Then GoTo Erg_Geaendert_ja
            '----------------------------------------------------------------------------------------------------------------------------  Art_Mass_Eingabe
            Art_Mass_Eingabe = LineInput(1)
            ' Radio choices are stored as text; only the checked button's text is compared, so if
            ' none of these buttons is checked no mismatch is detected.
            If Radio_drei_Laengen.Checked = True And Art_Mass_Eingabe <> "drei Seiten" Then GoTo Erg_Geaendert_ja
            If Radio_vorn_plus_2Winkel.Checked = True And Art_Mass_Eingabe <> "Seite vorn zwei Winkel" Then GoTo Erg_Geaendert_ja
            If Radio_Laenge_und_Winkel_oben.Checked = True And Art_Mass_Eingabe <> "Seiten vorn und oben Winkel oben" Then GoTo Erg_Geaendert_ja
            If Radio_Laenge_und_Winkel_unten.Checked = True And Art_Mass_Eingabe <> "Seiten vorn und unten Winkel unten" Then GoTo Erg_Geaendert_ja
            Winkel_Eingabe_oben = LineInput(1)
            If Radio_Neigung_oben.Checked = True And Winkel_Eingabe_oben <> "Gauben-Neigung" Then GoTo Erg_Geaendert_ja
            If Radio_InnenWinkel_oben.Checked = True And Winkel_Eingabe_oben <> "Innenwinkel oben" Then GoTo Erg_Geaendert_ja
            Winkel_Eingabe_unten = LineInput(1)
            If Radio_Neigung_unten.Checked = True And Winkel_Eingabe_unten <> "Dach-Neigung" Then GoTo Erg_Geaendert_ja
            If Radio_InnenWinkel_unten.Checked = True And Winkel_Eingabe_unten <> "Innenwinkel unten" Then GoTo Erg_Geaendert_ja

            ' All seven geometry values are read first because the file always holds them in this
            ' order, whatever input mode is active; afterwards only those used by the stored mode
            ' are compared.
            Input(1, HOEHE)
            Input(1, LGAUB)
            Input(1, LDACH)
            Input(1, NGAUB)
            Input(1, NDACH)
            Input(1, W_oben)
            Input(1, W_unten)
            ' The front length is compared as Single without rounding, so 120.0 stored against a
            ' box reading 120.05 counts as changed.
            If HOEHE <> CSng(Val(TextBox_Laenge_vorn.Text)) Then GoTo Erg_Geaendert_ja
            If Art_Mass_Eingabe = "drei Seiten" Then
                ' Here the stored value is first formatted to one decimal, so, for example, 120.04
                ' stored against a box showing 120 compares equal and is not treated as a change.
                If Str(Format(LGAUB, ".0")) <> Val(TextBox_Laenge_oben.Text) Then GoTo Erg_Geaendert_ja
                If Str(Format(LDACH, ".0")) <> Val(TextBox_Laenge_unten.Text) Then GoTo Erg_Geaendert_ja
            End If
            ' In the two-angle mode, each side compares either the pitch box or the inner-angle
            ' box, depending on which angle type was stored.
            If Art_Mass_Eingabe = "Seite vorn zwei Winkel" Then
                If Winkel_Eingabe_oben = "Gauben-Neigung" Then
                    If Str(Format(NGAUB, ".0")) <> Val(TextBox_aussen_Winkel_oben.Text) Then GoTo Erg_Geaendert_ja
                Else
                    If Str(Format(W_oben, ".0")) <> Val(TextBox_innen_Winkel_oben.Text) Then GoTo Erg_Geaendert_ja
                End If
                If Winkel_Eingabe_unten = "Dach-Neigung" Then
                    If Str(Format(NDACH, ".0")) <> Val(TextBox_aussen_Winkel_unten.Text) Then GoTo Erg_Geaendert_ja
                Else
                    If Str(Format(W_unten, ".0")) <> Val(TextBox_innen_Winkel_unten.Text) Then GoTo Erg_Geaendert_ja
                End If
            End If
            If Art_Mass_Eingabe = "Seiten vorn und oben Winkel oben" Then
                If Str(Format(LGAUB, ".0")) <> Val(TextBox_Laenge_oben.Text) Then GoTo Erg_Geaendert_ja
                If Winkel_Eingabe_oben = "Gauben-Neigung" Then
                    If Str(Format(NGAUB, ".0")) <> Val(TextBox_aussen_Winkel_oben.Text) Then GoTo Erg_Geaendert_ja
                Else
                    If Str(Format(W_oben, ".0")) <> Val(TextBox_innen_Winkel_oben.Text) Then GoTo Erg_Geaendert_ja
                End If
            End If
            If Art_Mass_Eingabe = "Seiten vorn und unten Winkel unten" Then
                If Str(Format(LDACH, ".0")) <> Val(TextBox_Laenge_unten.Text) Then GoTo Erg_Geaendert_ja
                If Winkel_Eingabe_unten = "Dach-Neigung" Then
                    If Str(Format(NDACH, ".0")) <> Val(TextBox_aussen_Winkel_unten.Text) Then GoTo Erg_Geaendert_ja
                Else
                    If Str(Format(W_unten, ".0")) <> Val(TextBox_innen_Winkel_unten.Text) Then GoTo Erg_Geaendert_ja
                End If
            End If
            ' Sheet measurements follow in fixed file order, each compared directly against the
            ' Single value of its text box.
            Input(1, Bandbreite)
            If Bandbreite <> CSng(Val(TextBox_Bandbreite.Text)) Then GoTo Erg_Geaendert_ja
            Input(1, Grossfalz)
            If Grossfalz <> CSng(Val(TextBox_gr_Falz.Text)) Then GoTo Erg_Geaendert_ja
            Input(1, Kleinfalz)
            If Kleinfalz <> CSng(Val(TextBox_kl_Falz.Text)) Then GoTo Erg_Geaendert_ja
            Input(1, Dehnungsabstand)
            If Dehnungsabstand <> CSng(Val(TextBox_Falzdehnung.Text)) Then GoTo Erg_Geaendert_ja
            Input(1, DeckBREITE)
            If DeckBREITE <> CSng(Val(TextBox_Deckbreite.Text)) Then GoTo Erg_Geaendert_ja
            Input(1, ZUGABS1)
            If ZUGABS1 <> CSng(Val(TextBox_Zugabe_vorn.Text)) Then GoTo Erg_Geaendert_ja
            Input(1, ZUGABSUNT)
            If ZUGABSUNT <> CSng(Val(TextBox_Zugabe_unten.Text)) Then GoTo Erg_Geaendert_ja
            Input(1, ZUGABSOB)
            If ZUGABSOB <> CSng(Val(TextBox_Zugabe_oben.Text)) Then GoTo Erg_Geaendert_ja
            Input(1, DeckBREITE1)
            If DeckBREITE1 <> CSng(Val(TextBox_Breite_erste_Schar.Text)) Then GoTo Erg_Geaendert_ja
            ' The side and fold direction are stored as plain words and checked the same way as
            ' the radio choices above.
            SEITE = LineInput(1)
            If Radio_rechte_Seite.Checked = True And SEITE <> "rechts" Then GoTo Erg_Geaendert_ja
            If Radio_linke_Seite.Checked = True And SEITE <> "links" Then GoTo Erg_Geaendert_ja
            FALZRICHTUNG = LineInput(1)
            If Radio_Falz_nach_vorn.Checked = True And FALZRICHTUNG <> "nach vorn" Then GoTo Erg_Geaendert_ja
            If Radio_Falz_nach_hinten.Checked = True And FALZRICHTUNG <> "nach hinten" Then GoTo Erg_Geaendert_ja
            Einheit = LineInput(1)
            ' The stored unit strings include a leading space, so " cm" must match exactly.
            If Radio_Einheit_cm.Checked = True And Einheit <> " cm" Then GoTo Erg_Geaendert_ja
            If Radio_Einheit_mm.Checked = True And Einheit <> " mm" Then GoTo Erg_Geaendert_ja
            Input(1, Mass_Seitenblech)
            If Mass_Seitenblech <> CSng(Val(Text_h_bis_Wasserlauf.Text)) Then GoTo Erg_Geaendert_ja
            ' Reaching this point means every value matched, so the file is closed and the flag is
            ' reset to "nein".
            FileClose(1)
            Werte_wurden_geaendert = "nein"
            Exit Sub
        End If
' Reached on the first mismatch or on a wrong version header; the file is closed here as well, so
' channel 1 is free for the next FileOpen(1).
Erg_Geaendert_ja:
        Werte_wurden_geaendert = "ja"
        FileClose(1)
    End Sub

    Private Sub Labels_auf_cm_umschalten()
        ' Only the captions change; the values in the boxes are not converted.
        GroupBox1.Text = "2. Gaubenmaße (cm)"
        GroupBox2.Text = "3. Scharenmaße (cm)"
        GroupBox4.Text = "4. sonstige Angaben in cm"
    End Sub

    Private Sub Labels_auf_mm_umschalten()
        ' Mirrors the cm helper with the same three group boxes, so both must be kept in step when
        ' captions change.
        GroupBox1.Text = "2. Gaubenmaße (mm)"
        GroupBox2.Text = "3. Scharenmaße (mm)"
        GroupBox4.Text = "4. sonstige Angaben in mm"
    End Sub

End Class
