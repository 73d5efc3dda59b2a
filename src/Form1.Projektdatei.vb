' Moves a dormer project between the form's input controls, a set of form-level fields and a
' line-oriented text file. Werte_vom_Monitor_holen reads the controls into the fields. Depending
' on the checked input mode, it has the Berechnung_ routines derive the missing lengths or angles
' and writes them back to the screen. Projekt_in_Datei_schreiben calls it first and then prints
' the fields to a file. Projekt_von_Datei_Holen_und_auf_Monitor_bringen reads that file in the
' same order, refills the controls and starts the calculation, so the write order and the read
' order must stay identical.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every input control into the shared fields, then completes the geometry for the
    ''' checked input mode so that screen and fields agree. Each radio group is tested with separate
    ''' Ifs, so if no option of a group is checked, the matching field keeps whatever value it held
    ''' before.
    ''' </summary>
    Private Sub Werte_vom_Monitor_holen()

        Objekt_Name = Text_Objekt_Name.Text
        Objekt_Anschrift = Text_Objekt_Anschrift.Text
        Objekt_Ort = Text_Objekt_Ort.Text
        Objekt_Tel_Fax = Text_Objekt_Tel_Fax.Text
        Objekt_Bemerkung_1 = Text_Objekt_Bemerkung_1.Text
        Objekt_Bemerkung_2 = Text_Objekt_Bemerkung_2.Text
        Objekt_Bemerkung_3 = Text_Objekt_Bemerkung_3.Text
        Objekt_Bemerkung_4 = Text_Objekt_Bemerkung_4.Text


        'Reihenfolge: 1. Radio_linke_Seite  Radio_rechte_Seite  
        'Reihenfolge: 2. Art_Mass_Eingabe    Drei_Seiten   Vorn_und_2Winkel  Laenge_und_Winkel_oben   Laenge_und_Winkel_unten

        If Radio_drei_Laengen.Checked = True Then
            ' These mode texts are saved to the file and compared literally when loading, so
            ' changing any wording breaks reading of existing files.
            Art_Mass_Eingabe = "drei Seiten"
        End If

        If Radio_vorn_plus_2Winkel.Checked = True Then
            Art_Mass_Eingabe = "Seite vorn zwei Winkel"
        End If


        If Radio_Laenge_und_Winkel_oben.Checked = True Then
            Art_Mass_Eingabe = "Seiten vorn und oben Winkel oben"
        End If

        If Radio_Laenge_und_Winkel_unten.Checked = True Then
            Art_Mass_Eingabe = "Seiten vorn und unten Winkel unten"
        End If

        ' The angle-input texts are saved and compared literally on load, the same way as the mode
        ' texts.
        If Radio_Neigung_oben.Checked = True Then
            Winkel_Eingabe_oben = "Gauben-Neigung"
        End If

        If Radio_InnenWinkel_oben.Checked = True Then
            Winkel_Eingabe_oben = "Innenwinkel oben"
        End If

        If Radio_Neigung_unten.Checked = True Then
            Winkel_Eingabe_unten = "Dach-Neigung"
        End If

        If Radio_InnenWinkel_unten.Checked = True Then
            Winkel_Eingabe_unten = "Innenwinkel unten"
        End If

        ' Three lengths given: Berechnung_NDACH_NGAUB derives both slopes, and the inner angles
        ' follow as 90 + NGAUB and 90 - NDACH, e.g. NGAUB 20 gives W_oben 110 and NDACH 35 gives
        ' W_unten 55.
        If Radio_drei_Laengen.Checked = True Then
            HOEHE = Val(TextBox_Laenge_vorn.Text)
            LGAUB = Val(TextBox_Laenge_oben.Text)
            LDACH = Val(TextBox_Laenge_unten.Text)
            Call Berechnung_NDACH_NGAUB()
            W_oben = 90 + NGAUB
            W_unten = 90 - NDACH
            TextBox_aussen_Winkel_oben.Text = Str(Format(NGAUB, ".0"))
            TextBox_innen_Winkel_oben.Text = Str(Format(W_oben, ".0"))
            TextBox_aussen_Winkel_unten.Text = Str(Format(NDACH, ".0"))
            TextBox_innen_Winkel_unten.Text = Str(Format(W_unten, ".0"))

        End If

        ' Front length plus two angles: each angle may be entered as a slope or as an inner angle,
        ' and the other form is derived and displayed before Berechnung_LDACH_LGAUB computes both
        ' lengths from HOEHE, NGAUB and NDACH.
        If Radio_vorn_plus_2Winkel.Checked = True Then

            HOEHE = Val(TextBox_Laenge_vorn.Text)

            If Radio_Neigung_oben.Checked = True Then
                NGAUB = Val(TextBox_aussen_Winkel_oben.Text)
                W_oben = 90 + NGAUB
                TextBox_innen_Winkel_oben.Text = Str(Format(W_oben, ".0"))
            End If

            ' Inverse of the slope case: an inner angle of 110 gives NGAUB 20.
            If Radio_InnenWinkel_oben.Checked = True Then
                W_oben = Val(TextBox_innen_Winkel_oben.Text)
                NGAUB = W_oben - 90
                TextBox_aussen_Winkel_oben.Text = Str(Format(NGAUB, ".0"))

            End If


            If Radio_Neigung_unten.Checked = True Then
                NDACH = Val(TextBox_aussen_Winkel_unten.Text)
                W_unten = 90 - NDACH
                TextBox_innen_Winkel_unten.Text = Str(Format(W_unten, ".0"))
            End If

            ' Inner angle 55 gives NDACH 35; the lower angle is measured the other way round from
            ' the upper one.
            If Radio_InnenWinkel_unten.Checked = True Then
                W_unten = Val(TextBox_innen_Winkel_unten.Text)
                NDACH = 90 - W_unten
                TextBox_aussen_Winkel_unten.Text = Str(Format(NDACH, ".0"))

            End If

            Call Berechnung_LDACH_LGAUB()

            ' Rounds half up to the step set by Rund_fak: with Rund_fak 10 and LGAUB 123.456,
            ' 1234.56 + 0.5 gives Int 1235, shown as 123.5; with Rund_fak 1 the result is whole.
            ' Rund_fak is only set at the end of this method, so here it still holds the value
            ' from the previous call or from loading.
            TextBox_Laenge_oben.Text = Str(Int((LGAUB * Rund_fak) + 0.5) / Rund_fak)
            TextBox_Laenge_unten.Text = Str(Int((LDACH * Rund_fak) + 0.5) / Rund_fak)

        End If

        ' Front and top lengths plus the top angle: the top angle is completed, then
        ' Berechnung_LDACH_NDACH derives the bottom length and slope, and the bottom length is
        ' shown with two decimals.
        If Radio_Laenge_und_Winkel_oben.Checked = True Then
            HOEHE = Val(TextBox_Laenge_vorn.Text)
            LGAUB = Val(TextBox_Laenge_oben.Text)

            If Radio_Neigung_oben.Checked = True Then
                NGAUB = Val(TextBox_aussen_Winkel_oben.Text)
                W_oben = 90 + NGAUB
                TextBox_innen_Winkel_oben.Text = Str(Format(W_oben, ".0"))
            End If

            If Radio_InnenWinkel_oben.Checked = True Then
                W_oben = Val(TextBox_innen_Winkel_oben.Text)
                NGAUB = W_oben - 90
                TextBox_aussen_Winkel_oben.Text = Str(Format(NGAUB, ".0"))
            End If

            Call Berechnung_LDACH_NDACH()

            TextBox_Laenge_unten.Text = Str(Format(LDACH, ".00"))
            W_unten = 90 - NDACH
            TextBox_aussen_Winkel_unten.Text = Str(Format(NDACH, ".0"))
            TextBox_innen_Winkel_unten.Text = Str(Format(W_unten, ".0"))

        End If


        ' Mirror of the previous mode: the bottom angle is completed, and Berechnung_LGAUB_NGAUB
        ' supplies the top length and slope.
        If Radio_Laenge_und_Winkel_unten.Checked = True Then
            HOEHE = Val(TextBox_Laenge_vorn.Text)
            LDACH = Val(TextBox_Laenge_unten.Text)

            If Radio_Neigung_unten.Checked = True Then
                NDACH = Val(TextBox_aussen_Winkel_unten.Text)
                W_unten = 90 - NDACH
                TextBox_innen_Winkel_unten.Text = Str(Format(W_unten, ".0"))
            End If

            If Radio_InnenWinkel_unten.Checked = True Then
                W_unten = Val(TextBox_innen_Winkel_unten.Text)
                NDACH = 90 - W_unten
                TextBox_aussen_Winkel_unten.Text = Str(Format(NDACH, ".0"))
            End If

            Call Berechnung_LGAUB_NGAUB()

            TextBox_Laenge_oben.Text = Str(Format(LGAUB, ".0"))
            W_oben = 90 + NGAUB
            TextBox_aussen_Winkel_oben.Text = Str(Format(NGAUB, ".0"))
            TextBox_innen_Winkel_oben.Text = Str(Format(W_oben, ".0"))
        End If
        '*************************************************************************************

        Bandbreite = Val(TextBox_Bandbreite.Text) 'Abgekantetes Rohmaterial Blech
        ' Val reads the leading number with a period as the decimal sign and gives 0 for
        ' non-numeric text. Example of the cover width: 60 - 4 - 3 + 0.5 = 53.5.
        Grossfalz = Val(TextBox_gr_Falz.Text)
        Kleinfalz = Val(TextBox_kl_Falz.Text)
        Dehnungsabstand = Val(TextBox_Falzdehnung.Text)
        DeckBREITE = (Bandbreite - (Grossfalz) - (Kleinfalz)) + Dehnungsabstand
        TextBox_Deckbreite.Text = Str(DeckBREITE)

        ZUGABS1 = Val(TextBox_Zugabe_vorn.Text)

        ZUGABSUNT = Val(TextBox_Zugabe_unten.Text)

        ZUGABSOB = Val(TextBox_Zugabe_oben.Text)

        If Radio_rechte_Seite.Checked = True Then
            SEITE = "rechts"
        End If


        If Radio_linke_Seite.Checked = True Then
            SEITE = "links"
        End If

        '                                              ******************************************************* Falzrichtung

        If Radio_Falz_nach_vorn.Checked = True Then
            FALZRICHTUNG = "nach vorn"
        End If


        If Radio_Falz_nach_hinten.Checked = True Then
            FALZRICHTUNG = "nach hinten"
        End If

        '*****************************************************************************************************************

        '                                             DeckBREITE1 Breite der ersten Schar
        If FALZRICHTUNG = "nach vorn" Then
            ' For the first course the front allowance replaces one fold. With folds toward the
            ' front, the small fold is still subtracted, e.g. 60 - 5 - 3 + 0.5 = 52.5; toward the
            ' back, the large fold is subtracted instead. If neither direction is set, DeckBREITE1
            ' keeps its old value.
            DeckBREITE1 = (Bandbreite - (ZUGABS1) - (Kleinfalz)) + Dehnungsabstand
        End If

        If FALZRICHTUNG = "nach hinten" Then
            DeckBREITE1 = (Bandbreite - (ZUGABS1) - (Grossfalz)) + Dehnungsabstand
        End If

        '**************************************************************************************************************************

        TextBox_Breite_erste_Schar.Text = Str(DeckBREITE1)

        ' The unit is read last, so the rounding above used the previous Rund_fak; cm rounds to
        ' tenths and mm to whole numbers.
        If Radio_Einheit_cm.Checked = True Then 'Einheit
            Einheit = " cm"
            Rund_fak = 10
        End If

        If Radio_Einheit_mm.Checked = True Then 'Einheit
            Einheit = " mm"
            Rund_fak = 1
        End If

    End Sub
    '*****************************************************************************************************
    Private Sub Projekt_in_Datei_schreiben()

        ' Refreshes the fields from the screen first so the file receives the current entries
        ' together with the values derived from them.
        Call Werte_vom_Monitor_holen()

        Dim FILENAME As String

        ' There are three targets: the working copy, the sample project, or a file chosen in a
        ' dialog. Each flag is reset to "nein" at once, so every request applies to one save only.
        ' The first two use relative names and land in the current working directory.
        If Temp_Datei_Schreiben = "ja" Then 'Temporäre Datei soll geschrieben werden
            Temp_Datei_Schreiben = "nein"
            ' Any later error, including one while writing, jumps to ERR_Speichervorgang_abgebrochen,
            ' which reports the failure for every file but this working copy.
            On Error GoTo ERR_Speichervorgang_abgebrochen
            FILENAME = "Arbeitswerte.tmp"
        Else '  speichern unter 

            If Muster_uebernehmen = "ja" Then
                Muster_uebernehmen = "nein"
                On Error GoTo ERR_Speichervorgang_abgebrochen
                FILENAME = "MusterGaube.dat"
            Else
                CommonDialog1Save.Title = "aktuelles Objekt speichern"
                CommonDialog1Save.DefaultExt = "dat"
                CommonDialog1Save.FileName = "Gauben_Werte.dat"
                CommonDialog1Save.Filter = "*.dat|*.dat"
                CommonDialog1Save.OverwritePrompt = True
                CommonDialog1Save.RestoreDirectory = False
                On Error GoTo ERR_Speichervorgang_abgebrochen
                ' Cancelling the dialog leaves without opening or writing anything.
                Dim vbDgRes As DialogResult = CommonDialog1Save.ShowDialog()
                If vbDgRes = DialogResult.Cancel Then
                    Exit Sub
                End If
                FILENAME = CommonDialog1Save.FileName
            End If
        End If

        ' OpenMode.Output creates the file or empties an existing one. File number 1 is also used
        ' by the loader.
        FileOpen(1, FILENAME, OpenMode.Output)

        ' The loader checks this header for an exact match, and every following line must stay in
        ' the order the loader reads it, or older files stop loading.
        PrintLine(1, "Wertedatei für die Gaubenberechnung Version 01.2011")
        PrintLine(1, Objekt_Name)
        PrintLine(1, Objekt_Anschrift)
        PrintLine(1, Objekt_Ort)
        PrintLine(1, Objekt_Tel_Fax)
        PrintLine(1, Objekt_Bemerkung_1)
        PrintLine(1, Objekt_Bemerkung_2)
        PrintLine(1, Objekt_Bemerkung_3)
        PrintLine(1, Objekt_Bemerkung_4)

        PrintLine(1, Art_Mass_Eingabe)
        PrintLine(1, Winkel_Eingabe_oben)
        PrintLine(1, Winkel_Eingabe_unten)

        ' Str writes numbers with a period as the decimal sign whatever the system culture is, and
        ' with a leading space for non-negative values; the loader's Input calls parse them back.
        PrintLine(1, Str(HOEHE))
        PrintLine(1, Str(LGAUB))
        PrintLine(1, Str(LDACH))
        PrintLine(1, Str(NGAUB))
        PrintLine(1, Str(NDACH))

        PrintLine(1, Str(W_oben))
        PrintLine(1, Str(W_unten))
        PrintLine(1, Str(Bandbreite))
        PrintLine(1, Str(Grossfalz))
        PrintLine(1, Str(Kleinfalz))
        PrintLine(1, Str(Dehnungsabstand))
        PrintLine(1, Str(DeckBREITE))

        PrintLine(1, Str(ZUGABS1))
        PrintLine(1, Str(ZUGABSUNT))
        PrintLine(1, Str(ZUGABSOB))

        PrintLine(1, Str(DeckBREITE1))
        PrintLine(1, SEITE)
        PrintLine(1, FALZRICHTUNG)
        PrintLine(1, Einheit)
        ' Mass_Seitenblech is not refreshed by Werte_vom_Monitor_holen, so it is written as the
        ' field currently holds it.
        PrintLine(1, Mass_Seitenblech)

        FileClose(1)
        Exit Sub

