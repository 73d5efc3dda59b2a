Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox_Laenge_vorn As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Laenge_vorn As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Deckbreite As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Falzdehnung As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_kl_Falz As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_gr_Falz As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Bandbreite As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Radio_Falz_nach_hinten As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_Falz_nach_vorn As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Breite_erste_Schar As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Zugabe_oben As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Zugabe_unten As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Zugabe_vorn As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Radio_linke_Seite As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_rechte_Seite As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Picture_Monitor_Uebersicht As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_Falzrichtung_nl As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_Ausgabe_Uebersicht As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Radio_Laenge_und_Winkel_oben As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_Laenge_und_Winkel_unten As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_vorn_plus_2Winkel As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_drei_Laengen As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Picture_Falzrichtung_nr As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_Ausgabe_Zuschnitt As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_Ausgabe_Kalkulationswerte As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_Ausgabe_Deckflaeche As System.Windows.Forms.PictureBox
    Friend WithEvents Textbox_Fehlermeldung As System.Windows.Forms.TextBox
    Friend WithEvents Panel_Winkel_unten As System.Windows.Forms.Panel
    Friend WithEvents Panel_Winkel_oben As System.Windows.Forms.Panel

End Class
