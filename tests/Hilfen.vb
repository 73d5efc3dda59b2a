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

    Sub Klicken(knopf As Control)
        Ausloesen(knopf, "OnClick", EventArgs.Empty)
    End Sub

    Sub Maus(ziel As Control)
        Ausloesen(ziel, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
    End Sub

    ''' <summary>Types a new value into a box and leaves it, which starts the recalculation.</summary>
    Sub Eingeben(feld As TextBox, wert As String)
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

    ''' <summary>Ink of a pixel: 0 on white, up to 255 for black or red.</summary>
    Private Function Tinte(bild As Bitmap, x As Integer, y As Integer) As Integer
        Return 255 - bild.GetPixel(x, y).G
    End Function

    Function Tintenmenge(bild As Bitmap) As Integer
        Dim n = 0
        For y = 0 To bild.Height - 1
            For x = 0 To bild.Width - 1
                If Tinte(bild, x, y) > 100 Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>
    ''' True when the text stands somewhere in the bitmap exactly as DrawString draws it in this font,
    ''' upright or turned by 270 degrees as the dimension labels are.
    ''' </summary>
    Function Zeigt(bild As Bitmap, text As String, Optional schrift As Font = Nothing, Optional gedreht As Boolean = False) As Boolean
        If schrift Is Nothing Then schrift = New Font("Arial", 8)
        Dim muster As New Bitmap(300, 300)
        Using g = Graphics.FromImage(muster)
            g.Clear(Color.White)
            If gedreht Then g.RotateTransform(270) : g.DrawString(text, schrift, Brushes.Black, -250, 20) Else g.DrawString(text, schrift, Brushes.Black, 20, 20)
        End Using
        Dim x0 = 300, y0 = 300, x1 = -1, y1 = -1
        For y = 0 To 299
            For x = 0 To 299
                If Tinte(muster, x, y) > 0 Then x0 = Math.Min(x0, x) : y0 = Math.Min(y0, y) : x1 = Math.Max(x1, x) : y1 = Math.Max(y1, y)
            Next
        Next
        Dim w = x1 - x0 + 1, h = y1 - y0 + 1
        Dim m(w - 1, h - 1) As Integer
        For y = 0 To h - 1
            For x = 0 To w - 1
                m(x, y) = Tinte(muster, x0 + x, y0 + y)
            Next
        Next
        Dim b(bild.Width - 1, bild.Height - 1) As Integer
        For y = 0 To bild.Height - 1
            For x = 0 To bild.Width - 1
                b(x, y) = Tinte(bild, x, y)
            Next
        Next
        For by = 0 To bild.Height - h
            For bx = 0 To bild.Width - w
                Dim passt = True
                For y = 0 To h - 1
                    For x = 0 To w - 1
                        If Math.Abs(b(bx + x, by + y) - m(x, y)) > 40 Then passt = False : Exit For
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
    ''' <summary>The text of a project file in the program's format, for three lengths.</summary>
    Function Vorlage(name As String, vorn As Single, oben As Single, unten As Single, Optional kopf As String = Kopfzeile) As String
        Return String.Join(vbCrLf, {kopf, name, "Weg 1", "Ort", "Tel", "B1", "B2", "B3", "B4",
            "drei Seiten", "Gauben-Neigung", "Dach-Neigung",
            Str(vorn), Str(oben), Str(unten), " 0", " 0", " 90", " 90",
            " 60", " 4.5", " 3.5", " .5", " 52.5", " 4.5", " 3", " 2", " 52.5",
            "rechts", "nach vorn", " cm", " 0"}) & vbCrLf
    End Function
End Module
