Imports System.IO
Imports System.Reflection
Imports System.Drawing.Printing
Imports WindowsApplication1

' The program writes Arbeitswerte.tmp and MusterGaube.dat into the working folder, so the tests
' run one after another, each in a folder of its own.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Hilfen
    Private Const Alle As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    Friend Const Kopfzeile As String = "Wertedatei für die Gaubenberechnung Version 01.2011"

    ''' <summary>Makes an empty working folder, optionally with a MusterGaube.dat, and goes there.</summary>
    Function NeuerOrdner(Optional muster As String = Nothing) As String
        Dim ordner = Path.Combine(Path.GetTempPath(), "gaube_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(ordner)
        If muster IsNot Nothing Then File.WriteAllBytes(Path.Combine(ordner, "MusterGaube.dat"), Text.Encoding.Default.GetBytes(muster))
        Directory.SetCurrentDirectory(ordner)
        Return ordner
    End Function

    ''' <summary>Starts Form1 as the program does: created, then shown, which raises Load.</summary>
    Function Starten(Optional muster As String = Nothing) As Form1
        NeuerOrdner(muster)
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    Function Feld(f As Form1, name As String) As Object
        Return GetType(Form1).GetField(name, Alle).GetValue(f)
    End Function

    Sub Setze(f As Form1, name As String, wert As Object)
        GetType(Form1).GetField(name, Alle).SetValue(f, wert)
    End Sub

    Sub Rufe(f As Form1, name As String)
        GetType(Form1).GetMethod(name, Alle).Invoke(f, Nothing)
    End Sub

    ''' <summary>Raises an event of a control through its own On... method, as a user action does.</summary>
    Sub Ausloesen(ziel As Object, methode As String, args As EventArgs)
        ziel.GetType().GetMethod(methode, Alle, Nothing, {args.GetType()}, Nothing).Invoke(ziel, {args})
    End Sub

    ''' <summary>A mouse click: the control takes the focus, which the box that had it loses first.</summary>
    Sub Klicken(knopf As Control)
        knopf.Focus()
        Ausloesen(knopf, "OnClick", EventArgs.Empty)
    End Sub

    Sub Maus(ziel As Control)
        ziel.Focus()
        Ausloesen(ziel, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
    End Sub

    ''' <summary>A click on an option: it takes the focus, is checked, and the mouse is let go.</summary>
    Sub Waehlen(knopf As RadioButton)
        knopf.Focus()
        knopf.Checked = True
        Ausloesen(knopf, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
    End Sub

    ''' <summary>Types a new value into a box and leaves it, which starts the recalculation.</summary>
    Sub Eingeben(feld As TextBox, wert As String)
        feld.Focus()
        feld.Text = wert
        Ausloesen(feld, "OnLostFocus", EventArgs.Empty)
    End Sub

    ''' <summary>Renders what the control's Paint handlers draw into a bitmap.</summary>
    Function Zeichnen(ziel As Control) As Bitmap
        Dim bild As New Bitmap(ziel.Width, ziel.Height)
        Using g = Graphics.FromImage(bild)
            g.Clear(Color.White)
            Ausloesen(ziel, "OnPaint", New PaintEventArgs(g, ziel.ClientRectangle))
        End Using
        Return bild
    End Function

    ''' <summary>Renders the printed page: PrintDocument1's PrintPage handlers draw into a bitmap.</summary>
    Function Drucken(f As Form1) As Bitmap
        Dim bild As New Bitmap(850, 1170)
        Using g = Graphics.FromImage(bild)
            g.Clear(Color.White)
            Ausloesen(f.PrintDocument1, "OnPrintPage", New PrintPageEventArgs(g, New Rectangle(50, 50, 750, 1070), New Rectangle(0, 0, 850, 1170), Nothing))
        End Using
        Return bild
    End Function

    ''' <summary>Ink of each pixel: 0 on white, up to 255 for black or red.</summary>
    Private Function Tinte(bild As Bitmap) As Integer(,)
        Dim daten = bild.LockBits(New Rectangle(0, 0, bild.Width, bild.Height), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        Dim roh(bild.Width * bild.Height - 1) As Integer
        Runtime.InteropServices.Marshal.Copy(daten.Scan0, roh, 0, roh.Length)
        bild.UnlockBits(daten)
        Dim t(bild.Width - 1, bild.Height - 1) As Integer
        For y = 0 To bild.Height - 1
            For x = 0 To bild.Width - 1
                t(x, y) = 255 - ((roh(y * bild.Width + x) >> 8) And 255)
            Next
        Next
        Return t
    End Function

    ''' <summary>
    ''' True when the text stands somewhere in the bitmap as DrawString draws it in this font (Arial 8
    ''' by default), upright or turned by 270 degrees as the dimension labels are: every inked pixel of
    ''' the text is found, while lines crossing it are let be. Glyphs land on whole pixels, so the text
    ''' is tried at ten sub-pixel starts.
    ''' </summary>
    Function Zeigt(bild As Bitmap, text As String, Optional schrift As Font = Nothing, Optional gedreht As Boolean = False) As Boolean
        If schrift Is Nothing Then schrift = New Font("Arial", 8)
        Dim b = Tinte(bild)
        For phase = 0 To 9
            Dim muster As New Bitmap(400, 400)
            Using g = Graphics.FromImage(muster)
                g.Clear(Color.White)
                If gedreht Then g.RotateTransform(270)
                g.DrawString(text, schrift, Brushes.Black, If(gedreht, -380, 20) + phase / 10.0F, 20)
            End Using
            If Findet(b, Tinte(muster)) Then Return True
        Next
        Return False
    End Function

    Private Function Findet(b As Integer(,), m As Integer(,)) As Boolean
        Dim x0 = 400, y0 = 400, x1 = -1, y1 = -1, ax = 0, ay = 0
        For y = 0 To 399
            For x = 0 To 399
                If m(x, y) > 0 Then x0 = Math.Min(x0, x) : y0 = Math.Min(y0, y) : x1 = Math.Max(x1, x) : y1 = Math.Max(y1, y)
                If m(x, y) > m(ax, ay) Then ax = x : ay = y
            Next
        Next
        For by = 0 To b.GetLength(1) - 1 - (y1 - y0)
            For bx = 0 To b.GetLength(0) - 1 - (x1 - x0)
                If Math.Abs(b(bx + ax - x0, by + ay - y0) - m(ax, ay)) > 80 Then Continue For
                Dim passt = True
                For y = y0 To y1
                    For x = x0 To x1
                        If m(x, y) > 60 AndAlso Math.Abs(b(bx + x - x0, by + y - y0) - m(x, y)) > 80 Then passt = False : Exit For
                    Next
                    If Not passt Then Exit For
                Next
                If passt Then Return True
            Next
        Next
        Return False
    End Function
End Module

Friend Module Vorlagen
    ''' <summary>The text of a project file in the program's format, for three lengths, in cm or mm.</summary>
    Function Vorlage(name As String, vorn As Single, oben As Single, unten As Single, Optional mm As Boolean = False, Optional kopf As String = Kopfzeile) As String
        Dim masse = If(mm, {" 400", " 45", " 35", " 5", " 325", " 45", " 30", " 20", " 325", "rechts", "nach vorn", " mm", " 0"},
                           {" 60", " 4.5", " 3.5", " .5", " 52.5", " 4.5", " 3", " 2", " 52.5", "rechts", "nach vorn", " cm", " 0"})
        Return String.Join(vbCrLf, {kopf, name, "Weg 1", "Ort", "Tel", "B1", "B2", "B3", "B4",
            "drei Seiten", "Gauben-Neigung", "Dach-Neigung", Str(vorn), Str(oben), Str(unten), " 0", " 0", " 90", " 90"}.Concat(masse)) & vbCrLf
    End Function

    ''' <summary>Mode "Länge der Vorderseite und beide Winkel vorn" with the given length and pitches.</summary>
    Sub Winkelmodus(f As Form1, vorn As String, oben As String, unten As String)
        Waehlen(f.Radio_vorn_plus_2Winkel)
        Eingeben(f.TextBox_aussen_Winkel_oben, oben)
        Eingeben(f.TextBox_aussen_Winkel_unten, unten)
        Eingeben(f.TextBox_Laenge_vorn, vorn)
    End Sub

    ''' <summary>A fingerprint of what the control draws, to tell two drawings apart.</summary>
    Function Abbild(ziel As Control) As String
        Dim bild = Zeichnen(ziel)
        Dim sb As New Text.StringBuilder()
        For y = 0 To bild.Height - 1
            Dim zeile = 0L
            For x = 0 To bild.Width - 1
                zeile = (zeile * 31 + (bild.GetPixel(x, y).ToArgb() And &HFFFFFF)) And &HFFFFFFFFFFFFL
            Next
            sb.Append(zeile.ToString("x")).Append(" "c)
        Next
        Return sb.ToString()
    End Function