ERR_Speichervorgang_abgebrochen:
        ' Failures while writing the working copy stay silent; only the sample file or a chosen
        ' file produces a message.
        If FILENAME <> "Arbeitswerte.tmp" Then MsgBox("Die Datei " & FILENAME & " konnte nicht gespeichert werden.")

    End Sub

    ''' <summary>
    ''' Loads a value file, puts every value on screen, sets the unit and starts the calculation.
    ''' For the sample project, Werte_des_MusterProjekts_holen goes from "ja" to "aktiv" and ends as
    ''' "o.k." or "nicht möglich". Any read error jumps to GoToRückkehr_passiv, which reports it
    ''' for a chosen file only.
    ''' </summary>
    Private Sub Projekt_von_Datei_Holen_und_auf_Monitor_bringen()

        Dim FILENAME As String

        ' The sample project is read from a fixed relative name without a dialog, and the state
        ' "aktiv" suppresses error messages further down.
        If Werte_des_MusterProjekts_holen = "ja" Then
            Werte_des_MusterProjekts_holen = "aktiv"
            FILENAME = "MusterGaube.dat"
            On Error GoTo GoToRückkehr_passiv
        Else
            CommonDialog1Open.DefaultExt = "dat"
            CommonDialog1Open.FileName = "Gauben_Werte.dat"
            CommonDialog1Open.Filter = "*.dat|*.dat"
            CommonDialog1Open.Title = "vorhandenes Projekt aufrufen"
            CommonDialog1Open.CheckFileExists = True
            CommonDialog1Open.CheckPathExists = True
            On Error GoTo GoToRückkehr_passiv
            Dim vbDgRes As DialogResult = CommonDialog1Open.ShowDialog()
            If vbDgRes = DialogResult.Cancel Then
                Exit Sub
            End If
            FILENAME = CommonDialog1Open.FileName
        End If

        Dim Datei_Kennung As String = ""
        FileOpen(1, FILENAME, OpenMode.Input)
        ' A header mismatch on the sample file goes to the error label, which closes the file and
        ' sets "nicht möglich" without a message. For a chosen file, message (1) is shown and the
        ' file is closed here.
        Input(1, Datei_Kennung)

        If Datei_Kennung <> "Wertedatei für die Gaubenberechnung Version 01.2011" Then
            If Werte_des_MusterProjekts_holen = "aktiv" Then
                GoTo GoToRückkehr_passiv
            Else
                MsgBox("Die Datei enthält keine Werte für Gauben oder sie ist beschädigt. (1)")
                FileClose(1)
                Exit Sub

            End If
        End If

        ' Text values are read with LineInput so each whole line, commas included, is kept; the
        ' order mirrors the save routine line for line.
        Objekt_Name = LineInput(1) 'Name des Objekts
        Objekt_Anschrift = LineInput(1)
        Objekt_Ort = LineInput(1)
        Objekt_Tel_Fax = LineInput(1)
        Objekt_Bemerkung_1 = LineInput(1)
        Objekt_Bemerkung_2 = LineInput(1)
        Objekt_Bemerkung_3 = LineInput(1)
        Objekt_Bemerkung_4 = LineInput(1)

        Art_Mass_Eingabe = LineInput(1)
        Winkel_Eingabe_oben = LineInput(1)
        Winkel_Eingabe_unten = LineInput(1)

        ' Input parses the numbers written by Str; text that cannot be read as a number raises an
        ' error that ends at the error label.
        Input(1, HOEHE)
        Input(1, LGAUB)
        Input(1, LDACH)

        Input(1, NGAUB)
        Input(1, NDACH)
        Input(1, W_oben)
        Input(1, W_unten)

        Input(1, Bandbreite)
        Input(1, Grossfalz)
        Input(1, Kleinfalz)
        Input(1, Dehnungsabstand)
        Input(1, DeckBREITE)

        Input(1, ZUGABS1)
        Input(1, ZUGABSUNT)
        Input(1, ZUGABSOB)

        Input(1, DeckBREITE1)
        ' Einheit is read as a whole line and keeps its leading space, which the " cm" and " mm"
        ' comparisons below depend on.
        SEITE = LineInput(1)
        FALZRICHTUNG = LineInput(1)
        Einheit = LineInput(1)
        Input(1, Mass_Seitenblech)

        FileClose(1)

        '********  Füllung der Monitorfelder ***************************************************************************************************

        If DEMO = "ja" Then
            TextBox_Bandbreite.Enabled = False ' Dient für die Ausgaben in der Demoversion .
            ' The demo mode ignores the stored band width and forces 40 cm or 400 mm, matching the
            ' loaded unit.
            If Einheit = " cm" Then
                Bandbreite = 40
            End If

            If Einheit = " mm" Then
                Bandbreite = 400
            End If

        End If

        Text_Objekt_Name.Text = Objekt_Name
        Text_Objekt_Anschrift.Text = Objekt_Anschrift 'Anschrift  
        Text_Objekt_Ort.Text = Objekt_Ort 'Ort des Objekts.
        Text_Objekt_Tel_Fax.Text = Objekt_Tel_Fax 'Telephon Fax des Objekts
        Text_Objekt_Bemerkung_1.Text = Objekt_Bemerkung_1 'Bemerkungen 1 bis 4 zum Objekt
        Text_Objekt_Bemerkung_2.Text = Objekt_Bemerkung_2
        Text_Objekt_Bemerkung_3.Text = Objekt_Bemerkung_3
        Text_Objekt_Bemerkung_4.Text = Objekt_Bemerkung_4

        '*******************************************************************************************************************
        '                                 Füllung der Monitorfelder
        If Art_Mass_Eingabe = "drei Seiten" Then
            ' Only a known text checks a radio button; an unknown value leaves the current
            ' selection on screen unchanged.
            Radio_drei_Laengen.Checked = True
        End If

        If Art_Mass_Eingabe = "Seite vorn zwei Winkel" Then
            Radio_vorn_plus_2Winkel.Checked = True
        End If

        If Art_Mass_Eingabe = "Seiten vorn und oben Winkel oben" Then
            Radio_Laenge_und_Winkel_oben.Checked = True
        End If

        If Art_Mass_Eingabe = "Seiten vorn und unten Winkel unten" Then
            Radio_Laenge_und_Winkel_unten.Checked = True
        End If

        If Winkel_Eingabe_oben = "Gauben-Neigung" Then
            Radio_Neigung_oben.Checked = True
        End If

        If Winkel_Eingabe_oben = "Innenwinkel oben" Then
            Radio_InnenWinkel_oben.Checked = True
        End If

        If Winkel_Eingabe_unten = "Dach-Neigung" Then
            Radio_Neigung_unten.Checked = True
        End If

        If Winkel_Eingabe_unten = "Innenwinkel unten" Then
            Radio_InnenWinkel_unten.Checked = True
        End If

        ' Values are shown through Str, so non-negative numbers appear with a leading space and
        ' without the rounding used during input.
        TextBox_Laenge_vorn.Text = Str(HOEHE) 'Hoehe vorn
        TextBox_Laenge_oben.Text = Str(LGAUB) 'Längenmaß oben.
        TextBox_Laenge_unten.Text = Str(LDACH) 'Längenmaß unten.

        TextBox_aussen_Winkel_oben.Text = Str(NGAUB) 'Außenwinkel oben.
        TextBox_aussen_Winkel_unten.Text = Str(NDACH) 'Außenwinkel unten.

        TextBox_innen_Winkel_oben.Text = Str(W_oben) 'Innenwinkel oben.
        TextBox_innen_Winkel_unten.Text = Str(W_unten) 'Innenwinkel unten. 

        TextBox_Bandbreite.Text = Str(Bandbreite) 'Abgekantetes Rohmaterial Blech
        TextBox_gr_Falz.Text = Str(Grossfalz)
        TextBox_kl_Falz.Text = Str(Kleinfalz)
        TextBox_Falzdehnung.Text = Str(Dehnungsabstand)
        TextBox_Deckbreite.Text = Str(DeckBREITE)
        TextBox_Zugabe_vorn.Text = Str(ZUGABS1)
        TextBox_Zugabe_unten.Text = Str(ZUGABSUNT)
        TextBox_Zugabe_oben.Text = Str(ZUGABSOB)

        TextBox_Breite_erste_Schar.Text = Str(DeckBREITE1)
        Text_h_bis_Wasserlauf.Text = Str(Mass_Seitenblech)

        If SEITE = "rechts" Then
            Radio_rechte_Seite.Checked = True
        End If


        If SEITE = "links" Then
            Radio_linke_Seite.Checked = True
        End If
        '                                       Falzrichtung

        If FALZRICHTUNG = "nach vorn" Then
            Radio_Falz_nach_vorn.Checked = True
        End If

        If FALZRICHTUNG = "nach hinten" Then
            Radio_Falz_nach_hinten.Checked = True
        End If

        '
        '                                              Symbole 
        Picture_Falzrichtung_nl.Visible = False  ' Sichtbarkeit der Bilder für die Falzrichtung ausschalten
        Picture_Falzrichtung_nr.Visible = False

        ' Both symbols are hidden first, then one is shown. Right with folds to the front, or left
        ' with folds to the back, shows the nl symbol; the other two combinations show nr. An
        ' unknown side or direction leaves both hidden.
        If SEITE = "rechts" Then
            If FALZRICHTUNG = "nach vorn" Then
                Picture_Falzrichtung_nl.Visible = True ' links  sichtbar schalten
            End If

            If FALZRICHTUNG = "nach hinten" Then
                Picture_Falzrichtung_nr.Visible = True ' rechts  sichtbar schalten
            End If
        End If

        If SEITE = "links" Then
            If FALZRICHTUNG = "nach vorn" Then
                Picture_Falzrichtung_nr.Visible = True ' rechts  sichtbar schalten
            End If

            If FALZRICHTUNG = "nach hinten" Then
                Picture_Falzrichtung_nl.Visible = True ' links  sichtbar schalten
            End If
        End If
        '
        'Einheit 


        If Einheit = " cm" Then
            ' Switching the unit also resets Rund_fak, which Werte_vom_Monitor_holen uses for
            ' rounding on the next read of the screen.
            Call Labels_auf_cm_umschalten()
            Radio_Einheit_cm.Checked = True 'Einheit in cm 
            Rund_fak = 10
        End If

        If Einheit = " mm" Then
            Call Labels_auf_mm_umschalten()
            Radio_Einheit_mm.Checked = True 'Einheit in mm 
            Rund_fak = 1
        End If

        ' Once all options are set, the input boxes are enabled or regrouped for the loaded mode.
        ' The overview picture stays hidden while Berechnung_starten runs and is shown again
        ' afterwards.
        Call Eingabefenster_aktiv_passiv_setzen_und_umgruppieren()

        Picture_Monitor_Uebersicht.Visible = False
        Call Berechnung_starten()

        Picture_Monitor_Uebersicht.Visible = True

        ' "o.k." is set after a chosen file as well; any value other than "ja" sends the next call
        ' to the dialog.
        Werte_des_MusterProjekts_holen = "o.k."
        Exit Sub

GoToRückkehr_passiv:

        ' Closes file 1 whether or not it was opened. The message is skipped only while the sample
        ' project is loading, and the state then becomes "nicht möglich".
        FileClose(1)
        If Werte_des_MusterProjekts_holen <> "aktiv" Then MsgBox("Die Datei enthält keine Werte für Gauben oder sie ist beschädigt. (2)")
        Werte_des_MusterProjekts_holen = "nicht möglich"

    End Sub
End Class
