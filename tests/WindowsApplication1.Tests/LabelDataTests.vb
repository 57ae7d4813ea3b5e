''' <summary>The rules behind the label elements: data lookups, prices, barcode encodings and check digits.</summary>
Public Class LabelDataTests

    <Fact>
    Public Sub GetDataReadsEachFieldKindAndNamesWhatItCannotRead()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1("[General]", "DSN=SampleAccounts", "CompanyName=Corner Store")
                       Dim GetData = Function(Code As String, Location As String, Multi As Boolean, Field As String) CStr(CallForm(Form, "GetData", Code, Location, Multi, Field, 7))
                       Assert.Equal("Corner Store", GetData("APPLE", "", False, "SYSTEM.COMPANYNAME"))
                       Assert.Equal("Claw hammer 450g", GetData("HAMMER", "", False, "PRODUCT_MASTER.description"))
                       Assert.Equal("Yellow", GetData("BANANA", "", False, "PRODUCTEXTENSION.COLOUR"))
                       Assert.Equal("Silver", GetData("LADDER", "NTH", True, "PRODUCTEXTENSION.COLOUR"))
                       Assert.Equal("", GetData("HAMMER", "NTH", True, "PRODUCTEXTENSION.COLOUR"))
                       Assert.Equal("93000017", GetData("CARROT", "NTH", True, "ALTERNATE_PRODUCT_CODES.MASTERBARCODE"))
                       Assert.Equal("", GetData("SAW", "", False, "ALTERNATE_PRODUCT_CODES.MASTERBARCODE"))
                       Assert.Equal("SUP-APL", GetData("APPLE", "", False, "PRODUCT_CUSTOMFIELDS.XT1"))
                       Assert.Equal("Keep cool", GetData("APPLE", "", False, "PRODUCT_CUSTOMFIELDS.XT2"))
                       Assert.Equal("SUP-DRL", GetData("DRILL", "NTH", True, "PRODUCT_CUSTOMFIELDS.XT1"))
                       Assert.Equal("Invalid System Field", GetData("APPLE", "", False, "SYSTEM.DATE"))
                       Assert.Equal("Invalid TableName in element 7", GetData("APPLE", "", False, "STOCK.QTY"))
                       Assert.Equal("Invalid TableName in element 7", GetData("APPLE", "", False, "NODOT"))
                       Assert.Empty(Messages.Where(Function(m) m.StartsWith("Exception")))
                       Form.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub PriceTakesThePriceCodeAddsTaxWhenAskedAndCodeZeroHidesIt()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1("[General]", "DSN=SampleAccounts")
                       Dim Price = Function() CStr(CallForm(Form, "GetData", "PLIERS", "", False, "SYSTEM.PRICE", 1))
                       Form.PriceCodeTextBox.Text = "2"
                       Assert.EndsWith("13.50", Price())
                       Form.UseTaxCheckBox.Checked = True
                       Form.TaxTextBox.Text = "10"
                       Assert.EndsWith("14.85", Price())
                       Form.PriceCodeTextBox.Text = "0"
                       Assert.Equal("", Price())
                       ' A price code with no price column prints no price, not 0.00.
                       Form.PriceCodeTextBox.Text = "7"
                       Assert.Equal("", Price())
                       Form.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub EanBarcodeEncodesThirteenEightAndTwelveDigits()
        OnUiThread(Sub()
                       Dim Form As New Form1
                       ' Digits 3 to 7 of an EAN-13 take the character set that its first digit picks.
                       Assert.Equal("9l=DD:D:cNNNNOWr", Form.EANBarcode("9300000000019"))
                       Assert.Equal("5l:EF=>IcTUVWNNr", Form.EANBarcode("5012345678900"))
                       Assert.Equal("lC=::cNNOUr", Form.EANBarcode("93000017"))
                       Assert.Equal("l:=@:::cPWORSPr", Form.EANBarcode("036000291452"))
                       Assert.Equal("Invalid", Form.EANBarcode("12345"))
                       Form.Dispose()
                   End Sub)
    End Sub

    <Fact>
    Public Sub Code128BarcodeAddsItsCheckCharacter()
        OnUiThread(Sub()
                       Dim Form As New Form1
                       Assert.Equal(Chr(154) & "AB" & Chr(156), Form.Code128Barcode("A"))
                       ' 104 + 33 + 2*48 + 3*48 + 4*44 + 5*37 = 738, and 738 Mod 103 = 17, shown as "1".
                       Assert.Equal(Chr(154) & "APPLE1" & Chr(156), Form.Code128Barcode("APPLE"))
                       ' A check value above 94 moves up by 50: "~" gives 95.
                       Assert.Equal(Chr(154) & "~" & Chr(145) & Chr(156), Form.Code128Barcode("~"))
                       ' A control character counts as a space of value 0.
                       Assert.Equal(Chr(154) & "A " & "B" & Chr(156), Form.Code128Barcode("A" & vbTab))
                       Form.Dispose()
                   End Sub)
    End Sub

    <Fact>
    Public Sub EanCheckDigitServesTwelveElevenSevenAndSixDigitsOnly()
        OnUiThread(Sub()
                       Dim Form As New Form1
                       Dim CheckDigit = Function(Code As String) CInt(CallForm(Form, "EANCheckDigit", Code))
                       Assert.Equal(9, CheckDigit("930000000001"))
                       Assert.Equal(2, CheckDigit("03600029145"))
                       Assert.Equal(5, CheckDigit("5000042"))
                       Assert.Equal(5, CheckDigit("123456"))
                       Assert.Equal(1010, CheckDigit("1234567890"))
                       Assert.Equal(999, CheckDigit("12A4567"))
                       Form.Dispose()
                   End Sub)
    End Sub

End Class
