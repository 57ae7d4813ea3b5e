Imports System.Data

''' <summary>Runs against the database stand-in that stubs/stubs.sh starts.</summary>
Public Class DatabaseTests

    Private Shared Function Displays(ByVal Box As ComboBox) As String
        Return String.Join(",", Box.Items.Cast(Of DataRowView).Select(Function(Row) CStr(Row("Display"))))
    End Function

    <Fact>
    Public Sub TestDsnShowsTheTickForAWorkingDsnAndTheErrorWhenTheServerIsDown()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1("[General]", "DSN=SampleAccounts")
                       ClickOn(Form.DSNTestButton)
                       Assert.Equal("DSN OK", Form.ToolTip1.GetToolTip(Form.ODBCConnectionResultPictureBox))
                       ' The tick is drawn, not left transparent by the image list's mask.
                       Assert.Equal(255, CInt(CType(Form.ODBCConnectionResultPictureBox.Image, System.Drawing.Bitmap).GetPixel(8, 8).A))
                       Form.Close()
                       Form = OpenForm1("[General]", "DSN=SampleAccountsOffline")
                       ClickOn(Form.DSNTestButton)
                       Dim Tip As String = Form.ToolTip1.GetToolTip(Form.ODBCConnectionResultPictureBox)
                       Assert.NotEqual("DSN OK", Tip)
                       Assert.NotEqual("", Tip)
                       Form.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub ProductListsHoldTheActiveProductsOfTheChosenLocation()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1("[General]", "DSN=SampleAccounts")
                       Assert.Equal("APPLE-Red apples 1kg,BANANA-Bananas 1kg,CARROT-Carrots 500g,HAMMER-Claw hammer 450g,PLIERS-Combination pliers,SAW-Hand saw 550mm",
                                    Displays(Form.SP_SelectProductComboBox))
                       Assert.Equal("FRUIT-Fruit and vegetables,TOOLS-Hand tools", Displays(Form.SOH_FirstGroupComboBox))
                       Assert.Equal("   -Head office,NTH-North store", Displays(Form.DefaultLocationComboBox))
                       Form.Close()
                       Form = OpenForm1("[General]", "DSN=SampleAccounts", "UseMultiLocation=True", "DefaultLocation=NTH")
                       Assert.Equal("DRILL-Cordless drill 18V,LADDER-Step ladder 3 tread", Displays(Form.SOH_LastProdCodeComboBox))
                       Form.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingAProductShowsItsBarcodeAndWarnsOfAWrongCheckDigit()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1("[General]", "DSN=SampleAccounts")
                       Form.SP_SelectProductComboBox.SelectedValue = "APPLE"
                       Assert.Equal("9300000000019", Form.LabelBarcode.Text)
                       Assert.False(Form.BarcodeChecker.Visible)
                       Form.SP_SelectProductComboBox.SelectedValue = "HAMMER"
                       Assert.Equal("9300000000053", Form.LabelBarcode.Text)
                       Assert.True(Form.BarcodeChecker.Visible)
                       Assert.Equal("Invalid Check Digit 3 Expected 7", Form.BarcodeChecker.Text)
                       Form.Close()
                   End Sub)
    End Sub

End Class
