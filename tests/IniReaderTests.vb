Imports System.IO
Imports Gold__PassCage_2.workIni

''' <summary>
''' Each test gets a fresh temporary INI path from a new Guid. xUnit makes a new instance for each
''' test and calls Dispose afterwards, which removes that file.
''' </summary>
Public Class IniReaderTests
    Implements IDisposable

    Private ReadOnly soubor As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".ini")

    Public Sub Dispose() Implements IDisposable.Dispose
        ' File.Delete does not throw when the file was never created.
        File.Delete(soubor)
    End Sub

    <Fact>
    Public Sub ZáznamZapsanýJednímČtenářemPřečteDruhý()
        ' As Home.Records.vb does on a fresh pass.dll: the first Write creates the file.
        Dim zápis As New IniReader(soubor)
        zápis.Write("_crt", "Section", "no7")
        zápis.Write("Rychlý výběr", "001", "Banka")
        zápis.Write("General", "OnTop", True)
        ' Section names match case-insensitively, Czech letters included. This write joins the
        ' existing section, which keeps its first spelling, so only three sections exist.
        zápis.Write("rychlý VÝBĚR", "001i", "banka.png")

        Dim čtení As New IniReader(soubor)
        Assert.Equal({"_crt", "Rychlý výběr", "General"}, čtení.GetSectionNames.ToArray())
        Assert.Equal("Banka", čtení.ReadString("RYCHLÝ výběr", "001", "N/A"))
        ' Keys match case-insensitively too: "001I" finds "001i".
        Assert.Equal("banka.png", čtení.ReadString("Rychlý výběr", "001I", Nothing))
        Assert.True(čtení.ReadBoolean("general", "ontop", False))
    End Sub

    <Fact>
    Public Sub SmazáníSekceOdstraníJenJejíKlíče()
        Dim ini As New IniReader(soubor)
        ini.Write("Pošta", "Username", "jan")
        ini.Write("Banka", "Username", "petr")
        ' A lowercase name deletes Pošta only; Banka and its key survive.
        ini.DeleteSection("pošta")

        Assert.Equal({"Banka"}, New IniReader(soubor).GetSectionNames.ToArray())
        Assert.Equal("N/A", ini.ReadString("Pošta", "Username", "N/A"))
        Assert.Equal("petr", ini.ReadString("Banka", "Username", "N/A"))
    End Sub

    <Fact>
    Public Sub ReadIntegerBereCeléČísloNaZačátku()
        ' form2 writes the print margins as Doubles and reads them back with ReadInteger.
        Dim ini As New IniReader(soubor)
        ini.Write("PrintSet", "L", 253.8)
        ini.Write("PrintSet", "R", "okraj")

        ' 253.8 comes back as 253, the whole number at its start, not rounded. Text with no number
        ' gives the default 20.
        Assert.Equal(253, ini.ReadInteger("PrintSet", "L", 20))
        Assert.Equal(20, ini.ReadInteger("PrintSet", "R", 20))
    End Sub

    <Fact>
    Public Sub ChybějícíSouborAKlíčDávajíVýchozíHodnotu()
        Dim ini As New IniReader(soubor)
        ' A missing file has no sections, and every read returns its default.
        Assert.Equal(0, ini.GetSectionNames.Count)
        Assert.Equal(150, ini.ReadInteger("General", "LocX", 150))
        Assert.True(ini.ReadBoolean("General", "OnTask", True))

        ini.Write("General", "Opac", 90)
        ' After the file exists, a missing key still returns the given default, here Nothing.
        Assert.Null(ini.ReadString("General", "GrStyle", Nothing))
        Assert.Equal(9, ini.ReadInteger("General", "SecClear", 9))
    End Sub
End Class
