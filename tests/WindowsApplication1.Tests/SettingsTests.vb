Public Class SettingsTests

    <Fact>
    Public Sub FirstStartWritesEverySettingWithItsDefault()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1()
                       Dim Ini As String = IniText()
                       For Each Setting As String In {"[General]", "PriceCode=0", "OverrideDefaultPrinter=False", "TopMargin=4", "LeftMargin=4",
                                                      "CompanyName=My Company", "DSN=", "TaxRate=10", "AllowBlankBarcodes=False",
                                                      "[SingleProductLabel]", "SP_Quantity=1", "SP_RowQuantity=-1",
                                                      "[ProductTransactionLabels]", "PT_UseDate=True", "PT_IncludeGRN=True", "PT_FixedQty=1",
                                                      "[StockOnHandLabels]", "SOH_UseQtyInStock=True", "SOH_BarcodeMask=",
                                                      "[EANBarcodeSeries]", "EBS_FlagNumbers=20", "EBS_FirstProduct=0", "EBS_ProductRequired=20"}
                           Assert.Contains(Setting & Environment.NewLine, Ini)
                       Next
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
                       Assert.Contains("CompanyName=My Company", Ini)
                       Assert.False(Form.LabelSetup_SaveButton.Enabled)
                       Form.Close()
                   End Sub)
    End Sub

End Class
