Public Class EanBarcodeSeriesTests

    <Fact>
    Public Sub ResultsListTheCodesWithCheckDigitsAndSaveTheNextNumber()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1()
                       Form.EBS_Flag_Numbers_Box.Text = "50"
                       Form.EBS_Product_Number_text.Text = "00042"
                       Form.EBS_Product_Numbers_Box.Text = "3"
                       ClickOn(Form.EBS_Results_Button)
                       Assert.Equal("50000425" & vbNewLine & "50000432" & vbNewLine & "50000449" & vbNewLine,
                                    Form.EBS_Results_Box.Text.Replace(vbLf, vbNewLine).Replace(vbCr & vbNewLine, vbNewLine))
                       Assert.Equal("00045", Form.EBS_Product_Number_text.Text)
                       Assert.Contains("EBS_FirstProduct=45", IniText())
                       Assert.Contains("EBS_FlagNumbers=50", IniText())
                       ' A prefix with a leading zero keeps it, in the code and in the settings.
                       Form.EBS_Flag_Numbers_Box.Text = "03"
                       Form.EBS_Product_Numbers_Box.Text = "1"
                       ClickOn(Form.EBS_Results_Button)
                       Assert.Equal("03000458", Form.EBS_Results_Box.Text.Trim)
                       Assert.Contains("EBS_FlagNumbers=03", IniText())
                       Form.Close()
                   End Sub)
    End Sub

End Class
