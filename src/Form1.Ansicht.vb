Option Strict Off
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Text_Einheitenhinweis_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text_Einheitenhinweis.MouseUp
        'Wenn Maus los gelassen wird, macht die Textbox des Einheitenhinweises wieder weg.
        Text_Einheitenhinweis.Visible() = False
    End Sub

    ''' <summary>
    ''' If both boxes are visible, one click zooms both drawings. No limit on how large or small the
    ''' factor may become is checked here.
    ''' </summary>
    Private Sub Button_groesser_Click(sender As Object, e As EventArgs) Handles Button_groesser.Click
        'die Faktoren wachsen um 10% pro click bis zur Sichtbarkeitsgrenze (bei allen Schaltflächen abhängig)

        If Picture_Ausgabe_Deckflaeche.Visible Then                 'ist Picturedeckfläche sichtbar...
            ' Hiding the box before changing its factors and showing it again afterwards makes
            ' Windows Forms raise VisibleChanged and repaint it, so the drawing uses the new
            ' values. Every handler below follows the same pattern: hide, change, show. Because of
            ' the Visible check, a hidden view keeps its values.
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.

            ' Each click multiplies by 1.1, so growth compounds: 1, 1.1, 1.21, then 1.331 after
            ' three clicks. The print factor changes in the same step so the printed scale follows
            ' the screen zoom.
            Deckfl_Zoom_Faktor *= 1.1
            PR_Deckfl_Zoom_Faktor *= 1.1

            Picture_Ausgabe_Deckflaeche.Visible() = True
        End If

        If Picture_Ausgabe_Zuschnitt.Visible Then              'ist PictureZuschnitt sichtbar...          
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.

            Zuschn_Zoom_Faktor *= 1.1
            PR_Zuschn_Zoom_Faktor *= 1.1

            Picture_Ausgabe_Zuschnitt.Visible() = True
        End If

    End Sub

    Private Sub Button_kleiner_Click(sender As Object, e As EventArgs) Handles Button_kleiner.Click
        'die Faktoren werden kleiner um 10% pro click bis zur Sichtbarkeitsgrenze (bei allen Schaltäche abhängig)
        If Picture_Ausgabe_Deckflaeche.Visible Then       'ist Picturedeckfläche sichtbar...
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.

            ' Dividing by the same 1.1 undoes one click of Button_groesser, apart from Single
            ' rounding; for example 1.21 / 1.1 = 1.1.
            Deckfl_Zoom_Faktor /= 1.1
            PR_Deckfl_Zoom_Faktor /= 1.1

            Picture_Ausgabe_Deckflaeche.Visible() = True


        End If

        If Picture_Ausgabe_Zuschnitt.Visible Then     'ist PictureZuschnitt sichtbar...
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.

            Zuschn_Zoom_Faktor /= 1.1
            PR_Zuschn_Zoom_Faktor /= 1.1

            Picture_Ausgabe_Zuschnitt.Visible() = True

        End If
    End Sub

    ''' <summary>
    ''' Changes only the drawing factor; the calculated dimensions are not touched here.
    ''' </summary>
    Private Sub Button_AzwS_plus_Click(sender As Object, e As EventArgs) Handles Button_AzwS_plus.Click
        'der Verzerrungsfaktor für die Zeichnungsmaße der Deckfläche == AzwS ändert sich
        'der Faktor wird vergrößert um 10% - die Zeichnung wird breiter vom Gebäude weggestreckt...
        'Jede Deckfläche ist trapezförmig verkippt nach oben. Nur bei 90° AbwS ist es Rechteckig.


        If Picture_Ausgabe_Deckflaeche.Visible Then       'ist Picturedeckfläche sichtbar...
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.

            Deckfl_AzwS_Faktor *= 1.1

            Picture_Ausgabe_Deckflaeche.Visible() = True

        End If

        If Picture_Ausgabe_Zuschnitt.Visible Then     'ist PictureZuschnitt sichtbar...    
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.

            Zuschn_AzwS_Faktor *= 1.1

            Picture_Ausgabe_Zuschnitt.Visible() = True

        End If
    End Sub

    Private Sub Button_AzwS_minus_Click(sender As Object, e As EventArgs) Handles Button_AzwS_minus.Click
        'der Verzerrungsfaktor für die Zeichnungsmaße der Deckfläche == AzwS ändert sich
        'der Faktor wird verkleinert um 10% - die Zeichnung wird schmaler zum Gebäude hin gestaucht...
        'Jede Deckfläche ist trapezförmig verkippt nach oben. Nur bei 90° AbwS ist es Rechteckig.


        If Picture_Ausgabe_Deckflaeche.Visible() Then       'ist Picturedeckfläche sichtbar...
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.

            ' The minus step is not the inverse of the plus step: 1 × 1.1 × 0.9 = 0.99. So plus
            ' then minus leaves the skew slightly smaller, and only the reset brings it back to
            ' exactly 1.
            Deckfl_AzwS_Faktor *= 0.9

            Picture_Ausgabe_Deckflaeche.Visible() = True

        End If

        If Picture_Ausgabe_Zuschnitt.Visible Then     'ist PictureZuschnitt sichtbar...     
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.

            Zuschn_AzwS_Faktor *= 0.9

            Picture_Ausgabe_Zuschnitt.Visible() = True

        End If
    End Sub

    ''' <summary>
    ''' Each box changes only its own fields, so the order of the two blocks has no effect.
    ''' </summary>
    Private Sub Button_nach_links_Click(sender As Object, e As EventArgs) Handles Button_nach_links.Click
        'horizontale Verschiebung der Zeichnung nach 9 Uhr um 10px, beim Schalter 10fach gleich 100 px

        If Picture_Ausgabe_Zuschnitt.Visible Then             'ist PictureZuschnitt sichtbar...     
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.

            If Check_10_fach.Checked Then                                                     'bei 10fach -Modus (der Schalter Check_10_fach steht auf "checked")
                ' Ten normal clicks move as far as one click with Check_10_fach set.
                Zuschn_Schiebewert_horizontal -= 100                                          'ist die Schiebung 100 px nach 9 uhr
            Else                                                                              'bei normal-Modus (der Schalter Check_10_fach steht auf "not checked")
                Zuschn_Schiebewert_horizontal -= 10                                           'ist die Schiebung 10 px nach 9 uhr
            End If
            Picture_Ausgabe_Zuschnitt.Visible() = True

        End If

        If Picture_Ausgabe_Deckflaeche.Visible Then       'ist Picturedeckfläche sichtbar...
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.

            If Check_10_fach.Checked Then                                                     'bei 10fach -Modus (der Schalter Check_10_fach steht auf "checked")
                Deckfl_Schiebewert_horizontal -= 100                                          '...ist die Schiebung 100 px nach 9 uhr
            Else                                                                              'bei normal-Modus (der Schalter Check_10_fach steht auf "not checked")
                Deckfl_Schiebewert_horizontal -= 10                                           '...ist die Schiebung 10 px nach 9 uhr
            End If
            Picture_Ausgabe_Deckflaeche.Visible() = True

        End If

    End Sub

    Private Sub Button_nach_rechts_Click(sender As Object, e As EventArgs) Handles Button_nach_rechts.Click
        'horizontale Verschiebung der Zeichnung nach 3 uhr um 10px, beim Schalter 10fach gleich 100 px...

        If Picture_Ausgabe_Zuschnitt.Visible Then      'ist PictureZuschnitt sichtbar...
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.

            If Check_10_fach.Checked Then                                    'bei 10fach -Modus (der Schalter Check_10_fach steht auf "checked")
                Zuschn_Schiebewert_horizontal += 100                         '...ist die Schiebung 100 px nach 3 uhr
            Else                                                              'bei normal-Modus (der Schalter Check_10_fach steht auf "not checked")
                Zuschn_Schiebewert_horizontal += 10                          'ist die Schiebung 10 px nach 3 uhr
            End If
            Picture_Ausgabe_Zuschnitt.Visible() = True

        End If

        If Picture_Ausgabe_Deckflaeche.Visible Then       'ist Picturedeckfläche sichtbar...                                  
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.

            If Check_10_fach.Checked Then                                    'bei 10fach -Modus (der Schalter Check_10_fach steht auf "checked")
                Deckfl_Schiebewert_horizontal += 100                         '...ist die Schiebung 100 px nach 3 uhr
            Else                                                              'bei normal-Modus (der Schalter Check_10_fach steht auf "not checked")
                Deckfl_Schiebewert_horizontal += 10                          'ist die Schiebung 10 px nach 3 uhr
            End If
            Picture_Ausgabe_Deckflaeche.Visible() = True

        End If
    End Sub

    Private Sub Button_nach_oben_Click(sender As Object, e As EventArgs) Handles Button_nach_oben.Click
        'vertikale Verschiebung der Zeichnung nach 12 Uhr um 10px, beim Schalter 10fach gleich 100 px

        If Picture_Ausgabe_Zuschnitt.Visible Then    'ist PictureZuschnitt sichtbar...                          
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.

            If Check_10_fach.Checked Then                                        'ist der Schalter Check_10_fach auf "checked"...
                ' Negative means up, because screen y grows downward; this is why moving up
                ' subtracts.
                Zuschn_Schiebewert_vertikal -= 100                             '...ist die Schiebung 100 px nach 12 uhr, sonst nur 10
            Else                                                                    'ist der Schalter Check_10_fach auf "not checked"...
                Zuschn_Schiebewert_vertikal -= 10                              'ist die Schiebung 10 px nach 12 uhr
            End If
            Picture_Ausgabe_Zuschnitt.Visible() = True

        End If

        If Picture_Ausgabe_Deckflaeche.Visible Then   'ist Picturedeckfläche sichtbar...                                     
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.

            If Check_10_fach.Checked Then                                        'ist der Schalter Check_10_fach auf "checked"...
                Deckfl_Schiebewert_vertikal -= 100                             '...ist die Schiebung 100 px nach 12 uhr, sonst nur 10
            Else                                                                    'ist der Schalter Check_10_fach auf "not checked"...
                Deckfl_Schiebewert_vertikal -= 10                              'ist die Schiebung 10 px nach 12 uhr
            End If
            Picture_Ausgabe_Deckflaeche.Visible() = True

        End If
    End Sub

    Private Sub Button_nach_unten_Click(sender As Object, e As EventArgs) Handles Button_nach_unten.Click
        'vertikale Verschiebung der Zeichnung nach 6 Uhr um 10px, beim Schalter 10fach gleich 100 px

        If Picture_Ausgabe_Zuschnitt.Visible Then    'ist PictureZuschnitt sichtbar...                              
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.

            If Check_10_fach.Checked Then                                        'ist der Schalter Check_10_fach auf "checked"...
                Zuschn_Schiebewert_vertikal += 100                             '...ist die Schiebung 100 px nach 6 uhr, sonst nur 10 
            Else                                                                    'ist der Schalter Check_10_fach auf "not checked"...
                Zuschn_Schiebewert_vertikal += 10                             'ist die Schiebung 10 px nach 6 uhr
            End If
            Picture_Ausgabe_Zuschnitt.Visible() = True

        End If

        If Picture_Ausgabe_Deckflaeche.Visible Then   'ist Picturedeckfläche sichtbar...   
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.

            If Check_10_fach.Checked Then                                        'ist der Schalter Check_10_fach auf "checked"...
                Deckfl_Schiebewert_vertikal += 100                             '...ist die Schiebung 100 px nach 6 uhr, sonst nur 10 
            Else                                                                    'ist der Schalter Check_10_fach auf "not checked"...
                Deckfl_Schiebewert_vertikal += 10                              'ist die Schiebung 10 px nach 6 uhr
            End If
            Picture_Ausgabe_Deckflaeche.Visible() = True

        End If
    End Sub

    ''' <summary>
    ''' Only the visible views are reset. A hidden view keeps its zoom, skew, shift and alignment
    ''' until it is shown and reset again.
    ''' </summary>
    Private Sub Button_zuruecksetzen_Click(sender As Object, e As EventArgs) Handles Button_zuruecksetzen.Click
        'alle Parameter für PicturexYZx werden auf Standard zurückgesetzt...

        If Picture_Ausgabe_Deckflaeche.Visible() Then        'ist Picturedeckfläche sichtbar...                              
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.
            ' These are the neutral values: a factor of 1 leaves size and skew unchanged, a shift
            ' of 0 leaves the position unchanged, and "mittig" is the starting alignment.
            Deckfl_Zoom_Faktor = 1
            PR_Deckfl_Zoom_Faktor = 1                         'zur genauen Umrechnung der px in cm
            Deckfl_AzwS_Faktor = 1                            'der Verzerrungsfaktor für die Zeichnungsmaße 
            Deckfl_Schiebewert_vertikal = 0                     'die Schiebung in pixel
            Deckfl_Schiebewert_horizontal = 0                     'die Schiebung in pixel
            Deckfl_Schema_Ausrichtung = "mittig"                  'die Ausgangsausrichtung

            Picture_Ausgabe_Deckflaeche.Visible() = True

        End If

        If Picture_Ausgabe_Zuschnitt.Visible() Then        'ist PictureZuschnitt sichtbar...                               
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.
            Zuschn_Zoom_Faktor = 1
            PR_Zuschn_Zoom_Faktor = 1                        'zur genauen Umrechnung der px in cm
            Zuschn_AzwS_Faktor = 1                            'der Verzerrungsfaktor für die Zeichnungsmaße 
            Zuschn_Schiebewert_vertikal = 0                     'die Schiebung in pixel
            Zuschn_Schiebewert_horizontal = 0                     'die Schiebung in pixel
            Zuschn_Schema_Ausrichtung = "mittig"                  'die Ausgangsausrichtung

            Picture_Ausgabe_Zuschnitt.Visible() = True
        End If

    End Sub
    ''' <summary>
    ''' Must hide exactly the controls that Buttons_Ausgabe_Verändern_an shows again. A control
    ''' added to only one of the two lists would either stay hidden afterwards or stay usable while
    ''' printing.
    ''' </summary>
    Private Sub Buttons_Ausgabe_Verändern_aus()
        'diese Sub blendet alle Funktionsbuttons untereinander aus. 
        'Aufruf z.B. aus Button_Ausgabe_Uebersicht_Click()
        'Dies bewirkt, dass die Ausgabe nicht verändert werden kann, 
        'auch nicht versehentlich beim Ausdrucken.
        Button_groesser.Visible() = False
        Button_kleiner.Visible() = False

        Button_AzwS_plus.Visible() = False
        Button_AzwS_minus.Visible() = False

        Button_nach_oben.Visible() = False
        Button_nach_unten.Visible() = False
        Button_nach_links.Visible() = False
        Button_nach_rechts.Visible() = False

        Button_oben_ausrichten.Visible() = False
        Button_mittig_ausrichten.Visible() = False
        Button_unten_ausrichten.Visible() = False

        Label27.Visible() = False
        Label28.Visible() = False
        Label29.Visible() = False
        Label30.Visible() = False
        Label31.Visible() = False
        Label32.Visible() = False
        Label34.Visible() = False

        Check_10_fach.Visible() = False
        Button_zuruecksetzen.Visible() = False

    End Sub

    ''' <summary>
    ''' Mirror of Buttons_Ausgabe_Verändern_aus; keep both lists the same.
    ''' </summary>
    Private Sub Buttons_Ausgabe_Verändern_an()
        'bei aufruf wieder alle Funktionsbuttons einblenden. 
        'Aufruf z.B. aus Button_Ausgabe_Zuschnitte_Click()

        Button_groesser.Visible() = True
        Button_kleiner.Visible() = True

        Button_AzwS_plus.Visible() = True
        Button_AzwS_minus.Visible() = True

        Button_nach_oben.Visible() = True
        Button_nach_unten.Visible() = True
        Button_nach_links.Visible() = True
        Button_nach_rechts.Visible() = True

        Button_oben_ausrichten.Visible() = True
        Button_mittig_ausrichten.Visible() = True
        Button_unten_ausrichten.Visible() = True

        Label27.Visible() = True
        Label28.Visible() = True
        Label29.Visible() = True
        Label30.Visible() = True
        Label31.Visible() = True
        Label32.Visible() = True
        Label34.Visible() = True

        Check_10_fach.Visible() = True

        Button_zuruecksetzen.Visible() = True

    End Sub

    Private Sub Button_oben_ausrichten_Click(sender As Object, e As EventArgs) Handles Button_oben_ausrichten.Click
        'Ausrichtung des Zeichnungsrahmens nach oben...

        If Picture_Ausgabe_Zuschnitt.Visible() Then        'ist PictureZuschnitt sichtbar...                               
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.
            ' The alignment is kept as one of the exact strings "oben", "mittig" or "unten". Any
            ' change of spelling must also be made wherever the value is read.
            Zuschn_Schema_Ausrichtung = "oben"

            Picture_Ausgabe_Zuschnitt.Visible() = True
        End If

        If Picture_Ausgabe_Deckflaeche.Visible Then        'ist Picturedeckfläche sichtbar...                                 
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.
            Deckfl_Schema_Ausrichtung = "oben"

            Picture_Ausgabe_Deckflaeche.Visible() = True

        End If
    End Sub

    Private Sub Button_mittig_ausrichten_Click(sender As Object, e As EventArgs) Handles Button_mittig_ausrichten.Click
        'Ausrichtung des Zeichnungsrahmens nach mitte...

        If Picture_Ausgabe_Zuschnitt.Visible() Then        'ist PictureZuschnitt sichtbar...                               
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.
            Zuschn_Schema_Ausrichtung = "mittig"

            Picture_Ausgabe_Zuschnitt.Visible() = True
        End If

        If Picture_Ausgabe_Deckflaeche.Visible() Then        'ist Picturedeckfläche sichtbar...                                 
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.
            Deckfl_Schema_Ausrichtung = "mittig"

            Picture_Ausgabe_Deckflaeche.Visible() = True
        End If
    End Sub

    Private Sub Button_unten_ausrichten_Click(sender As Object, e As EventArgs) Handles Button_unten_ausrichten.Click
        'Ausrichtung des Zeichnungsrahmens nach unten...

        If Picture_Ausgabe_Zuschnitt.Visible() Then        'ist PictureZuschnitt sichtbar...                               
            Picture_Ausgabe_Zuschnitt.Visible() = False           '...dann ist sie keine mehr.
            Zuschn_Schema_Ausrichtung = "unten"

            Picture_Ausgabe_Zuschnitt.Visible() = True
        End If

        If Picture_Ausgabe_Deckflaeche.Visible() Then        'ist Picturedeckfläche sichtbar...                                    
            Picture_Ausgabe_Deckflaeche.Visible() = False           '...dann ist sie keine mehr.
            Deckfl_Schema_Ausrichtung = "unten"

            Picture_Ausgabe_Deckflaeche.Visible() = True
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when none of the four output boxes is visible.
    ''' </summary>
    Private Sub Button_Ansicht_drucken_Click(sender As Object, e As EventArgs) Handles Button_Ansicht_drucken.Click
        'Sub prüft, welche Ausgabe sichtbar ist und kann sie ausdrucken.

        If Picture_Ausgabe_Uebersicht.Visible OrElse Picture_Ausgabe_Deckflaeche.Visible OrElse _
                Picture_Ausgabe_Zuschnitt.Visible OrElse Picture_Ausgabe_Kalkulationswerte.Visible Then
        Else
            Exit Sub              'wenn keine Ausgabe zum Druck bereit steht, raus hier!
        End If

        ' From here on, any runtime error in the dialog or in printing jumps to Abbrechen, which
        ' tells the user that printing failed.
        On Error GoTo Abbrechen
        Dim PrintDialogBoxErgebnis As Windows.Forms.DialogResult    'Ergebnis der Druckdialogbox: OK oder Cancel
        PrintDialogBoxErgebnis = CommonDialog1Print.ShowDialog()    'Druckdialogbox wird gezeigt

        ' Only Cancel ends here; any other dialog result goes on to print.
        If PrintDialogBoxErgebnis = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub              'wenn Cancel gedrückt wird, raus hier!
        End If

        Dim DruckExemplare As Object
        Dim DruckZaehler As Integer

        DruckExemplare = CommonDialog1Print.PrinterSettings.Copies()

        PrintDocument1.PrinterSettings.PrinterName = CommonDialog1Print.PrinterSettings.PrinterName

        ' Each copy is a separate PrintDocument1.Print call, so Copies = 3 starts three print
        ' jobs, and with Copies below 1 nothing prints. Option Strict Off lets the Object bound be
        ' converted to Integer at run time.
        For DruckZaehler = 1 To DruckExemplare
            PrintDocument1.Print()
        Next
        Exit Sub

Abbrechen:
        MsgBox("Der Druck ist fehlgeschlagen.")
    End Sub

End Class
