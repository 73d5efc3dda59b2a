' A designer-generated partial form class that keeps its working values, display settings, flags
' and drawing pens in private per-instance fields, builds its controls in the constructor and
' frees its designer component container when disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single fields without an initializer start at 0, and String fields start as Nothing until
    ''' code assigns them.
    ''' </summary>
    Private Art_Mass_Eingabe As String
    Private HOEHE As Single
    Private LDACH As Single
    Private LGAUB As Single
    Private NDACH As Single
    Private NGAUB As Single


    Private Winkel_Eingabe_oben As String
    Private Winkel_Eingabe_unten As String


    Private Bandbreite As Single
    Private Grossfalz As Single
    Private Kleinfalz As Single
    Private Dehnungsabstand As Single
    Private DeckBREITE As Single
    Private W_unten As Single
    Private W_oben As Single
    Private ZUGABS1 As Single
    Private ZUGABSUNT As Single
    Private ZUGABSOB As Single
    Private DeckBREITE1 As Single
    Private ScharBreite As Single
    Private Bandbreite_Schleife As Single
    Private SEITE As String
    Private FALZRICHTUNG As String

    Private Rund_fak As Single
    Private Einheit As String

    ''' <summary>
    ''' Zoom factors start at 1 and shift values at 0, so until changed the scale is neutral and no
    ''' offset applies; "mittig" is the starting alignment.
    ''' </summary>
    Private Deckfl_Zoom_Faktor As Single = 1
    Private PR_Deckfl_Zoom_Faktor As Single = 1
    Private Deckfl_Schiebewert_horizontal As Single = 0
    Private Deckfl_Schiebewert_vertikal As Single = 0
    Private Deckfl_Schema_Ausrichtung As String = "mittig"
    Private Deckfl_AzwS_Faktor As Single = 1

    ''' <summary>
    ''' A second set with the same defaults, kept separate so changing one set leaves the other
    ''' untouched.
    ''' </summary>
    Private Zuschn_Zoom_Faktor As Single = 1
    Private PR_Zuschn_Zoom_Faktor As Single = 1
    Private Zuschn_Schiebewert_horizontal As Single = 0
    Private Zuschn_Schiebewert_vertikal As Single = 0
    Private Zuschn_Schema_Ausrichtung As String = "mittig"
    Private Zuschn_AzwS_Faktor As Single = 1

    Private ykorr_L_vorn As Single = 0
    Private ykorr_L_hint As Single = 0
    Private ykorr_Diff_ob As Single = 0
    Private ykorr_Diff_unt As Single = 0

    Private TestWert As Single

    ''' <summary>
    ''' Two size pairs, 510 by 340 for Monitor and 700 by 500 for Drucker; their aspect ratios
    ''' differ (1.5 versus 1.4).
    ''' </summary>
    Private Skizz_X_Monitor As Single = 510
    Private Skizz_Y_Monitor As Single = 340
    Private Skizz_X_Drucker As Single = 700
    Private Skizz_Y_Drucker As Single = 500

    ''' <summary>
    ''' These flags are text values starting at "nein" rather than Booleans; Werte_wurden_geaendert
    ''' has no initializer and starts as Nothing.
    ''' </summary>
    Private Muster_uebernehmen As String = "nein"
    Private Werte_des_MusterProjekts_holen As String = "nein"
    Private Temp_Datei_Schreiben As String = "nein"
    Private Werte_wurden_geaendert As String


    Private Mass_Seitenblech As Single

    Private Dreieck_Kontroll_Ergebnis As String

    ''' <summary>
    ''' Dim at class level makes these fields Private, like the Private fields around them.
    ''' </summary>
    Dim Firmen_Name As String
    Dim Firma_Strasse As String
    Dim Firma_PLZ_Ort As String
    Dim Tel_Fax_usw As String


    Private Objekt_Name As String
    Private Objekt_Anschrift As String
    Private Objekt_Ort As String
    Private Objekt_Tel_Fax As String
    Private Objekt_Bemerkung_1 As String
    Private Objekt_Bemerkung_2 As String
    Private Objekt_Bemerkung_3 As String
    Private Objekt_Bemerkung_4 As String

    ''' <summary>
    ''' This rounded value exceeds Math.PI by about 4.6e-8.
    ''' </summary>
    Private Const PI As Double = 3.1415927

    ''' <summary>
    ''' Each form instance creates these pens once and reuses them.
    ''' </summary>
    Private schwarzeLinie As New Pen(System.Drawing.Color.Black)
    Private roteLinie As New Pen(System.Drawing.Color.Red)
    Private graueLinie As New Pen(System.Drawing.Color.LightGray)

    ''' <summary>
    ''' Typed as Object, so members used on it are late-bound.
    ''' </summary>
    Private Reaktion As Object
    Private Weglassen_der_kl_Endschar_anbieten As String = "nein"
    Private schmale_Endschar_ausgeben As String = "nein"

    Private DEMO As String = "ja"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose runs even if disposing the components throws.
        Try
            ' Components are disposed only on an explicit Dispose call and only if the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

End Class
