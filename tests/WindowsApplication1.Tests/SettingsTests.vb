''' <summary>
''' Each test opens Form1, edits controls, clicks a save button and reads the settings text back
''' through IniText to check the lines written. Most checks append Environment.NewLine so a whole
''' line must match, and each test closes its form at the end.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub FirstStartWritesEverySettingWithItsDefault()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1()
                       Dim Ini As String = IniText()
                       ' A first start with no settings must write every section header and
                       ' default. The trailing newline keeps TopMargin=4 from being matched by a
                       ' line such as TopMargin=40.
                       For Each Setting As String In {"[General]", "PriceCode=0", "OverrideDefaultPrinter=False", "TopMargin=4", "LeftMargin=4",
                                                      "CompanyName=My Company", "DSN=", "TaxRate=10", "AllowBlankBarcodes=False",
                                                      "[SingleProductLabel]", "SP_Quantity=1", "SP_RowQuantity=-1",
                                                      "[ProductTransactionLabels]", "PT_UseDate=True", "PT_IncludeGRN=True", "PT_FixedQty=1",
                                                      "[StockOnHandLabels]", "SOH_UseQtyInStock=True", "SOH_BarcodeMask=",
                                                      "[EANBarcodeSeries]", "EBS_FlagNumbers=20", "EBS_FirstProduct=0", "EBS_ProductRequired=20"}
                           Assert.Contains(Setting & Environment.NewLine, Ini)
                       Next
                       ' The version label must end with two spaces and the bitness, 32-bit or
                       ' 64-bit.
                       Assert.Matches("  (32|64)-bit$", Form.About_Version_Label.Text)
                       Form.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub LabelSetupSaveWritesWhatWasChanged()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1()
                       Form.PriceCodeTextBox.Text = "3"
                       Form.TopMarginTextBox.Text = "2.5"
                       Form.ShowPrinterDialogCheckBox.Checked = True
                       ClickOn(Form.LabelSetup_SaveButton)
                       Dim Ini As String = IniText()
                       Assert.Contains("PriceCode=3", Ini)
                       Assert.Contains("TopMargin=2.5", Ini)
                       Assert.Contains("ShowPrinterDialog=True", Ini)
                       ' CompanyName was not edited, so its default still being present shows that
                       ' this save leaves settings from other tabs in place.
                       Assert.Contains("CompanyName=My Company", Ini)
                       ' The save button is disabled once the changes are written.
                       Assert.False(Form.LabelSetup_SaveButton.Enabled)
                       Form.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub CompanyAndMiscSaveWriteTheirSettingsWithoutARestart()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1()
                       Form.CompanyNameTextBox.Text = "Corner Store"
                       Form.UseTaxCheckBox.Checked = True
                       Form.TaxTextBox.Text = "15"
                       ClickOn(Form.CompanySetup_SaveButton)
                       Form.Misc_AllowBlankBarcodesCheckBox.Checked = True
                       ClickOn(Form.Misc_SaveButton)
                       ' Both saves are made on the one open form; IsDisposed staying False shows
                       ' that neither save closed the program.
                       Assert.False(Form.IsDisposed)
                       Dim Ini As String = IniText()
                       For Each Setting As String In {"CompanyName=Corner Store", "UseTaxRate=True", "TaxRate=15", "AllowBlankBarcodes=True"}
                           Assert.Contains(Setting & Environment.NewLine, Ini)
                       Next
                       Form.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub LabelTabSavesKeepQuantitiesWithinTheLabel()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1("[General]", "LabelName=Shelf Sheet")
                       Form.SP_RowQuantityTextBox.Text = "12"
                       ' For Shelf Sheet the value is clamped as soon as Text is set, before any
                       ' save: 12 becomes 8.
                       Assert.Equal("8", Form.SP_RowQuantityTextBox.Text)
                       Form.SP_RowQuantityTextBox.Text = "3"
                       ClickOn(Form.SP_SaveButton)
                       Assert.Contains("SP_RowQuantity=3" & Environment.NewLine, IniText())
                       Form.SP_RowQuantityTextBox.Text = "8"
                       ClickOn(Form.SP_SaveButton)
                       ' Entering exactly 8, the clamp limit, is saved as -1, the same value the
                       ' first start writes as the default for SP_RowQuantity.
                       Assert.Contains("SP_RowQuantity=-1" & Environment.NewLine, IniText())
                       Form.SelectLabelComboBox.SelectedItem = "Continuous Tag"
                       Form.SP_LabelQuantityTextBox.Text = "x"
                       ' A non-numeric entry such as x is replaced at once by 1.
                       Assert.Equal("1", Form.SP_LabelQuantityTextBox.Text)
                       Form.SP_LabelQuantityTextBox.Text = "4"
                       ClickOn(Form.SP_SaveButton)
                       Form.PT_ReferenceTextBox.Text = "GRN100"
                       ClickOn(Form.PT_SaveButton)
                       Form.SOH_FirstBinLocTextBox.Text = "B01"
                       ClickOn(Form.SOH_SaveButton)
                       Dim Ini As String = IniText()
                       ' SOH_FrstBinCode is checked under this spelling because that is the key
                       ' the stock-on-hand save writes.
                       For Each Setting As String In {"SP_Quantity=4", "PT_Reference=GRN100", "SOH_FrstBinCode=B01"}
                           Assert.Contains(Setting & Environment.NewLine, Ini)
                       Next
                       Form.Close()
                   End Sub)
    End Sub

End Class
