Imports System.IO

Public Class StartTests
    <Fact>
    Sub Start_ohne_Vorlage_zeigt_die_Vorgaben_und_schreibt_die_Arbeitsdatei()
        ' There is no MusterGaube.dat in the new folder, so the form shows its own defaults.
        Dim f = Starten()
        Assert.Equal("125", f.TextBox_Laenge_vorn.Text.Trim())
        Assert.Equal("250", f.TextBox_Laenge_oben.Text.Trim())
        Assert.Equal("300", f.TextBox_Laenge_unten.Text.Trim())
        Assert.Equal("40", f.TextBox_Bandbreite.Text.Trim())
        ' In the default mode the band width box cannot be edited.
        Assert.False(f.TextBox_Bandbreite.Enabled)
        Assert.Equal("11", f.TextBox_aussen_Winkel_oben.Text.Trim())
        Assert.Equal("35.1", f.TextBox_aussen_Winkel_unten.Text.Trim())
        ' The inner angles follow from the outer ones: 90 + 11 = 101 and 90 − 35.1 = 54.9.
        Assert.Equal("101", f.TextBox_innen_Winkel_oben.Text.Trim())
        Assert.Equal("54.9", f.TextBox_innen_Winkel_unten.Text.Trim())
        ' Loading has already written Arbeitswerte.tmp, and its first line is the format header.
        Assert.Equal(Kopfzeile, File.ReadAllLines("Arbeitswerte.tmp", Text.Encoding.Default)(0))
        f.Dispose()
    End Sub

    <Fact>
    Sub Start_mit_Vorlage_zeigt_deren_Werte()
        ' The project file gives the name and the three lengths, and the band width stays at 40.
        Dim f = Starten(Vorlage("Musterhaus", 150, 280, 320))
        Assert.Equal("Musterhaus", f.Text_Objekt_Name.Text)
        Assert.Equal("150", f.TextBox_Laenge_vorn.Text.Trim())
        Assert.Equal("280", f.TextBox_Laenge_oben.Text.Trim())
        Assert.Equal("320", f.TextBox_Laenge_unten.Text.Trim())
        Assert.Equal("40", f.TextBox_Bandbreite.Text.Trim())
        f.Dispose()
    End Sub
End Class
