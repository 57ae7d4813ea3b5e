' Generates a run of EAN codes and checks the check digit of a single entered code. The results
' button joins a flag prefix to each product number, padded to five digits, and appends the check
' digit from EANCheckDigit. It then stores the next unused product number in the text box and in
' an ini file, so the next click carries on the series. CheckBarcodeNumber recomputes the check
' digit of an 8- or 13-digit BarcodeNumber1 and shows the BarcodeChecker label only when the last
' digit differs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub EBS_Results_Button_Click(ByVal sender As System.Object, e As EventArgs) Handles EBS_Results_Button.Click

        ' Kept as text, so a prefix entered as "050" keeps its leading zero.
        EBS_FlagNumbers1 = EBS_Flag_Numbers_Box.Text
        EBS_FirstProduct1 = EBS_Product_Number_text.Text
        Dim EBSline As String
        Dim EBSresults As String = ""
        Dim ISBNresult As String = ""
        Dim x As Integer

        ' The count box text is converted to an integer, and a count of 0 leaves the results box
        ' empty.
        For x = 1 To EBS_Product_Numbers_Box.Text
            EBS_FirstProductFirst = EBS_FirstProduct1.ToString
            EBS_FirstProduct = "00000" + EBS_FirstProductFirst
            ' Padding then taking the right five digits turns 42 into "00042", while 123456
            ' becomes "23456".
            EBS_firstProductRight = EBS_FirstProduct.Substring(EBS_FirstProduct.Length - 5, 5)
            ISBNresult = EANCheckDigit(EBS_FlagNumbers1 + EBS_firstProductRight)
            EBSline = EBS_FlagNumbers1 + EBS_firstProductRight + ISBNresult + vbNewLine
            EBSresults = EBSresults + EBSline
            EBS_FirstProduct1 = EBS_FirstProduct1 + 1
        Next

        EBS_Results_Box.Text = EBSresults

        ' The counter has already moved one past the last generated number, so the saved value
        ' starts the next batch.
        EBS_firstProductRight = "00000" + EBS_FirstProduct1.ToString
        EBS_Product_Number_text.Text = EBS_firstProductRight.Substring(EBS_firstProductRight.Length - 5, 5)

        ' The ini path is the executable path with its last four characters replaced by ".ini".
        Dim ini As New IniFile(Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) + ".ini")

        ini.WriteInteger("EANBarcodeSeries", "EBS_FirstProduct", EBS_FirstProduct1)
        ini.WriteInteger("EANBarcodeSeries", "EBS_ProductRequired", EBS_ProductRequired1)
        ini.WriteString("EANBarcodeSeries", "EBS_FlagNumbers", EBS_FlagNumbers1)

    End Sub


    Public Sub CheckBarcodeNumber()

        Dim testBarcodeNumber As String
        Dim BarcodeCheckDigit As String = ""
        Dim BarcodeCheckChar As String = ""

        BarcodeChecker.Visible = False

        If BarcodeNumber1.Length = 8 Then
            testBarcodeNumber = BarcodeNumber1.Substring(0, 7)
            BarcodeCheckChar = BarcodeNumber1(BarcodeNumber1.Length - 1)
            BarcodeCheckDigit = EANCheckDigit(testBarcodeNumber)
        End If

        If BarcodeNumber1.Length = 13 Then
            testBarcodeNumber = BarcodeNumber1.Substring(0, 12)
            BarcodeCheckChar = BarcodeNumber1(BarcodeNumber1.Length - 1)
            BarcodeCheckDigit = EANCheckDigit(testBarcodeNumber)
        End If

        ' For any length other than 8 or 13, the label stays hidden.
        If BarcodeCheckChar <> BarcodeCheckDigit And (BarcodeNumber1.Length = 8 Or BarcodeNumber1.Length = 13) Then
            BarcodeChecker.Visible = True
        End If

        ' The text is set on every call but is only seen when the label was made visible above.
        BarcodeChecker.Text = "Invalid Check Digit " + BarcodeCheckChar + " Expected " + BarcodeCheckDigit

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
