Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TextBox_Laenge_vorn = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox_innen_Winkel_unten = New System.Windows.Forms.TextBox()
        Me.TextBox_innen_Winkel_oben = New System.Windows.Forms.TextBox()
        Me.Label_Laenge_unten = New System.Windows.Forms.Label()
        Me.Label_Laenge_oben = New System.Windows.Forms.Label()
        Me.Label_Laenge_vorn = New System.Windows.Forms.Label()
        Me.TextBox_aussen_Winkel_oben = New System.Windows.Forms.TextBox()
        Me.TextBox_aussen_Winkel_unten = New System.Windows.Forms.TextBox()
        Me.TextBox_Laenge_oben = New System.Windows.Forms.TextBox()
        Me.TextBox_Laenge_unten = New System.Windows.Forms.TextBox()
        Me.Panel_Winkel_oben = New System.Windows.Forms.Panel()
        Me.Radio_InnenWinkel_oben = New System.Windows.Forms.RadioButton()
        Me.Radio_Neigung_oben = New System.Windows.Forms.RadioButton()
        Me.Label_Winkel_oben = New System.Windows.Forms.Label()
        Me.Panel_Winkel_unten = New System.Windows.Forms.Panel()
        Me.Radio_InnenWinkel_unten = New System.Windows.Forms.RadioButton()
        Me.Radio_Neigung_unten = New System.Windows.Forms.RadioButton()
        Me.Label_Winkel_unten = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Radio_Falz_nach_hinten = New System.Windows.Forms.RadioButton()
        Me.Radio_Falz_nach_vorn = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox_Deckbreite = New System.Windows.Forms.TextBox()
        Me.TextBox_Falzdehnung = New System.Windows.Forms.TextBox()
        Me.TextBox_kl_Falz = New System.Windows.Forms.TextBox()
        Me.TextBox_gr_Falz = New System.Windows.Forms.TextBox()
        Me.TextBox_Bandbreite = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Radio_linke_Seite = New System.Windows.Forms.RadioButton()
        Me.Radio_rechte_Seite = New System.Windows.Forms.RadioButton()
        Me.TextBox_Breite_erste_Schar = New System.Windows.Forms.TextBox()
        Me.TextBox_Zugabe_oben = New System.Windows.Forms.TextBox()
        Me.TextBox_Zugabe_unten = New System.Windows.Forms.TextBox()
        Me.TextBox_Zugabe_vorn = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Radio_Laenge_und_Winkel_oben = New System.Windows.Forms.RadioButton()
        Me.Radio_Laenge_und_Winkel_unten = New System.Windows.Forms.RadioButton()
        Me.Radio_vorn_plus_2Winkel = New System.Windows.Forms.RadioButton()
        Me.Radio_drei_Laengen = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Picture_Ausgabe_Uebersicht = New System.Windows.Forms.PictureBox()
        Me.Picture_Falzrichtung_nl = New System.Windows.Forms.PictureBox()
        Me.Picture_Monitor_Uebersicht = New System.Windows.Forms.PictureBox()
        Me.Picture_Falzrichtung_nr = New System.Windows.Forms.PictureBox()
        Me.Picture_Ausgabe_Zuschnitt = New System.Windows.Forms.PictureBox()
        Me.Picture_Ausgabe_Kalkulationswerte = New System.Windows.Forms.PictureBox()
        Me.Picture_Ausgabe_Deckflaeche = New System.Windows.Forms.PictureBox()
        Me.Textbox_Fehlermeldung = New System.Windows.Forms.TextBox()
        Me.Label_2_Firmenname = New System.Windows.Forms.Label()
        Me.Button_Ausgabe_Uebersicht = New System.Windows.Forms.Button()
        Me.Button_Ausgabe_Zuschnitte = New System.Windows.Forms.Button()
        Me.Button_Ausgabe_Deckflaeche = New System.Windows.Forms.Button()
        Me.Button_Ausgabe_Kalkul_Werte = New System.Windows.Forms.Button()
        Me.Button_neues_Projekt = New System.Windows.Forms.Button()
        Me.Button_Projekt_aufrufen = New System.Windows.Forms.Button()
        Me.Button_Projekt_speichern = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Text_Objekt_Bemerkung_4 = New System.Windows.Forms.TextBox()
        Me.Text_Objekt_Bemerkung_3 = New System.Windows.Forms.TextBox()
        Me.Text_Objekt_Bemerkung_2 = New System.Windows.Forms.TextBox()
        Me.Text_Objekt_Tel_Fax = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Text_Objekt_Ort = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Text_Objekt_Anschrift = New System.Windows.Forms.TextBox()
        Me.Text_h_bis_Wasserlauf = New System.Windows.Forms.TextBox()
        Me.Text_Einheitenhinweis = New System.Windows.Forms.TextBox()
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.Text_Meldefenster = New System.Windows.Forms.TextBox()
        Me.Radio_Einheit_cm = New System.Windows.Forms.RadioButton()
        Me.Radio_Einheit_mm = New System.Windows.Forms.RadioButton()
        Me.Label_MassEinheit = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button_groesser = New System.Windows.Forms.Button()
        Me.Button_kleiner = New System.Windows.Forms.Button()
        Me.Button_nach_oben = New System.Windows.Forms.Button()
        Me.Button_nach_unten = New System.Windows.Forms.Button()
        Me.Button_nach_links = New System.Windows.Forms.Button()
        Me.Button_nach_rechts = New System.Windows.Forms.Button()
        Me.Button_zuruecksetzen = New System.Windows.Forms.Button()
        Me.Text_Objekt_Bemerkung_1 = New System.Windows.Forms.TextBox()
        Me.Text_Objekt_Name = New System.Windows.Forms.TextBox()
        Me.Button_Eingabe_Projektdaten_erweitern = New System.Windows.Forms.Button()
        Me.Button_Ansicht_drucken = New System.Windows.Forms.Button()
        Me.Button_oben_ausrichten = New System.Windows.Forms.Button()
        Me.Button_mittig_ausrichten = New System.Windows.Forms.Button()
        Me.Button_unten_ausrichten = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Check_10_fach = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.CommonDialog1Print = New System.Windows.Forms.PrintDialog()
        Me.Button_Vorlage_Speichern = New System.Windows.Forms.Button()
        Me.Text_Meldung_Kalkul = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button_AzwS_plus = New System.Windows.Forms.Button()
        Me.Button_AzwS_minus = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Panel_Winkel_oben.SuspendLayout()
        Me.Panel_Winkel_unten.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Picture_Ausgabe_Uebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_Falzrichtung_nl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_Monitor_Uebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_Falzrichtung_nr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_Ausgabe_Zuschnitt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_Ausgabe_Kalkulationswerte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_Ausgabe_Deckflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox_Laenge_vorn
        '
        Me.TextBox_Laenge_vorn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Laenge_vorn.Location = New System.Drawing.Point(15, 42)
        Me.TextBox_Laenge_vorn.Name = "TextBox_Laenge_vorn"
        Me.TextBox_Laenge_vorn.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Laenge_vorn.TabIndex = 1
        Me.TextBox_Laenge_vorn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.TextBox_innen_Winkel_unten)
        Me.GroupBox1.Controls.Add(Me.TextBox_innen_Winkel_oben)
        Me.GroupBox1.Controls.Add(Me.Label_Laenge_unten)
        Me.GroupBox1.Controls.Add(Me.Label_Laenge_oben)
        Me.GroupBox1.Controls.Add(Me.Label_Laenge_vorn)
        Me.GroupBox1.Controls.Add(Me.TextBox_aussen_Winkel_oben)
        Me.GroupBox1.Controls.Add(Me.TextBox_aussen_Winkel_unten)
        Me.GroupBox1.Controls.Add(Me.TextBox_Laenge_oben)
        Me.GroupBox1.Controls.Add(Me.TextBox_Laenge_unten)
        Me.GroupBox1.Controls.Add(Me.TextBox_Laenge_vorn)
        Me.GroupBox1.Controls.Add(Me.Panel_Winkel_oben)
        Me.GroupBox1.Controls.Add(Me.Panel_Winkel_unten)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 161)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 336)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "2. Gaubenmaße (cm)"
        '
        'TextBox_innen_Winkel_unten
        '
        Me.TextBox_innen_Winkel_unten.Enabled = False
        Me.TextBox_innen_Winkel_unten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_innen_Winkel_unten.Location = New System.Drawing.Point(77, 304)
        Me.TextBox_innen_Winkel_unten.Name = "TextBox_innen_Winkel_unten"
        Me.TextBox_innen_Winkel_unten.Size = New System.Drawing.Size(64, 22)
        Me.TextBox_innen_Winkel_unten.TabIndex = 7
        Me.TextBox_innen_Winkel_unten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_innen_Winkel_oben
        '
        Me.TextBox_innen_Winkel_oben.Enabled = False
        Me.TextBox_innen_Winkel_oben.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_innen_Winkel_oben.Location = New System.Drawing.Point(77, 235)
        Me.TextBox_innen_Winkel_oben.Name = "TextBox_innen_Winkel_oben"
        Me.TextBox_innen_Winkel_oben.Size = New System.Drawing.Size(64, 22)
        Me.TextBox_innen_Winkel_oben.TabIndex = 6
        Me.TextBox_innen_Winkel_oben.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_Laenge_unten
        '
        Me.Label_Laenge_unten.AutoSize = True
        Me.Label_Laenge_unten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Laenge_unten.Location = New System.Drawing.Point(15, 122)
        Me.Label_Laenge_unten.Name = "Label_Laenge_unten"
        Me.Label_Laenge_unten.Size = New System.Drawing.Size(81, 16)
        Me.Label_Laenge_unten.TabIndex = 11
        Me.Label_Laenge_unten.Text = "Länge unten"
        '
        'Label_Laenge_oben
        '
        Me.Label_Laenge_oben.AutoSize = True
        Me.Label_Laenge_oben.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Laenge_oben.Location = New System.Drawing.Point(15, 72)
        Me.Label_Laenge_oben.Name = "Label_Laenge_oben"
        Me.Label_Laenge_oben.Size = New System.Drawing.Size(80, 16)
        Me.Label_Laenge_oben.TabIndex = 10
        Me.Label_Laenge_oben.Text = "Länge oben"
        '
        'Label_Laenge_vorn
        '
        Me.Label_Laenge_vorn.AutoSize = True
        Me.Label_Laenge_vorn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Laenge_vorn.Location = New System.Drawing.Point(15, 22)
        Me.Label_Laenge_vorn.Name = "Label_Laenge_vorn"
        Me.Label_Laenge_vorn.Size = New System.Drawing.Size(75, 16)
        Me.Label_Laenge_vorn.TabIndex = 1
        Me.Label_Laenge_vorn.Text = "Länge vorn"
        '
        'TextBox_aussen_Winkel_oben
        '
        Me.TextBox_aussen_Winkel_oben.Enabled = False
        Me.TextBox_aussen_Winkel_oben.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_aussen_Winkel_oben.Location = New System.Drawing.Point(6, 235)
        Me.TextBox_aussen_Winkel_oben.Name = "TextBox_aussen_Winkel_oben"
        Me.TextBox_aussen_Winkel_oben.Size = New System.Drawing.Size(64, 22)
        Me.TextBox_aussen_Winkel_oben.TabIndex = 4
        Me.TextBox_aussen_Winkel_oben.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_aussen_Winkel_unten
        '
        Me.TextBox_aussen_Winkel_unten.Enabled = False
        Me.TextBox_aussen_Winkel_unten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_aussen_Winkel_unten.Location = New System.Drawing.Point(6, 305)
        Me.TextBox_aussen_Winkel_unten.Name = "TextBox_aussen_Winkel_unten"
        Me.TextBox_aussen_Winkel_unten.Size = New System.Drawing.Size(64, 22)
        Me.TextBox_aussen_Winkel_unten.TabIndex = 5
        Me.TextBox_aussen_Winkel_unten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Laenge_oben
        '
        Me.TextBox_Laenge_oben.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Laenge_oben.Location = New System.Drawing.Point(15, 92)
        Me.TextBox_Laenge_oben.Name = "TextBox_Laenge_oben"
        Me.TextBox_Laenge_oben.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Laenge_oben.TabIndex = 2
        Me.TextBox_Laenge_oben.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Laenge_unten
        '
        Me.TextBox_Laenge_unten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Laenge_unten.Location = New System.Drawing.Point(15, 142)
        Me.TextBox_Laenge_unten.Name = "TextBox_Laenge_unten"
        Me.TextBox_Laenge_unten.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Laenge_unten.TabIndex = 3
        Me.TextBox_Laenge_unten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel_Winkel_oben
        '
        Me.Panel_Winkel_oben.Controls.Add(Me.Radio_InnenWinkel_oben)
        Me.Panel_Winkel_oben.Controls.Add(Me.Radio_Neigung_oben)
        Me.Panel_Winkel_oben.Controls.Add(Me.Label_Winkel_oben)
        Me.Panel_Winkel_oben.Location = New System.Drawing.Point(2, 194)
        Me.Panel_Winkel_oben.Name = "Panel_Winkel_oben"
        Me.Panel_Winkel_oben.Size = New System.Drawing.Size(142, 45)
        Me.Panel_Winkel_oben.TabIndex = 8
        '
        'Radio_InnenWinkel_oben
        '
        Me.Radio_InnenWinkel_oben.AutoSize = True
        Me.Radio_InnenWinkel_oben.Enabled = False
        Me.Radio_InnenWinkel_oben.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_InnenWinkel_oben.Location = New System.Drawing.Point(83, 20)
        Me.Radio_InnenWinkel_oben.Name = "Radio_InnenWinkel_oben"
        Me.Radio_InnenWinkel_oben.Size = New System.Drawing.Size(58, 20)
        Me.Radio_InnenWinkel_oben.TabIndex = 4
        Me.Radio_InnenWinkel_oben.TabStop = True
        Me.Radio_InnenWinkel_oben.Text = "innen"
        Me.Radio_InnenWinkel_oben.UseVisualStyleBackColor = True
        '
        'Radio_Neigung_oben
        '
        Me.Radio_Neigung_oben.AutoSize = True
        Me.Radio_Neigung_oben.Checked = True
        Me.Radio_Neigung_oben.Enabled = False
        Me.Radio_Neigung_oben.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Neigung_oben.Location = New System.Drawing.Point(5, 20)
        Me.Radio_Neigung_oben.Name = "Radio_Neigung_oben"
        Me.Radio_Neigung_oben.Size = New System.Drawing.Size(77, 20)
        Me.Radio_Neigung_oben.TabIndex = 3
        Me.Radio_Neigung_oben.TabStop = True
        Me.Radio_Neigung_oben.Text = "Neigung"
        Me.Radio_Neigung_oben.UseVisualStyleBackColor = True
        '
        'Label_Winkel_oben
        '
        Me.Label_Winkel_oben.AutoSize = True
        Me.Label_Winkel_oben.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Winkel_oben.Location = New System.Drawing.Point(5, 3)
        Me.Label_Winkel_oben.Name = "Label_Winkel_oben"
        Me.Label_Winkel_oben.Size = New System.Drawing.Size(83, 16)
        Me.Label_Winkel_oben.TabIndex = 2
        Me.Label_Winkel_oben.Text = "Winkel oben"
        '
        'Panel_Winkel_unten
        '
        Me.Panel_Winkel_unten.Controls.Add(Me.Radio_InnenWinkel_unten)
        Me.Panel_Winkel_unten.Controls.Add(Me.Radio_Neigung_unten)
        Me.Panel_Winkel_unten.Controls.Add(Me.Label_Winkel_unten)
        Me.Panel_Winkel_unten.Location = New System.Drawing.Point(2, 264)
        Me.Panel_Winkel_unten.Name = "Panel_Winkel_unten"
        Me.Panel_Winkel_unten.Size = New System.Drawing.Size(142, 45)
        Me.Panel_Winkel_unten.TabIndex = 9
        '
        'Radio_InnenWinkel_unten
        '
        Me.Radio_InnenWinkel_unten.AutoSize = True
        Me.Radio_InnenWinkel_unten.Enabled = False
        Me.Radio_InnenWinkel_unten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_InnenWinkel_unten.Location = New System.Drawing.Point(83, 20)
        Me.Radio_InnenWinkel_unten.Name = "Radio_InnenWinkel_unten"
        Me.Radio_InnenWinkel_unten.Size = New System.Drawing.Size(58, 20)
        Me.Radio_InnenWinkel_unten.TabIndex = 4
        Me.Radio_InnenWinkel_unten.TabStop = True
        Me.Radio_InnenWinkel_unten.Text = "innen"
        Me.Radio_InnenWinkel_unten.UseVisualStyleBackColor = True
        '
        'Radio_Neigung_unten
        '
        Me.Radio_Neigung_unten.AutoSize = True
        Me.Radio_Neigung_unten.Checked = True
        Me.Radio_Neigung_unten.Enabled = False
        Me.Radio_Neigung_unten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Neigung_unten.Location = New System.Drawing.Point(5, 20)
        Me.Radio_Neigung_unten.Name = "Radio_Neigung_unten"
        Me.Radio_Neigung_unten.Size = New System.Drawing.Size(77, 20)
        Me.Radio_Neigung_unten.TabIndex = 3
        Me.Radio_Neigung_unten.TabStop = True
        Me.Radio_Neigung_unten.Text = "Neigung"
        Me.Radio_Neigung_unten.UseVisualStyleBackColor = True
        '
        'Label_Winkel_unten
        '
        Me.Label_Winkel_unten.AutoSize = True
        Me.Label_Winkel_unten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Winkel_unten.Location = New System.Drawing.Point(5, 3)
        Me.Label_Winkel_unten.Name = "Label_Winkel_unten"
        Me.Label_Winkel_unten.Size = New System.Drawing.Size(84, 16)
        Me.Label_Winkel_unten.TabIndex = 2
        Me.Label_Winkel_unten.Text = "Winkel unten"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TextBox_Deckbreite)
        Me.GroupBox2.Controls.Add(Me.TextBox_Falzdehnung)
        Me.GroupBox2.Controls.Add(Me.TextBox_kl_Falz)
        Me.GroupBox2.Controls.Add(Me.TextBox_gr_Falz)
        Me.GroupBox2.Controls.Add(Me.TextBox_Bandbreite)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(168, 161)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(156, 336)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "3. Scharenmaße (cm)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(36, 274)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 16)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Falzrichtung"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Radio_Falz_nach_hinten)
        Me.Panel1.Controls.Add(Me.Radio_Falz_nach_vorn)
        Me.Panel1.Location = New System.Drawing.Point(15, 273)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(116, 59)
        Me.Panel1.TabIndex = 2
        '
        'Radio_Falz_nach_hinten
        '
        Me.Radio_Falz_nach_hinten.AutoSize = True
        Me.Radio_Falz_nach_hinten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Falz_nach_hinten.Location = New System.Drawing.Point(12, 36)
        Me.Radio_Falz_nach_hinten.Name = "Radio_Falz_nach_hinten"
        Me.Radio_Falz_nach_hinten.Size = New System.Drawing.Size(93, 20)
        Me.Radio_Falz_nach_hinten.TabIndex = 0
        Me.Radio_Falz_nach_hinten.Text = "nach hinten"
        Me.Radio_Falz_nach_hinten.UseVisualStyleBackColor = True
        '
        'Radio_Falz_nach_vorn
        '
        Me.Radio_Falz_nach_vorn.AutoSize = True
        Me.Radio_Falz_nach_vorn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Falz_nach_vorn.Location = New System.Drawing.Point(12, 13)
        Me.Radio_Falz_nach_vorn.Name = "Radio_Falz_nach_vorn"
        Me.Radio_Falz_nach_vorn.Size = New System.Drawing.Size(84, 20)
        Me.Radio_Falz_nach_vorn.TabIndex = 0
        Me.Radio_Falz_nach_vorn.Text = "nach vorn"
        Me.Radio_Falz_nach_vorn.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(15, 222)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(127, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Deckbreite Scharen"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 172)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Dehnung i.d. Falzen"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(113, 16)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "kleine Aufkantung"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "große Aufkantung"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Bandbreite"
        '
        'TextBox_Deckbreite
        '
        Me.TextBox_Deckbreite.Enabled = False
        Me.TextBox_Deckbreite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Deckbreite.Location = New System.Drawing.Point(15, 242)
        Me.TextBox_Deckbreite.Name = "TextBox_Deckbreite"
        Me.TextBox_Deckbreite.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Deckbreite.TabIndex = 0
        Me.TextBox_Deckbreite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Falzdehnung
        '
        Me.TextBox_Falzdehnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Falzdehnung.Location = New System.Drawing.Point(15, 192)
        Me.TextBox_Falzdehnung.Name = "TextBox_Falzdehnung"
        Me.TextBox_Falzdehnung.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Falzdehnung.TabIndex = 11
        Me.TextBox_Falzdehnung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_kl_Falz
        '
        Me.TextBox_kl_Falz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_kl_Falz.Location = New System.Drawing.Point(15, 142)
        Me.TextBox_kl_Falz.Name = "TextBox_kl_Falz"
        Me.TextBox_kl_Falz.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_kl_Falz.TabIndex = 10
        Me.TextBox_kl_Falz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_gr_Falz
        '
        Me.TextBox_gr_Falz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_gr_Falz.Location = New System.Drawing.Point(15, 92)
        Me.TextBox_gr_Falz.Name = "TextBox_gr_Falz"
        Me.TextBox_gr_Falz.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_gr_Falz.TabIndex = 9
        Me.TextBox_gr_Falz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Bandbreite
        '
        Me.TextBox_Bandbreite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Bandbreite.Location = New System.Drawing.Point(15, 42)
        Me.TextBox_Bandbreite.Name = "TextBox_Bandbreite"
        Me.TextBox_Bandbreite.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Bandbreite.TabIndex = 8
        Me.TextBox_Bandbreite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel2)
        Me.GroupBox4.Controls.Add(Me.TextBox_Breite_erste_Schar)
        Me.GroupBox4.Controls.Add(Me.TextBox_Zugabe_oben)
        Me.GroupBox4.Controls.Add(Me.TextBox_Zugabe_unten)
        Me.GroupBox4.Controls.Add(Me.TextBox_Zugabe_vorn)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(13, 499)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(311, 169)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "4. sonstige Angaben in cm"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Radio_linke_Seite)
        Me.Panel2.Controls.Add(Me.Radio_rechte_Seite)
        Me.Panel2.Location = New System.Drawing.Point(179, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(124, 62)
        Me.Panel2.TabIndex = 2
        '
        'Radio_linke_Seite
        '
        Me.Radio_linke_Seite.AutoSize = True
        Me.Radio_linke_Seite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_linke_Seite.Location = New System.Drawing.Point(7, 32)
        Me.Radio_linke_Seite.Name = "Radio_linke_Seite"
        Me.Radio_linke_Seite.Size = New System.Drawing.Size(85, 20)
        Me.Radio_linke_Seite.TabIndex = 0
        Me.Radio_linke_Seite.Text = "linkeSeite"
        Me.Radio_linke_Seite.UseVisualStyleBackColor = True
        '
        'Radio_rechte_Seite
        '
        Me.Radio_rechte_Seite.AutoSize = True
        Me.Radio_rechte_Seite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_rechte_Seite.Location = New System.Drawing.Point(7, 8)
        Me.Radio_rechte_Seite.Name = "Radio_rechte_Seite"
        Me.Radio_rechte_Seite.Size = New System.Drawing.Size(97, 20)
        Me.Radio_rechte_Seite.TabIndex = 0
        Me.Radio_rechte_Seite.Text = "rechte Seite"
        Me.Radio_rechte_Seite.UseVisualStyleBackColor = True
        '
        'TextBox_Breite_erste_Schar
        '
        Me.TextBox_Breite_erste_Schar.Enabled = False
        Me.TextBox_Breite_erste_Schar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Breite_erste_Schar.Location = New System.Drawing.Point(186, 138)
        Me.TextBox_Breite_erste_Schar.Name = "TextBox_Breite_erste_Schar"
        Me.TextBox_Breite_erste_Schar.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Breite_erste_Schar.TabIndex = 0
        Me.TextBox_Breite_erste_Schar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Zugabe_oben
        '
        Me.TextBox_Zugabe_oben.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Zugabe_oben.Location = New System.Drawing.Point(18, 95)
        Me.TextBox_Zugabe_oben.Name = "TextBox_Zugabe_oben"
        Me.TextBox_Zugabe_oben.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Zugabe_oben.TabIndex = 13
        Me.TextBox_Zugabe_oben.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Zugabe_unten
        '
        Me.TextBox_Zugabe_unten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Zugabe_unten.Location = New System.Drawing.Point(18, 138)
        Me.TextBox_Zugabe_unten.Name = "TextBox_Zugabe_unten"
        Me.TextBox_Zugabe_unten.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Zugabe_unten.TabIndex = 14
        Me.TextBox_Zugabe_unten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Zugabe_vorn
        '
        Me.TextBox_Zugabe_vorn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Zugabe_vorn.Location = New System.Drawing.Point(18, 52)
        Me.TextBox_Zugabe_vorn.Name = "TextBox_Zugabe_vorn"
        Me.TextBox_Zugabe_vorn.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Zugabe_vorn.TabIndex = 12
        Me.TextBox_Zugabe_vorn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(182, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 16)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Anzeige:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(170, 116)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(126, 16)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Deckbr. erste Schar"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 77)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 16)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "oben:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(17, 121)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 16)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "unten:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(157, 32)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Zugabe der Seitenbacke" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "vorn:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 18)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Vorgaben:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(351, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(267, 20)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "Scharenberechnung für Gauben"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(642, 206)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(92, 18)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "Falzrichtung:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Radio_Laenge_und_Winkel_oben)
        Me.GroupBox3.Controls.Add(Me.Radio_Laenge_und_Winkel_unten)
        Me.GroupBox3.Controls.Add(Me.Radio_vorn_plus_2Winkel)
        Me.GroupBox3.Controls.Add(Me.Radio_drei_Laengen)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(13, 47)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(311, 111)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "1. Wahl der Maßangaben für die Gaubenbacke"
        '
        'Radio_Laenge_und_Winkel_oben
        '
        Me.Radio_Laenge_und_Winkel_oben.AutoSize = True
        Me.Radio_Laenge_und_Winkel_oben.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Laenge_und_Winkel_oben.Location = New System.Drawing.Point(15, 60)
        Me.Radio_Laenge_und_Winkel_oben.Name = "Radio_Laenge_und_Winkel_oben"
        Me.Radio_Laenge_und_Winkel_oben.Size = New System.Drawing.Size(283, 20)
        Me.Radio_Laenge_und_Winkel_oben.TabIndex = 22
        Me.Radio_Laenge_und_Winkel_oben.TabStop = True
        Me.Radio_Laenge_und_Winkel_oben.Text = "Vordere und obere Länge und Winkel oben"
        Me.Radio_Laenge_und_Winkel_oben.UseVisualStyleBackColor = True
        '
        'Radio_Laenge_und_Winkel_unten
        '
        Me.Radio_Laenge_und_Winkel_unten.AutoSize = True
        Me.Radio_Laenge_und_Winkel_unten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Laenge_und_Winkel_unten.Location = New System.Drawing.Point(15, 80)
        Me.Radio_Laenge_und_Winkel_unten.Name = "Radio_Laenge_und_Winkel_unten"
        Me.Radio_Laenge_und_Winkel_unten.Size = New System.Drawing.Size(285, 20)
        Me.Radio_Laenge_und_Winkel_unten.TabIndex = 21
        Me.Radio_Laenge_und_Winkel_unten.TabStop = True
        Me.Radio_Laenge_und_Winkel_unten.Text = "Vordere und untere Länge und Winkel unten"
        Me.Radio_Laenge_und_Winkel_unten.UseVisualStyleBackColor = True
        '
        'Radio_vorn_plus_2Winkel
        '
        Me.Radio_vorn_plus_2Winkel.AutoSize = True
        Me.Radio_vorn_plus_2Winkel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_vorn_plus_2Winkel.Location = New System.Drawing.Point(15, 40)
        Me.Radio_vorn_plus_2Winkel.Name = "Radio_vorn_plus_2Winkel"
        Me.Radio_vorn_plus_2Winkel.Size = New System.Drawing.Size(296, 20)
        Me.Radio_vorn_plus_2Winkel.TabIndex = 20
        Me.Radio_vorn_plus_2Winkel.TabStop = True
        Me.Radio_vorn_plus_2Winkel.Text = "Länge der Vorderseite und beide Winkel vorn"
        Me.Radio_vorn_plus_2Winkel.UseVisualStyleBackColor = True
        '
        'Radio_drei_Laengen
        '
        Me.Radio_drei_Laengen.AutoSize = True
        Me.Radio_drei_Laengen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_drei_Laengen.Location = New System.Drawing.Point(15, 20)
        Me.Radio_drei_Laengen.Name = "Radio_drei_Laengen"
        Me.Radio_drei_Laengen.Size = New System.Drawing.Size(161, 20)
        Me.Radio_drei_Laengen.TabIndex = 19
        Me.Radio_drei_Laengen.Text = "Längen der drei Seiten"
        Me.Radio_drei_Laengen.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(124, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 16)
        Me.Label4.TabIndex = 18
        '
        'Picture_Ausgabe_Uebersicht
        '
        Me.Picture_Ausgabe_Uebersicht.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Picture_Ausgabe_Uebersicht.Location = New System.Drawing.Point(336, 342)
        Me.Picture_Ausgabe_Uebersicht.Name = "Picture_Ausgabe_Uebersicht"
        Me.Picture_Ausgabe_Uebersicht.Size = New System.Drawing.Size(171, 88)
        Me.Picture_Ausgabe_Uebersicht.TabIndex = 10
        Me.Picture_Ausgabe_Uebersicht.TabStop = False
        Me.Picture_Ausgabe_Uebersicht.Visible = False
        '
        'Picture_Falzrichtung_nl
        '
        Me.Picture_Falzrichtung_nl.BackgroundImage = My.Resources.Resources.Falz_nl20
        Me.Picture_Falzrichtung_nl.Location = New System.Drawing.Point(680, 254)
        Me.Picture_Falzrichtung_nl.Name = "Picture_Falzrichtung_nl"
        Me.Picture_Falzrichtung_nl.Size = New System.Drawing.Size(361, 32)
        Me.Picture_Falzrichtung_nl.TabIndex = 9
        Me.Picture_Falzrichtung_nl.TabStop = False
        Me.Picture_Falzrichtung_nl.Visible = False
        '
        'Picture_Monitor_Uebersicht
        '
        Me.Picture_Monitor_Uebersicht.Location = New System.Drawing.Point(338, 51)
        Me.Picture_Monitor_Uebersicht.Name = "Picture_Monitor_Uebersicht"
        Me.Picture_Monitor_Uebersicht.Size = New System.Drawing.Size(285, 205)
        Me.Picture_Monitor_Uebersicht.TabIndex = 8
        Me.Picture_Monitor_Uebersicht.TabStop = False
        Me.Picture_Monitor_Uebersicht.Visible = False
        '
        'Picture_Falzrichtung_nr
        '
        Me.Picture_Falzrichtung_nr.BackgroundImage = CType(resources.GetObject("Picture_Falzrichtung_nr.BackgroundImage"), System.Drawing.Image)
        Me.Picture_Falzrichtung_nr.Location = New System.Drawing.Point(676, 227)
        Me.Picture_Falzrichtung_nr.Name = "Picture_Falzrichtung_nr"
        Me.Picture_Falzrichtung_nr.Size = New System.Drawing.Size(361, 32)
        Me.Picture_Falzrichtung_nr.TabIndex = 19
        Me.Picture_Falzrichtung_nr.TabStop = False
        Me.Picture_Falzrichtung_nr.Visible = False
        '
        'Picture_Ausgabe_Zuschnitt
        '
        Me.Picture_Ausgabe_Zuschnitt.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Picture_Ausgabe_Zuschnitt.Location = New System.Drawing.Point(392, 445)
        Me.Picture_Ausgabe_Zuschnitt.Name = "Picture_Ausgabe_Zuschnitt"
        Me.Picture_Ausgabe_Zuschnitt.Size = New System.Drawing.Size(179, 88)
        Me.Picture_Ausgabe_Zuschnitt.TabIndex = 21
        Me.Picture_Ausgabe_Zuschnitt.TabStop = False
        Me.Picture_Ausgabe_Zuschnitt.Visible = False
        '
        'Picture_Ausgabe_Kalkulationswerte
        '
        Me.Picture_Ausgabe_Kalkulationswerte.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Picture_Ausgabe_Kalkulationswerte.Location = New System.Drawing.Point(420, 499)
        Me.Picture_Ausgabe_Kalkulationswerte.Name = "Picture_Ausgabe_Kalkulationswerte"
        Me.Picture_Ausgabe_Kalkulationswerte.Size = New System.Drawing.Size(179, 81)
        Me.Picture_Ausgabe_Kalkulationswerte.TabIndex = 22
        Me.Picture_Ausgabe_Kalkulationswerte.TabStop = False
        Me.Picture_Ausgabe_Kalkulationswerte.Visible = False
        '
        'Picture_Ausgabe_Deckflaeche
        '
        Me.Picture_Ausgabe_Deckflaeche.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Picture_Ausgabe_Deckflaeche.Location = New System.Drawing.Point(375, 396)
        Me.Picture_Ausgabe_Deckflaeche.Name = "Picture_Ausgabe_Deckflaeche"
        Me.Picture_Ausgabe_Deckflaeche.Size = New System.Drawing.Size(173, 81)
        Me.Picture_Ausgabe_Deckflaeche.TabIndex = 23
        Me.Picture_Ausgabe_Deckflaeche.TabStop = False
        Me.Picture_Ausgabe_Deckflaeche.Visible = False
        '
        'Textbox_Fehlermeldung
        '
        Me.Textbox_Fehlermeldung.Location = New System.Drawing.Point(354, 266)
        Me.Textbox_Fehlermeldung.Name = "Textbox_Fehlermeldung"
        Me.Textbox_Fehlermeldung.Size = New System.Drawing.Size(319, 20)
        Me.Textbox_Fehlermeldung.TabIndex = 25
        Me.Textbox_Fehlermeldung.Visible = False
        '
        'Label_2_Firmenname
        '
        Me.Label_2_Firmenname.AutoSize = True
        Me.Label_2_Firmenname.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_2_Firmenname.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_2_Firmenname.Location = New System.Drawing.Point(646, 2)
        Me.Label_2_Firmenname.Margin = New System.Windows.Forms.Padding(3)
        Me.Label_2_Firmenname.Name = "Label_2_Firmenname"
        Me.Label_2_Firmenname.Padding = New System.Windows.Forms.Padding(5)
        Me.Label_2_Firmenname.Size = New System.Drawing.Size(103, 30)
        Me.Label_2_Firmenname.TabIndex = 28
        Me.Label_2_Firmenname.Text = "Firmenname"
        '
        'Button_Ausgabe_Uebersicht
        '
        Me.Button_Ausgabe_Uebersicht.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button_Ausgabe_Uebersicht.Location = New System.Drawing.Point(645, 150)
        Me.Button_Ausgabe_Uebersicht.Name = "Button_Ausgabe_Uebersicht"
        Me.Button_Ausgabe_Uebersicht.Size = New System.Drawing.Size(177, 24)
        Me.Button_Ausgabe_Uebersicht.TabIndex = 32
        Me.Button_Ausgabe_Uebersicht.Text = "Übersicht"
        Me.Button_Ausgabe_Uebersicht.UseVisualStyleBackColor = True
        '
        'Button_Ausgabe_Zuschnitte
        '
        Me.Button_Ausgabe_Zuschnitte.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button_Ausgabe_Zuschnitte.Location = New System.Drawing.Point(828, 150)
        Me.Button_Ausgabe_Zuschnitte.Name = "Button_Ausgabe_Zuschnitte"
        Me.Button_Ausgabe_Zuschnitte.Size = New System.Drawing.Size(178, 24)
        Me.Button_Ausgabe_Zuschnitte.TabIndex = 33
        Me.Button_Ausgabe_Zuschnitte.Text = "Zuschnitte"
        Me.Button_Ausgabe_Zuschnitte.UseVisualStyleBackColor = True
        '
        'Button_Ausgabe_Deckflaeche
        '
        Me.Button_Ausgabe_Deckflaeche.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button_Ausgabe_Deckflaeche.Location = New System.Drawing.Point(645, 178)
        Me.Button_Ausgabe_Deckflaeche.Name = "Button_Ausgabe_Deckflaeche"
        Me.Button_Ausgabe_Deckflaeche.Size = New System.Drawing.Size(177, 24)
        Me.Button_Ausgabe_Deckflaeche.TabIndex = 34
        Me.Button_Ausgabe_Deckflaeche.Text = "Deckflächen"
        Me.Button_Ausgabe_Deckflaeche.UseVisualStyleBackColor = True
        '
        'Button_Ausgabe_Kalkul_Werte
        '
        Me.Button_Ausgabe_Kalkul_Werte.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button_Ausgabe_Kalkul_Werte.Location = New System.Drawing.Point(828, 178)
        Me.Button_Ausgabe_Kalkul_Werte.Name = "Button_Ausgabe_Kalkul_Werte"
        Me.Button_Ausgabe_Kalkul_Werte.Size = New System.Drawing.Size(178, 24)
        Me.Button_Ausgabe_Kalkul_Werte.TabIndex = 35
        Me.Button_Ausgabe_Kalkul_Werte.Text = "Kalkulations-Werte"
        Me.Button_Ausgabe_Kalkul_Werte.UseVisualStyleBackColor = True
        '
        'Button_neues_Projekt
        '
        Me.Button_neues_Projekt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button_neues_Projekt.Location = New System.Drawing.Point(646, 100)
        Me.Button_neues_Projekt.Name = "Button_neues_Projekt"
        Me.Button_neues_Projekt.Size = New System.Drawing.Size(114, 24)
        Me.Button_neues_Projekt.TabIndex = 36
        Me.Button_neues_Projekt.Text = "Neues Projekt"
        Me.Button_neues_Projekt.UseVisualStyleBackColor = True
        '
        'Button_Projekt_aufrufen
        '
        Me.Button_Projekt_aufrufen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button_Projekt_aufrufen.Location = New System.Drawing.Point(764, 100)
        Me.Button_Projekt_aufrufen.Name = "Button_Projekt_aufrufen"
        Me.Button_Projekt_aufrufen.Size = New System.Drawing.Size(108, 24)
        Me.Button_Projekt_aufrufen.TabIndex = 37
        Me.Button_Projekt_aufrufen.Text = "Projekt aufrufen"
        Me.Button_Projekt_aufrufen.UseVisualStyleBackColor = True
        '
        'Button_Projekt_speichern
        '
        Me.Button_Projekt_speichern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button_Projekt_speichern.Location = New System.Drawing.Point(876, 100)
        Me.Button_Projekt_speichern.Name = "Button_Projekt_speichern"
        Me.Button_Projekt_speichern.Size = New System.Drawing.Size(128, 24)
        Me.Button_Projekt_speichern.TabIndex = 38
        Me.Button_Projekt_speichern.Text = "Projekt speichern"
        Me.Button_Projekt_speichern.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(642, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 18)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Objekt:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(642, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 18)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Ausgabe:"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Info
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Text_Objekt_Bemerkung_4)
        Me.Panel3.Controls.Add(Me.Text_Objekt_Bemerkung_3)
        Me.Panel3.Controls.Add(Me.Text_Objekt_Bemerkung_2)
        Me.Panel3.Controls.Add(Me.Text_Objekt_Tel_Fax)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Text_Objekt_Ort)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Text_Objekt_Anschrift)
        Me.Panel3.Location = New System.Drawing.Point(401, 316)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(471, 254)
        Me.Panel3.TabIndex = 41
        Me.Panel3.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(228, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 16)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "Position:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Name:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(11, 4)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(149, 18)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "Angaben zum Objekt:"
        '
        'Text_Objekt_Bemerkung_4
        '
        Me.Text_Objekt_Bemerkung_4.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Objekt_Bemerkung_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Objekt_Bemerkung_4.Location = New System.Drawing.Point(231, 190)
        Me.Text_Objekt_Bemerkung_4.Name = "Text_Objekt_Bemerkung_4"
        Me.Text_Objekt_Bemerkung_4.Size = New System.Drawing.Size(210, 22)
        Me.Text_Objekt_Bemerkung_4.TabIndex = 64
        '
        'Text_Objekt_Bemerkung_3
        '
        Me.Text_Objekt_Bemerkung_3.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Objekt_Bemerkung_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Objekt_Bemerkung_3.Location = New System.Drawing.Point(231, 140)
        Me.Text_Objekt_Bemerkung_3.Name = "Text_Objekt_Bemerkung_3"
        Me.Text_Objekt_Bemerkung_3.Size = New System.Drawing.Size(210, 22)
        Me.Text_Objekt_Bemerkung_3.TabIndex = 63
        '
        'Text_Objekt_Bemerkung_2
        '
        Me.Text_Objekt_Bemerkung_2.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Objekt_Bemerkung_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Objekt_Bemerkung_2.Location = New System.Drawing.Point(231, 90)
        Me.Text_Objekt_Bemerkung_2.Name = "Text_Objekt_Bemerkung_2"
        Me.Text_Objekt_Bemerkung_2.Size = New System.Drawing.Size(210, 22)
        Me.Text_Objekt_Bemerkung_2.TabIndex = 62
        '
        'Text_Objekt_Tel_Fax
        '
        Me.Text_Objekt_Tel_Fax.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Objekt_Tel_Fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Objekt_Tel_Fax.Location = New System.Drawing.Point(13, 190)
        Me.Text_Objekt_Tel_Fax.Name = "Text_Objekt_Tel_Fax"
        Me.Text_Objekt_Tel_Fax.Size = New System.Drawing.Size(210, 22)
        Me.Text_Objekt_Tel_Fax.TabIndex = 61
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(13, 174)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 16)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Tel / Fax"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text_Objekt_Ort
        '
        Me.Text_Objekt_Ort.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Objekt_Ort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Objekt_Ort.Location = New System.Drawing.Point(13, 140)
        Me.Text_Objekt_Ort.Name = "Text_Objekt_Ort"
        Me.Text_Objekt_Ort.Size = New System.Drawing.Size(210, 22)
        Me.Text_Objekt_Ort.TabIndex = 60
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(13, 124)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 16)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Ort:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(229, 74)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(95, 16)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Bemerkungen:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(13, 74)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(61, 16)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Anschrift:"
        '
        'Text_Objekt_Anschrift
        '
        Me.Text_Objekt_Anschrift.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Objekt_Anschrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Objekt_Anschrift.Location = New System.Drawing.Point(13, 90)
        Me.Text_Objekt_Anschrift.Name = "Text_Objekt_Anschrift"
        Me.Text_Objekt_Anschrift.Size = New System.Drawing.Size(210, 22)
        Me.Text_Objekt_Anschrift.TabIndex = 59
        '
        'Text_h_bis_Wasserlauf
        '
        Me.Text_h_bis_Wasserlauf.Location = New System.Drawing.Point(705, 292)
        Me.Text_h_bis_Wasserlauf.Name = "Text_h_bis_Wasserlauf"
        Me.Text_h_bis_Wasserlauf.Size = New System.Drawing.Size(62, 20)
        Me.Text_h_bis_Wasserlauf.TabIndex = 56
        Me.Text_h_bis_Wasserlauf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text_h_bis_Wasserlauf.Visible = False
        '
        'Text_Einheitenhinweis
        '
        Me.Text_Einheitenhinweis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Text_Einheitenhinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Einheitenhinweis.Location = New System.Drawing.Point(331, 557)
        Me.Text_Einheitenhinweis.Multiline = True
        Me.Text_Einheitenhinweis.Name = "Text_Einheitenhinweis"
        Me.Text_Einheitenhinweis.Size = New System.Drawing.Size(279, 143)
        Me.Text_Einheitenhinweis.TabIndex = 44
        Me.Text_Einheitenhinweis.Text = resources.GetString("Text_Einheitenhinweis.Text")
        Me.Text_Einheitenhinweis.Visible = False
        '
        'Text_Meldefenster
        '
        Me.Text_Meldefenster.BackColor = System.Drawing.SystemColors.Info
        Me.Text_Meldefenster.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Text_Meldefenster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Text_Meldefenster.Location = New System.Drawing.Point(331, 280)
        Me.Text_Meldefenster.Multiline = True
        Me.Text_Meldefenster.Name = "Text_Meldefenster"
        Me.Text_Meldefenster.Size = New System.Drawing.Size(361, 30)
        Me.Text_Meldefenster.TabIndex = 42
        Me.Text_Meldefenster.Visible = False
        '
        'Radio_Einheit_cm
        '
        Me.Radio_Einheit_cm.AutoSize = True
        Me.Radio_Einheit_cm.Checked = True
        Me.Radio_Einheit_cm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Radio_Einheit_cm.Location = New System.Drawing.Point(204, 676)
        Me.Radio_Einheit_cm.Name = "Radio_Einheit_cm"
        Me.Radio_Einheit_cm.Size = New System.Drawing.Size(44, 20)
        Me.Radio_Einheit_cm.TabIndex = 43
        Me.Radio_Einheit_cm.TabStop = True
        Me.Radio_Einheit_cm.Text = "cm"
        Me.Radio_Einheit_cm.UseVisualStyleBackColor = True
        '
        'Radio_Einheit_mm
        '
        Me.Radio_Einheit_mm.AutoSize = True
        Me.Radio_Einheit_mm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Radio_Einheit_mm.Location = New System.Drawing.Point(271, 676)
        Me.Radio_Einheit_mm.Name = "Radio_Einheit_mm"
        Me.Radio_Einheit_mm.Size = New System.Drawing.Size(48, 20)
        Me.Radio_Einheit_mm.TabIndex = 43
        Me.Radio_Einheit_mm.Text = "mm"
        Me.Radio_Einheit_mm.UseVisualStyleBackColor = True
        '
        'Label_MassEinheit
        '
        Me.Label_MassEinheit.AutoSize = True
        Me.Label_MassEinheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label_MassEinheit.Location = New System.Drawing.Point(16, 676)
        Me.Label_MassEinheit.Name = "Label_MassEinheit"
        Me.Label_MassEinheit.Size = New System.Drawing.Size(165, 16)
        Me.Label_MassEinheit.TabIndex = 44
        Me.Label_MassEinheit.Text = "Maßeinheit (Längenmaße)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(643, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Name:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(825, 56)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 16)
        Me.Label23.TabIndex = 54
        Me.Label23.Text = "Position:"
        '
        'Button_groesser
        '
        Me.Button_groesser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Button_groesser.Location = New System.Drawing.Point(928, 326)
        Me.Button_groesser.Name = "Button_groesser"
        Me.Button_groesser.Size = New System.Drawing.Size(30, 24)
        Me.Button_groesser.TabIndex = 45
        Me.Button_groesser.Text = "+"
        Me.Button_groesser.UseVisualStyleBackColor = True
        Me.Button_groesser.Visible = False
        '
        'Button_kleiner
        '
        Me.Button_kleiner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_kleiner.Location = New System.Drawing.Point(970, 326)
        Me.Button_kleiner.Name = "Button_kleiner"
        Me.Button_kleiner.Size = New System.Drawing.Size(30, 24)
        Me.Button_kleiner.TabIndex = 46
        Me.Button_kleiner.Text = "-"
        Me.Button_kleiner.UseVisualStyleBackColor = True
        Me.Button_kleiner.Visible = False
        '
        'Button_nach_oben
        '
        Me.Button_nach_oben.Location = New System.Drawing.Point(945, 430)
        Me.Button_nach_oben.Name = "Button_nach_oben"
        Me.Button_nach_oben.Size = New System.Drawing.Size(35, 24)
        Me.Button_nach_oben.TabIndex = 47
        Me.Button_nach_oben.Text = "n.o."
        Me.Button_nach_oben.UseVisualStyleBackColor = True
        Me.Button_nach_oben.Visible = False
        '
        'Button_nach_unten
        '
        Me.Button_nach_unten.Location = New System.Drawing.Point(945, 496)
        Me.Button_nach_unten.Name = "Button_nach_unten"
        Me.Button_nach_unten.Size = New System.Drawing.Size(35, 24)
        Me.Button_nach_unten.TabIndex = 48
        Me.Button_nach_unten.Text = "n.u."
        Me.Button_nach_unten.UseVisualStyleBackColor = True
        Me.Button_nach_unten.Visible = False
        '
        'Button_nach_links
        '
        Me.Button_nach_links.Location = New System.Drawing.Point(909, 457)
        Me.Button_nach_links.Name = "Button_nach_links"
        Me.Button_nach_links.Size = New System.Drawing.Size(29, 24)
        Me.Button_nach_links.TabIndex = 49
        Me.Button_nach_links.Text = "n.l."
        Me.Button_nach_links.UseVisualStyleBackColor = True
        Me.Button_nach_links.Visible = False
        '
        'Button_nach_rechts
        '
        Me.Button_nach_rechts.Location = New System.Drawing.Point(989, 457)
        Me.Button_nach_rechts.Name = "Button_nach_rechts"
        Me.Button_nach_rechts.Size = New System.Drawing.Size(29, 24)
        Me.Button_nach_rechts.TabIndex = 50
        Me.Button_nach_rechts.Text = "n.r."
        Me.Button_nach_rechts.UseVisualStyleBackColor = True
        Me.Button_nach_rechts.Visible = False
        '
        'Button_zuruecksetzen
        '
        Me.Button_zuruecksetzen.Location = New System.Drawing.Point(915, 609)
        Me.Button_zuruecksetzen.Name = "Button_zuruecksetzen"
        Me.Button_zuruecksetzen.Size = New System.Drawing.Size(95, 24)
        Me.Button_zuruecksetzen.TabIndex = 51
        Me.Button_zuruecksetzen.Text = "zurücksetzen"
        Me.Button_zuruecksetzen.UseVisualStyleBackColor = True
        Me.Button_zuruecksetzen.Visible = False
        '
        'Text_Objekt_Bemerkung_1
        '
        Me.Text_Objekt_Bemerkung_1.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Objekt_Bemerkung_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Objekt_Bemerkung_1.Location = New System.Drawing.Point(828, 75)
        Me.Text_Objekt_Bemerkung_1.Name = "Text_Objekt_Bemerkung_1"
        Me.Text_Objekt_Bemerkung_1.Size = New System.Drawing.Size(177, 22)
        Me.Text_Objekt_Bemerkung_1.TabIndex = 58
        '
        'Text_Objekt_Name
        '
        Me.Text_Objekt_Name.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Objekt_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Objekt_Name.Location = New System.Drawing.Point(645, 75)
        Me.Text_Objekt_Name.Name = "Text_Objekt_Name"
        Me.Text_Objekt_Name.Size = New System.Drawing.Size(177, 22)
        Me.Text_Objekt_Name.TabIndex = 57
        '
        'Button_Eingabe_Projektdaten_erweitern
        '
        Me.Button_Eingabe_Projektdaten_erweitern.Location = New System.Drawing.Point(930, 48)
        Me.Button_Eingabe_Projektdaten_erweitern.Name = "Button_Eingabe_Projektdaten_erweitern"
        Me.Button_Eingabe_Projektdaten_erweitern.Size = New System.Drawing.Size(76, 24)
        Me.Button_Eingabe_Projektdaten_erweitern.TabIndex = 67
        Me.Button_Eingabe_Projektdaten_erweitern.Text = "erweitert"
        Me.Button_Eingabe_Projektdaten_erweitern.UseVisualStyleBackColor = True
        '
        'Button_Ansicht_drucken
        '
        Me.Button_Ansicht_drucken.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Ansicht_drucken.Location = New System.Drawing.Point(904, 659)
        Me.Button_Ansicht_drucken.Name = "Button_Ansicht_drucken"
        Me.Button_Ansicht_drucken.Size = New System.Drawing.Size(112, 24)
        Me.Button_Ansicht_drucken.TabIndex = 59
        Me.Button_Ansicht_drucken.Text = "Ansicht drucken"
        Me.Button_Ansicht_drucken.UseVisualStyleBackColor = True
        Me.Button_Ansicht_drucken.Visible = False
        '
        'Button_oben_ausrichten
        '
        Me.Button_oben_ausrichten.Location = New System.Drawing.Point(899, 558)
        Me.Button_oben_ausrichten.Name = "Button_oben_ausrichten"
        Me.Button_oben_ausrichten.Size = New System.Drawing.Size(42, 24)
        Me.Button_oben_ausrichten.TabIndex = 60
        Me.Button_oben_ausrichten.Text = "oben"
        Me.Button_oben_ausrichten.UseVisualStyleBackColor = True
        Me.Button_oben_ausrichten.Visible = False
        '
        'Button_mittig_ausrichten
        '
        Me.Button_mittig_ausrichten.Location = New System.Drawing.Point(942, 558)
        Me.Button_mittig_ausrichten.Name = "Button_mittig_ausrichten"
        Me.Button_mittig_ausrichten.Size = New System.Drawing.Size(42, 24)
        Me.Button_mittig_ausrichten.TabIndex = 60
        Me.Button_mittig_ausrichten.Text = "mittig"
        Me.Button_mittig_ausrichten.UseVisualStyleBackColor = True
        Me.Button_mittig_ausrichten.Visible = False
        '
        'Button_unten_ausrichten
        '
        Me.Button_unten_ausrichten.Location = New System.Drawing.Point(986, 558)
        Me.Button_unten_ausrichten.Name = "Button_unten_ausrichten"
        Me.Button_unten_ausrichten.Size = New System.Drawing.Size(42, 24)
        Me.Button_unten_ausrichten.TabIndex = 60
        Me.Button_unten_ausrichten.Text = "unten"
        Me.Button_unten_ausrichten.UseVisualStyleBackColor = True
        Me.Button_unten_ausrichten.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(895, 274)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(129, 16)
        Me.Label27.TabIndex = 61
        Me.Label27.Text = "Ausgabe anpassen."
        Me.Label27.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(900, 306)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(125, 13)
        Me.Label28.TabIndex = 62
        Me.Label28.Text = "Zoom für die Darstellung:"
        Me.Label28.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(900, 413)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(47, 13)
        Me.Label29.TabIndex = 62
        Me.Label29.Text = "Position:"
        Me.Label29.Visible = False
        '
        'Check_10_fach
        '
        Me.Check_10_fach.AutoSize = True
        Me.Check_10_fach.Location = New System.Drawing.Point(956, 464)
        Me.Check_10_fach.Name = "Check_10_fach"
        Me.Check_10_fach.Size = New System.Drawing.Size(15, 14)
        Me.Check_10_fach.TabIndex = 63
        Me.Check_10_fach.UseVisualStyleBackColor = True
        Me.Check_10_fach.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(942, 477)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(43, 13)
        Me.Label30.TabIndex = 62
        Me.Label30.Text = "10-fach"
        Me.Label30.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(900, 543)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 13)
        Me.Label31.TabIndex = 62
        Me.Label31.Text = "horizontale Ausrichtung:"
        Me.Label31.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(914, 594)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, 13)
        Me.Label32.TabIndex = 62
        Me.Label32.Text = "alle Werte"
        Me.Label32.Visible = False
        '
        'CommonDialog1Print
        '
        Me.CommonDialog1Print.UseEXDialog = True
        '
        'Button_Vorlage_Speichern
        '
        Me.Button_Vorlage_Speichern.Location = New System.Drawing.Point(876, 126)
        Me.Button_Vorlage_Speichern.Name = "Button_Vorlage_Speichern"
        Me.Button_Vorlage_Speichern.Size = New System.Drawing.Size(128, 24)
        Me.Button_Vorlage_Speichern.TabIndex = 64
        Me.Button_Vorlage_Speichern.Text = "als Vorlage speichern"
        Me.Button_Vorlage_Speichern.UseVisualStyleBackColor = True
        '
        'Text_Meldung_Kalkul
        '
        Me.Text_Meldung_Kalkul.BackColor = System.Drawing.SystemColors.Info
        Me.Text_Meldung_Kalkul.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Text_Meldung_Kalkul.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Meldung_Kalkul.Location = New System.Drawing.Point(705, 456)
        Me.Text_Meldung_Kalkul.Multiline = True
        Me.Text_Meldung_Kalkul.Name = "Text_Meldung_Kalkul"
        Me.Text_Meldung_Kalkul.Size = New System.Drawing.Size(134, 258)
        Me.Text_Meldung_Kalkul.TabIndex = 65
        Me.Text_Meldung_Kalkul.Text = resources.GetString("Text_Meldung_Kalkul.Text")
        Me.Text_Meldung_Kalkul.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(729, 276)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(124, 26)
        Me.Label33.TabIndex = 67
        Me.Label33.Text = "Abstand " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bekleidung /Wasserlauf:"
        Me.Label33.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(904, 361)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(123, 13)
        Me.Label34.TabIndex = 68
        Me.Label34.Text = "Abstand zw. d. Scharen:"
        Me.Label34.Visible = False
        '
        'Button_AzwS_plus
        '
        Me.Button_AzwS_plus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AzwS_plus.Location = New System.Drawing.Point(928, 382)
        Me.Button_AzwS_plus.Name = "Button_AzwS_plus"
        Me.Button_AzwS_plus.Size = New System.Drawing.Size(30, 24)
        Me.Button_AzwS_plus.TabIndex = 69
        Me.Button_AzwS_plus.Text = "+"
        Me.Button_AzwS_plus.UseVisualStyleBackColor = True
        Me.Button_AzwS_plus.Visible = False
        '
        'Button_AzwS_minus
        '
        Me.Button_AzwS_minus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AzwS_minus.Location = New System.Drawing.Point(970, 382)
        Me.Button_AzwS_minus.Name = "Button_AzwS_minus"
        Me.Button_AzwS_minus.Size = New System.Drawing.Size(30, 24)
        Me.Button_AzwS_minus.TabIndex = 70
        Me.Button_AzwS_minus.Text = "-"
        Me.Button_AzwS_minus.UseVisualStyleBackColor = True
        Me.Button_AzwS_minus.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1040, 712)
        Me.Controls.Add(Me.Button_AzwS_minus)
        Me.Controls.Add(Me.Button_AzwS_plus)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Text_h_bis_Wasserlauf)
        Me.Controls.Add(Me.Text_Meldung_Kalkul)
        Me.Controls.Add(Me.Check_10_fach)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Button_unten_ausrichten)
        Me.Controls.Add(Me.Button_mittig_ausrichten)
        Me.Controls.Add(Me.Button_oben_ausrichten)
        Me.Controls.Add(Me.Button_Ansicht_drucken)
        Me.Controls.Add(Me.Button_Eingabe_Projektdaten_erweitern)
        Me.Controls.Add(Me.Text_Objekt_Name)
        Me.Controls.Add(Me.Text_Objekt_Bemerkung_1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Text_Einheitenhinweis)
        Me.Controls.Add(Me.Button_zuruecksetzen)
        Me.Controls.Add(Me.Button_nach_rechts)
        Me.Controls.Add(Me.Button_nach_links)
        Me.Controls.Add(Me.Button_nach_unten)
        Me.Controls.Add(Me.Button_nach_oben)
        Me.Controls.Add(Me.Button_kleiner)
        Me.Controls.Add(Me.Button_groesser)
        Me.Controls.Add(Me.Label_MassEinheit)
        Me.Controls.Add(Me.Radio_Einheit_mm)
        Me.Controls.Add(Me.Radio_Einheit_cm)
        Me.Controls.Add(Me.Textbox_Fehlermeldung)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button_Projekt_speichern)
        Me.Controls.Add(Me.Button_Projekt_aufrufen)
        Me.Controls.Add(Me.Button_neues_Projekt)
        Me.Controls.Add(Me.Label_2_Firmenname)
        Me.Controls.Add(Me.Picture_Ausgabe_Deckflaeche)
        Me.Controls.Add(Me.Picture_Ausgabe_Kalkulationswerte)
        Me.Controls.Add(Me.Picture_Ausgabe_Zuschnitt)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Picture_Ausgabe_Uebersicht)
        Me.Controls.Add(Me.Picture_Monitor_Uebersicht)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Text_Meldefenster)
        Me.Controls.Add(Me.Button_Ausgabe_Uebersicht)
        Me.Controls.Add(Me.Button_Ausgabe_Deckflaeche)
        Me.Controls.Add(Me.Button_Ausgabe_Kalkul_Werte)
        Me.Controls.Add(Me.Button_Ausgabe_Zuschnitte)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Button_Vorlage_Speichern)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Picture_Falzrichtung_nr)
        Me.Controls.Add(Me.Picture_Falzrichtung_nl)
        Me.Name = "Form1"
        Me.Text = "Berechnung von Gaubenbacken"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel_Winkel_oben.ResumeLayout(False)
        Me.Panel_Winkel_oben.PerformLayout()
        Me.Panel_Winkel_unten.ResumeLayout(False)
        Me.Panel_Winkel_unten.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Picture_Ausgabe_Uebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_Falzrichtung_nl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_Monitor_Uebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_Falzrichtung_nr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_Ausgabe_Zuschnitt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_Ausgabe_Kalkulationswerte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_Ausgabe_Deckflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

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
    Friend WithEvents Label_Winkel_oben As System.Windows.Forms.Label
    Friend WithEvents Label_Winkel_unten As System.Windows.Forms.Label
    Friend WithEvents TextBox_aussen_Winkel_oben As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_aussen_Winkel_unten As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Laenge_oben As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Laenge_unten As System.Windows.Forms.TextBox
    Friend WithEvents Label_Laenge_unten As System.Windows.Forms.Label
    Friend WithEvents Label_Laenge_oben As System.Windows.Forms.Label
    Friend WithEvents Radio_InnenWinkel_unten As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_Neigung_unten As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_InnenWinkel_oben As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_Neigung_oben As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_innen_Winkel_oben As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_innen_Winkel_unten As System.Windows.Forms.TextBox
    Friend WithEvents Label_2_Firmenname As System.Windows.Forms.Label
    Friend WithEvents Button_Ausgabe_Uebersicht As System.Windows.Forms.Button
    Friend WithEvents Button_Ausgabe_Zuschnitte As System.Windows.Forms.Button
    Friend WithEvents Button_Ausgabe_Deckflaeche As System.Windows.Forms.Button
    Friend WithEvents Button_Ausgabe_Kalkul_Werte As System.Windows.Forms.Button
    Friend WithEvents Button_neues_Projekt As System.Windows.Forms.Button
    Friend WithEvents Button_Projekt_aufrufen As System.Windows.Forms.Button
    Friend WithEvents Button_Projekt_speichern As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Text_Objekt_Anschrift As System.Windows.Forms.TextBox
    Friend WithEvents Text_Objekt_Tel_Fax As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Text_Objekt_Ort As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Text_Objekt_Bemerkung_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text_Objekt_Bemerkung_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text_Objekt_Bemerkung_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    Public WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Public WithEvents CommonDialog1Print As System.Windows.Forms.PrintDialog
    Friend WithEvents Text_Meldefenster As TextBox
    Friend WithEvents Radio_Einheit_cm As RadioButton
    Friend WithEvents Radio_Einheit_mm As RadioButton
    Friend WithEvents Text_Einheitenhinweis As TextBox
    Friend WithEvents Label_MassEinheit As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Button_groesser As Button
    Friend WithEvents Button_kleiner As Button
    Friend WithEvents Button_nach_oben As Button
    Friend WithEvents Button_nach_unten As Button
    Friend WithEvents Button_nach_links As System.Windows.Forms.Button
    Friend WithEvents Button_nach_rechts As System.Windows.Forms.Button
    Friend WithEvents Button_zuruecksetzen As System.Windows.Forms.Button
    Friend WithEvents Text_Objekt_Bemerkung_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text_Objekt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Button_Eingabe_Projektdaten_erweitern As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Button_Ansicht_drucken As System.Windows.Forms.Button
    Friend WithEvents Button_oben_ausrichten As System.Windows.Forms.Button
    Friend WithEvents Button_mittig_ausrichten As System.Windows.Forms.Button
    Friend WithEvents Button_unten_ausrichten As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Check_10_fach As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Button_Vorlage_Speichern As System.Windows.Forms.Button
    Friend WithEvents Text_Meldung_Kalkul As System.Windows.Forms.TextBox
    Friend WithEvents Text_h_bis_Wasserlauf As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Button_AzwS_plus As System.Windows.Forms.Button
    Friend WithEvents Button_AzwS_minus As System.Windows.Forms.Button
End Class
