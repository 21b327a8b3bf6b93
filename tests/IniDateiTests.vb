''' <summary>
''' INIDatei's rules, as Windows' profile functions keep them
''' </summary>
Public Class IniDateiTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own random, not yet
    ''' existing file in the temporary folder.
    ''' </summary>
    Private ReadOnly ini As New Umrechner.INIDatei With {.Pfad = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())}

    <Fact> Public Sub Lesen_FehlendesGibtDenStandardwert_GroesseBegrenzt()
        Assert.Equal("std", ini.WertLesen("A", "x", "std", 1024))
        ' The spaces around "=" and after the value are trimmed by WertLesen, and "[B]" ends
        ' section A's scan, so "y" is not found under A.
        File.WriteAllText(ini.Pfad, "[A]" & vbCrLf & "x = Wert " & vbCrLf & "[B]" & vbCrLf & "y=2" & vbCrLf)
        Assert.Equal("Wert", ini.WertLesen("A", "x", "std", 1024))
        Assert.Equal("std", ini.WertLesen("C", "x", "std", 1024))
        Assert.Equal("std", ini.WertLesen("A", "y", "std", 1024))
        ' Größe 3 leaves room for two characters, so "Wert" becomes "We".
        Assert.Equal("We", ini.WertLesen("A", "x", "std", 3))
    End Sub

    <Fact> Public Sub Schreiben_ErsetztOderFuegtInDieSektionEin()
        ini.WertSchreiben("A", "x", "1")
        ini.WertSchreiben("B", "x", "2")
        ini.WertSchreiben("A", "y", "3")
        ini.WertSchreiben("A", "x", "4")
        ' Traced: "[A]" and "x=1" are created, then "[B]" is appended, "y=3" is inserted before
        ' "[B]", and "x=4" replaces "x=1" in place.
        Assert.Equal({"[A]", "x=4", "y=3", "[B]", "x=2"}, File.ReadAllLines(ini.Pfad))
    End Sub

    <Fact> Public Sub Schreiben_OhneOrdnerSchreibtNichts()
        ' The random file name is not a folder, so the target folder is missing and WertSchreiben
        ' returns before writing.
        ini.Pfad = Path.Combine(ini.Pfad, "fehlt", "settings.ini")
        ini.WertSchreiben("A", "x", "1")
        Assert.False(File.Exists(ini.Pfad))
    End Sub
End Class
