Imports System.IO

Public Class IniFileTests

    <Fact>
    Public Sub ProfileFileRules()
        Dim Path As String = IO.Path.GetTempFileName()
        Try
            File.WriteAllLines(Path, {"; settings", "[General]", "PriceCode = 3", "Flag=yes", "", "[Other]", "Name=One"})
            Dim Ini As New WindowsApplication1.IniFile(Path)
            Assert.Equal(3, Ini.GetInteger("general", "PRICECODE", 0))
            Assert.False(Ini.GetBoolean("General", "Flag", False))
            Assert.Equal("x", Ini.GetString("General", "Missing", "x"))
            Assert.Equal("x", Ini.GetString("Nowhere", "Name", "x"))
            Ini.WriteInteger("GENERAL", "pricecode", 4)
            Ini.WriteBoolean("General", "Shown", True)
            Ini.WriteString("New", "Key", "Value")
            Assert.Equal({"; settings", "[General]", "pricecode=4", "Flag=yes", "Shown=True", "", "[Other]", "Name=One", "[New]", "Key=Value"}, File.ReadAllLines(Path))
            Assert.Equal("5", New WindowsApplication1.IniFile(Path & ".none").GetString("General", "PriceCode", "5"))
        Finally
            File.Delete(Path)
        End Try
    End Sub

End Class