End Module

Friend Module Ansichten
    ''' <summary>
    ''' Each button beside an output view changes its drawing: zoom, spacing, the four shifts (with
    ''' 10-fach a larger one), the three alignments; "zurücksetzen" brings back the first drawing.
    ''' </summary>
    Sub Anpassungen_pruefen(f As Form1, bild As PictureBox)
        Dim anfang = Abbild(bild)
        For Each knopf In {f.Button_groesser, f.Button_kleiner, f.Button_AzwS_plus, f.Button_AzwS_minus,
                           f.Button_nach_links, f.Button_nach_rechts, f.Button_nach_oben, f.Button_nach_unten,
                           f.Button_oben_ausrichten, f.Button_unten_ausrichten, f.Button_mittig_ausrichten}
            Dim vorher = Abbild(bild)
            Klicken(knopf)
            Assert.True(bild.Visible, knopf.Name)
            Assert.NotEqual(vorher, Abbild(bild))
        Next
        Klicken(f.Button_nach_links)
        Dim einfach = Abbild(bild)
        Klicken(f.Button_nach_rechts)
        f.Check_10_fach.Checked = True
        Klicken(f.Button_nach_links)
        Assert.NotEqual(einfach, Abbild(bild))
        Klicken(f.Button_zuruecksetzen)
        Assert.Equal(anfang, Abbild(bild))
    End Sub
End Module
