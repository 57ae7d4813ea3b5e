' Turns product codes into text for barcode fonts, looks up custom fields, and batch-prints labels
' from ODBC queries on product transactions or on stock on hand. Each print button builds a SQL
' string from the form's check boxes and radio buttons and fills a DataSet. Every returned row
' goes to Print_Continuous_label with a quantity, then EvaluationModeHandler counts one step. The
' preview zoom handlers share ManualZoom so a drag on the track bar and the control's auto zoom
' don't fight. The font handlers check the Windows Fonts folder and open the shipped font files
' from the program folder when a font is absent.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Data.Odbc
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads one field from an admin table row matched by product code, and by location when
    ''' UseMultiLocation is set. On any exception the message goes to ExceptionMessage and the
    ''' result stays an empty string. ElementNo is not used.
    ''' </summary>
    Private Function GetCustomDataField(ByVal TableName As String, ByVal FieldNameNumber As String, ByVal ProductCode As String, ByVal Location As String, ByVal UseMultiLocation As Boolean, ByVal ElementNo As Integer) As String
        'Warning!!! Only Works for Letter Elements at the Moment

        'field names t0 - t99, t100-t199, t200, 210, 220, 230, 240, 250, 311-318, contains 20 elements
        'see p131
        'index value is for array, where element one has a value of 0
        'therefore always subtract one from base 1 element numbers

        Dim ret As String = ""
        Dim MyString As String = "dsn=" & DSN
        Dim myOdbcConnection As New OdbcConnection(MyString)
        ' IndexValue is the last character of FieldNameNumber converted to an integer, and
        ' FieldName drops the first character, so "t25" gives IndexValue 5 and FieldName "25".
        Dim IndexValue As Integer = FieldNameNumber.Substring(FieldNameNumber.Length - 1, 1)
        Dim FieldName As String = FieldNameNumber.Substring(1, FieldNameNumber.Length() - 1)


        Dim mySQLString As String
        ' ODBC placeholders are positional, so the parameters below must be added in the same
        ' order as the question marks: Code first, then Location.
        If UseMultiLocation Then
            mySQLString = "Select " + FieldName + " from admin." + TableName + " where Code = ? and Location = ? and fldno = " & IndexValue
        Else
            mySQLString = "Select " + FieldName + " from admin." + TableName + " where Code = ? and fldno = " & IndexValue
        End If
        Dim myOdbcCommand As New OdbcCommand(mySQLString, myOdbcConnection)
        myOdbcCommand.Parameters.AddWithValue("@Code", ProductCode)
        If UseMultiLocation Then
            myOdbcCommand.Parameters.AddWithValue("@Location", Location)
        End If
        Dim myOdbcDataAdapter As New OdbcDataAdapter(myOdbcCommand)
        Dim ds As New DataSet
        Dim row As DataRow


        Try

            ' Fill opens the connection itself if it is closed, so no explicit Open is needed
            ' before it.
            myOdbcDataAdapter.Fill(ds, "Dataset1")
            myOdbcConnection.Close()
            myOdbcConnection.Dispose()

            ' If several rows match, the value from the last row wins; with no rows the result
            ' stays empty.
            For Each row In ds.Tables(0).Rows
                ret = row(FieldName)
            Next row


        Catch ex As Exception
            ExceptionMessage = ex.Message
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Builds the character string for an EAN font from a 13, 12 or 8 character code; any other
    ''' length returns "Invalid". The digit characters are shifted by fixed offsets and wrapped with
    ''' the marker letters "l", "c" and "r".
    ''' </summary>
    Public Function EANBarcode(ByVal BC As String) As String
        'pass ean code
        'add prefix, return with suffix

        Dim Ob As String

        Dim x As String
        ' Offset table read in blocks of five, one block per leading digit; index 0 is never set
        ' or read.
        Dim z(50) As Integer
        z(1) = 10 : z(2) = 10 : z(3) = 10 : z(4) = 10 : z(5) = 10 : z(6) = 10 : z(7) = 20 : z(8) = 10 : z(9) = 20 : z(10) = 20
        z(11) = 10 : z(12) = 20 : z(13) = 20 : z(14) = 10 : z(15) = 20 : z(16) = 10 : z(17) = 20 : z(18) = 20 : z(19) = 20 : z(20) = 10
        z(21) = 20 : z(22) = 10 : z(23) = 10 : z(24) = 20 : z(25) = 20 : z(26) = 20 : z(27) = 20 : z(28) = 10 : z(29) = 10 : z(30) = 20
        z(31) = 20 : z(32) = 20 : z(33) = 20 : z(34) = 10 : z(35) = 10 : z(36) = 20 : z(37) = 10 : z(38) = 20 : z(39) = 10 : z(40) = 20
        z(41) = 20 : z(42) = 10 : z(43) = 20 : z(44) = 20 : z(45) = 10 : z(46) = 20 : z(47) = 20 : z(48) = 10 : z(49) = 20 : z(50) = 10
        ' The first digit picks which block of z shifts digits 3 to 7, e.g. a leading "4" uses
        ' z(21) to z(25). A non-digit gives 0 here, so the first block is used.
        x = Val(Strings.Left(BC, 1))
        Select Case Len(BC)
            Case 13
                ' Digit 2 always gets +10 and digits 8 to 13 get +30, whatever the first digit is.
                Ob = Strings.Left(BC, 1) & "l" & Chr(Asc(Mid$(BC, 2, 1)) + 10) & Chr(Asc(Mid$(BC, 3, 1)) + z(x * 5 + 1)) & Chr(Asc(Mid$(BC, 4, 1)) + z(x * 5 + 2)) & Chr(Asc(Mid$(BC, 5, 1)) + z(x * 5 + 3)) & Chr(Asc(Mid$(BC, 6, 1)) + z(x * 5 + 4)) & Chr(Asc(Mid$(BC, 7, 1)) + z(x * 5 + 5)) & "c" & Chr(Asc(Mid$(BC, 8, 1)) + 30) & Chr(Asc(Mid$(BC, 9, 1)) + 30) & Chr(Asc(Mid$(BC, 10, 1)) + 30) & Chr(Asc(Mid$(BC, 11, 1)) + 30) & Chr(Asc(Mid$(BC, 12, 1)) + 30) & Chr(Asc(Mid$(BC, 13, 1)) + 30) & "r"
            Case 8
                ' For 8 and 12 characters each left-half digit gets +10 and each right-half digit
                ' +30, with no table lookup.
                Ob = "l" & Chr(Asc(Mid$(BC, 1, 1)) + 10) & Chr(Asc(Mid$(BC, 2, 1)) + 10) & Chr(Asc(Mid$(BC, 3, 1)) + 10) & Chr(Asc(Mid$(BC, 4, 1)) + 10) & "c" & Chr(Asc(Mid$(BC, 5, 1)) + 30) & Chr(Asc(Mid$(BC, 6, 1)) + 30) & Chr(Asc(Mid$(BC, 7, 1)) + 30) & Chr(Asc(Mid$(BC, 8, 1)) + 30) & "r"
            Case 12
                Ob = "l" & Chr(Asc(Mid$(BC, 1, 1)) + 10) & Chr(Asc(Mid$(BC, 2, 1)) + 10) & Chr(Asc(Mid$(BC, 3, 1)) + 10) & Chr(Asc(Mid$(BC, 4, 1)) + 10) & Chr(Asc(Mid$(BC, 5, 1)) + 10) & Chr(Asc(Mid$(BC, 6, 1)) + 10) & "c" & Chr(Asc(Mid$(BC, 7, 1)) + 30) & Chr(Asc(Mid$(BC, 8, 1)) + 30) & Chr(Asc(Mid$(BC, 9, 1)) + 30) & Chr(Asc(Mid$(BC, 10, 1)) + 30) & Chr(Asc(Mid$(BC, 11, 1)) + 30) & Chr(Asc(Mid$(BC, 12, 1)) + 30) & "r"
            Case Else
                Ob = "Invalid"
        End Select
        EANBarcode = Ob

    End Function
    ''' <summary>
    ''' Returns the input wrapped by Chr(154) and Chr(156), with a check character before the
    ''' closing one.
    ''' </summary>
    Public Function Code128Barcode(ByVal ein)
        'pass plain text
        'return formatted barcode with check digit character

        Dim I As Integer, C As Integer, T As Integer, X As String, N As Long
        Dim CS As Integer
        X = ""
        ' The checksum sum starts at 104, and each character value is weighted by its 1-based
        ' position.
        N = 104

        For I = 1 To Len(ein)
            T = Asc(Mid(ein, I, 1))
            C = T
            ' Characters 33 to 126 count as value minus 32, and characters above 126 (other than
            ' 128) as value minus 50. Character 128 counts as 0, and anything else, such as a
            ' space or control character, counts as 0 and is written as a space.
            If T = 128 Then
                C = 0
            ElseIf (T >= 33) And (T <= 126) Then
                C = T - 32
            ElseIf (T > 126) And (T <> 128) Then
                C = T - 50
            Else
                C = 0
                T = 32
            End If
            N = N + (C * I)
            X = X + Chr(T)
        Next I

        ' Maps the remainder back to a character the same way the input was mapped. For "A": N =
        ' 104 + 33 = 137, 137 Mod 103 = 34, 34 + 32 = 66, so the check character is "B". A
        ' remainder of 0 becomes Chr(128).
        CS = N Mod 103
        If CS = 0 Then
            CS = 128
        ElseIf CS <= 94 Then
            CS = CS + 32
        Else
            CS = CS + 50
        End If
        Code128Barcode = Chr(154) + X + Chr(CS) + Chr(156)
    End Function

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' A value of 0 is skipped so the zoom never goes to zero; a value of 15 gives a zoom of
        ' 1.5.
        If TrackBar1.Value > 0 Then
            PrintPreviewControl1.Zoom = TrackBar1.Value / 10
        End If

    End Sub

    Private Sub PrintPreviewControl1_Resize(sender As Object, e As EventArgs) Handles PrintPreviewControl1.Resize

        ' Skipped while the user holds the track bar, so a resize does not move the slider
        ' mid-drag. Otherwise auto zoom is switched back on and the slider follows it.
        If ManualZoom = False Then
            Dim Ztemp As Integer
            PrintPreviewControl1.AutoZoom = True
            ' Scaled by 10 to match the track bar, and clamped to its Maximum so setting Value
            ' does not throw.
            Ztemp = PrintPreviewControl1.Zoom * 10
            If Ztemp > TrackBar1.Maximum Then Ztemp = TrackBar1.Maximum
            TrackBar1.Value = Ztemp
        End If

    End Sub

    Private Sub ShowBordersCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ShowBordersCheckBox.CheckedChanged

        ShowBorders = ShowBordersCheckBox.Checked

    End Sub

    Private Sub PT_PrintButton_Click(sender As Object, e As EventArgs) Handles PT_PrintButton.Click
        'do the PT print options
        PT_Print()
        ' A weight of 1 per print run, so the evaluation limit of 2 is reached on the second run.
        EvaluationModeHandler(1)
    End Sub

    ''' <summary>
    ''' Prints labels for product transactions that match the filters on the transactions tab. The
    ''' quantity per product comes from the chosen radio button.
    ''' </summary>
    Private Sub PT_Print()
        Dim MyString As String = "dsn=" & DSN
        Dim myOdbcConnection As New OdbcConnection(MyString)
        Dim mySQLString As String = ""
        Dim mySQLString01 As String = ""
        Dim mySQLString02 As String = ""
        Dim LabelQuantity As Integer = 0

        mySQLString01 = "SELECT admin.product_transactions.code, refer, trandate, trantype, qty, PurchConv FROM admin.product_transactions "
        mySQLString02 = "LEFT JOIN admin.alternate_product_codes ON admin.product_transactions.code = admin.alternate_product_codes.code "

        ' "1=1" lets every later filter be added with a leading AND. If ScreenLoaded is False no
        ' filter is added at all.
        mySQLString = mySQLString01 & mySQLString02 & " WHERE 1=1 "

        If ScreenLoaded = True Then

            If PT_UseDateCheckBox.Checked = True Then
                ' Values typed by the user are put inline with single quotes doubled, not passed
                ' as parameters.
                mySQLString = mySQLString & "And trandate = '" & PT_DateTimePicker.Value.ToString("yyyy-MM-dd") & "'"
            End If

            If PT_UseReferenceCheckBox.Checked = True Then
                mySQLString = mySQLString & "AND trim(refer) = '" & Replace(PT_ReferenceTextBox.Text, "'", "''") & "'"
            End If

            If PT_UseBarcodeCheckBox.Checked = True Then
                mySQLString = mySQLString & "AND masterbarcode LIKE '" & Replace(PT_BarcodeMaskTextBox.Text, "'", "''") & "%'"
            End If

            If AllowBlankBarcodes = False Then
                mySQLString = mySQLString & " AND len(masterbarcode) > 0 "
            End If

            If UseMultiLocationCheckBox.Checked = True Then
                mySQLString = mySQLString & " AND location = '" & Replace(DefaultLocation, "'", "''") & "'"
            Else
                ' Without multi-location, only rows whose Location is three spaces are matched.
                mySQLString = mySQLString & " AND Location = '   '"
            End If

            ' "(1=2" starts an OR group of transaction types, so with no type box ticked the group
            ' is false and no rows come back.
            mySQLString = mySQLString & " AND (1=2"
            If PT_IncludeProdRecptsCheckBox.Checked = True Then
                mySQLString = mySQLString & " OR trantype = 5"
            End If
            If PT_IncludeSuppInvCheckBox.Checked = True Then
                mySQLString = mySQLString & " OR trantype = 15"
            End If
            If PT_IncludeGRNCheckBox.Checked = True Then
                mySQLString = mySQLString & " OR trantype = 17"
            End If
            If PT_IncludeCustInvCheckBox.Checked = True Then
                mySQLString = mySQLString & " OR trantype = 1"
            End If
            mySQLString = mySQLString & ")"

        End If

        If DebugMode >= 2 Then MsgBox(mySQLString, vbInformation, " PT SQLString")

        Dim myOdbcCommand As New OdbcCommand(mySQLString, myOdbcConnection)
        Dim myOdbcDataAdapter As New OdbcDataAdapter(myOdbcCommand)
        Dim ds As New DataSet
        Dim row As DataRow

        ' Fill opens and closes the connection itself, so the later Close only releases it.
        myOdbcDataAdapter.Fill(ds, "Dataset1")

        'need to see if the file is empty first!
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Nothing labels print")
        Else

            For Each row In ds.Tables(0).Rows
                PT_ProductCode = row("code")
                ' The three radio buttons are tested in turn. If none is checked, LabelQuantity
                ' keeps its value from the previous row, or 0 on the first row.
                If PT_FixedQtyRadioButton.Checked = True Then LabelQuantity = PT_FixedQtyTextBox.Text
                If PT_TransQtyRadioButton.Checked = True Then LabelQuantity = row("qty")
                ' The division gives a Double that is rounded on assignment to Integer: qty 24
                ' with PurchConv 12 gives 2 labels, and 30 with 12 gives 2 (2.5 rounds to even).
                If PT_TransQtyNoPurchConvRadioButton.Checked = True Then LabelQuantity = row("qty") / row("PurchConv")

                Print_Continuous_label(PT_ProductCode, LabelQuantity)
            Next row
            myOdbcConnection.Close()
            myOdbcConnection.Dispose()
        End If
    End Sub

    Private Sub SOH_PrintButton_Click(sender As Object, e As EventArgs) Handles SOH_PrintButton.Click
        'do the SOH print options
        SOH_Print()
        EvaluationModeHandler(1)
    End Sub

    ''' <summary>
    ''' Prints labels for active products from product_master, filtered by group, bin location, code
    ''' range, barcode mask and location.
    ''' </summary>
    Private Sub SOH_Print()
        Dim MyString As String = "dsn=" & DSN
        Dim myOdbcConnection As New OdbcConnection(MyString)

        Dim mySQLString As String = ""
        Dim mySQLString01 As String = ""
        Dim mySQLString02 As String = ""

        If ScreenLoaded = True Then
            mySQLString01 = "Select admin.product_master.code, description, qtyinstock From admin.product_master "
            mySQLString02 = "LEFT JOIN admin.alternate_product_codes ON admin.product_master.code = admin.alternate_product_codes.code "

            ' Only products with inactive = 0 are used, and the other filters are added as AND
            ' terms after that.
            mySQLString = mySQLString01 & mySQLString02 & " WHERE inactive = 0 "

            If SOH_UseGroupCheckBox.Checked = True Then
                mySQLString = "" & mySQLString & "And productgroup >= '" & Replace(CStr(SOH_FirstGroupComboBox.SelectedValue), "'", "''") & "' " & _
                    "AND productgroup <= '" & Replace(CStr(SOH_LastGroupComboBox.SelectedValue), "'", "''") & "'"
            End If

            If SOH_UseBinLocCheckBox.Checked = True Then
                mySQLString = mySQLString & "AND binloc >= '" & Replace(SOH_FirstBinLocTextBox.Text, "'", "''") & "' " & _
                    "AND binloc <= '" & Replace(SOH_LastBinLocTextBox.Text, "'", "''") & "'"
            End If

            If SOH_UseProdCodesCheckBox.Checked = True Then
                mySQLString = "" & mySQLString & "AND admin.product_master.code >= '" & Replace(CStr(SOH_FirstProdCodeComboBox.SelectedValue), "'", "''") & "' " & _
                    "AND admin.product_master.code <= '" & Replace(CStr(SOH_LastProdCodeComboBox.SelectedValue), "'", "''") & "'"
            End If

            If SOH_UseBarcodeMaskCheckBox.Checked = True Then
                mySQLString = mySQLString & "AND masterbarcode LIKE '" & Replace(SOH_BarcodeMaskTextBox.Text, "'", "''") & "%'"
            End If

            If AllowBlankBarcodes = False Then
                mySQLString = mySQLString & " AND len(masterbarcode) > 0 "
            End If

            If UseMultiLocationCheckBox.Checked = True Then
                mySQLString = mySQLString & " AND location = '" & Replace(DefaultLocation, "'", "''") & "'"
            Else
                mySQLString = mySQLString & " AND Location = '   '"
            End If

            ' In both the one-label and the quantity-in-stock modes, products with no stock are
            ' left out of the query.
            If SOH_OneLabelRadioButton.Checked Or SOH_QtyInStkRadioButton.Checked Then mySQLString = mySQLString & " AND qtyinstock > 0 "

        End If

        'use this for testing
        If DebugMode >= 2 Then MsgBox(mySQLString, vbInformation, "SOH SQLString")


        ' Starts at 1 and is only replaced in quantity-in-stock mode, so other modes print one
        ' label per product.
        Dim LabelQuantity As Integer = 1

        Dim myOdbcCommand As New OdbcCommand(mySQLString, myOdbcConnection)
        Dim myOdbcDataAdapter As New OdbcDataAdapter(myOdbcCommand)
        Dim ds As New DataSet
        Dim row As DataRow


        myOdbcDataAdapter.Fill(ds, "Dataset1")

        For Each row In ds.Tables(0).Rows
            Current_ProductCode = row("code")

            If SOH_QtyInStkRadioButton.Checked = True Then LabelQuantity = row("qtyinstock")

            Print_Continuous_label(Current_ProductCode, LabelQuantity)
        Next row
        myOdbcConnection.Close()
        myOdbcConnection.Dispose()


    End Sub

    ''' <summary>
    ''' With DebugMode above 0 this only shows what would be printed, and ProcessLabel is not
    ''' called. PrintMode is set to NormalPrint either way.
    ''' </summary>
    Private Sub Print_Continuous_label(ProductCode As String, LabelQuantity As Integer)

        'now in landscape mode
        PrintMode = PrintModeType.NormalPrint
        If DebugMode > 0 Then
            MsgBox("Label for:" & ProductCode.Trim & ". Qty:" & LabelQuantity.ToString, MsgBoxStyle.Information, "Printing Debug Message")
        Else
            ProcessLabel(ProductCode, LabelQuantity)
        End If

    End Sub


    ''' <summary>
    ''' Returns the check digit (0 to 9) for a 6, 7, 11 or 12 digit code. It returns 999 if the code
    ''' is not all digits, and 1000 plus the length for any other length.
    ''' </summary>
    Private Function EANCheckDigit(ByVal code As String) As Integer
        Dim C1, C2, C3, C4, L As Integer
        Dim Cd As String
        Dim D1 As Long
        Dim Test1, Test2 As String
        Dim ValueCheck As Boolean = False

        ' A "1" is put in front so leading zeros survive the Val and Str round trip. The strings
        ' only match when every character is a digit: "0123" gives 10123 both ways, while "12a"
        ' gives 112 against "112a".
        Cd = "1" & code
        Try
            D1 = Val(Cd)
            Test1 = LTrim(Str(D1))
            Test2 = Cd
            If Test1 = Test2 Then
                ValueCheck = True
            Else
                ValueCheck = False
            End If
        Catch ex As Exception
            ValueCheck = False
        End Try

        If ValueCheck = True Then

            ' Lengths 11 and 7 get a leading "0" so the digit count is even; lengths 12 and 6 are
            ' already even. With an even count the step -2 loop always ends at L = 2, and Mid
            ' never reads position 0.
            Select Case Len(code)
                Case 12
                    C1 = 0
                    C2 = 0
                    ' C1 sums the rightmost digit and every second digit to its left, and C2 sums
                    ' the rest. C1 is weighted by 3 below.
                    For L = Len(code) To 1 Step -2
                        C1 = C1 + Val(Mid$(code, L, 1))
                        C2 = C2 + Val(Mid$(code, L - 1, 1))
                    Next L
                    ' For "400638133393", C1 = 23 and C2 = 20, so C3 = 89 and C4 = (10 - 9) Mod 10
                    ' = 1. The outer Mod turns a result of 10 into 0.
                    C3 = 3 * C1 + C2
                    'with the Mod 10 a Zero goes on the end, not the front
                    C4 = (10 - (C3 Mod 10)) Mod 10
                    EANCheckDigit = C4  'turn on ean code with Zero
                Case 11
                    Cd = "0" & code
                    C1 = 0
                    C2 = 0
                    For L = Len(Cd) To 1 Step -2
                        C1 = C1 + Val(Mid$(Cd, L, 1))
                        C2 = C2 + Val(Mid$(Cd, L - 1, 1))
                    Next L
                    C3 = 3 * C1 + C2
                    C4 = (10 - (C3 Mod 10)) Mod 10
                    EANCheckDigit = C4  'turn on ean code with Zero
                Case 7
                    Cd = "0" & code
                    C1 = 0
                    C2 = 0
                    For L = Len(Cd) To 1 Step -2
                        C1 = C1 + Val(Mid$(Cd, L, 1))
                        C2 = C2 + Val(Mid$(Cd, L - 1, 1))
                    Next L
                    C3 = 3 * C1 + C2
                    C4 = (10 - (C3 Mod 10)) Mod 10
                    EANCheckDigit = C4  'turn on ean code with zero
                Case 6
                    C1 = 0
                    C2 = 0
                    For L = Len(code) To 1 Step -2
                        C1 = C1 + Val(Mid$(code, L, 1))
                        C2 = C2 + Val(Mid$(code, L - 1, 1))
                    Next L
                    C3 = 3 * C1 + C2
                    C4 = (10 - (C3 Mod 10)) Mod 10
                    EANCheckDigit = C4  'turn on ean code with zero
                Case Else
                    ' The length is encoded in the error value, e.g. 1005 for a 5 digit code and
                    ' 1000 for an empty one.
                    EANCheckDigit = 1000 + Len(code)
            End Select
        Else
            EANCheckDigit = 999
        End If

        Return EANCheckDigit

    End Function

    Private Sub TrackBar1_MouseDown(sender As Object, e As MouseEventArgs) Handles TrackBar1.MouseDown
        ' Set while the mouse is down on the track bar, so PrintPreviewControl1_Resize leaves the
        ' slider alone.
        ManualZoom = True
    End Sub

    Private Sub TrackBar1_MouseUp(sender As Object, e As MouseEventArgs) Handles TrackBar1.MouseUp
        ManualZoom = False
    End Sub

    Private Sub SP_LabelQuantityTextBox_MouseClick(sender As Object, e As MouseEventArgs) Handles SP_LabelQuantityTextBox.MouseClick
        ' The whole text is selected only when nothing is selected yet, so a click-and-drag
        ' selection is kept.
        If SP_LabelQuantityTextBox.SelectionLength = 0 Then SP_LabelQuantityTextBox.SelectAll()
    End Sub

    ''' <summary>
    ''' Loads both font files from the program folder into a private collection to build fonts, then
    ''' disposes them. After that it updates the button and label from the Windows Fonts folder and
    ''' calls InstallFonts for any font still missing.
    ''' </summary>
    Private Sub InstallFontsButton_Click(sender As Object, e As EventArgs) Handles InstallFontsButton.Click

        '   clearly the copies to the windir\fonts folder are not working.
        Dim BarcodeFontCollection As System.Drawing.Text.PrivateFontCollection = New System.Drawing.Text.PrivateFontCollection()
        ' Font files are loaded from the program's folder, where they ship.
        BarcodeFontCollection.AddFontFile(Application.StartupPath & "\" & FontNameEAN13)
        ' Families(0) is read after each AddFontFile, so both Font objects are built from the
        ' first family in the collection.
        Dim EANFont As System.Drawing.Font = New System.Drawing.Font(BarcodeFontCollection.Families(0), 12)
        BarcodeFontCollection.AddFontFile(Application.StartupPath & "\" & FontNameEAN128)
        Dim Code128Font As System.Drawing.Font = New System.Drawing.Font(BarcodeFontCollection.Families(0), 12)
        EANFont.Dispose()
        Code128Font.Dispose()
        BarcodeFontCollection.Dispose()

        If IsFontInstalled(FontNameEAN13) And IsFontInstalled(FontNameEAN128) Then
            InstallFontsButton.Enabled = False
            FontStatusLabel.Text = "All Fonts Installed OK"
        Else
            InstallFontsButton.Enabled = True
            FontStatusLabel.Text = "Not All Fonts Installed"
        End If
        ' InstallFonts runs after the label update, so the label shows the state from before any
        ' install takes place.
        InstallFonts()

    End Sub

    ''' <summary>
    ''' Only checks that a file with this exact name exists in the Fonts folder under the windir
    ''' environment variable; registration is not checked.
    ''' </summary>
    Private Function IsFontInstalled(ByVal FontName) As Boolean

        Dim WinDir As String = System.Environment.GetEnvironmentVariable("windir")
        'Does font exist?
        Return My.Computer.FileSystem.FileExists(WinDir + "\Fonts\" + FontName)
    End Function

    Private Sub UpdateFontStatusLabel()
        Dim EAN13status As Boolean = IsFontInstalled(FontNameEAN13)
        Dim EAN128status As Boolean = IsFontInstalled(FontNameEAN128)

        If EAN13status And EAN128status Then
            FontStatusLabel.Text = "All Fonts Installed OK"
            InstallFontsButton.Enabled = False
        Else
            FontStatusLabel.Text = "Not All Fonts Installed"
            InstallFontsButton.Enabled = True
        End If
        ' Builds the tooltip from both missing-font messages joined with no separator, and it is
        ' empty when both fonts exist.
        Dim MS As String = ""
        If EAN13status = False Then MS = MS & "Missing Font: " & FontNameEAN13
        If EAN128status = False Then MS = MS & "Missing Font: " & FontNameEAN128
        ToolTip1.SetToolTip(InstallFontsButton, MS)

    End Sub

    Private Sub InstallFonts()
        ' Process.Start opens the font file with its associated program and does not wait for it
        ' to close.
        If IsFontInstalled(FontNameEAN13) = False Then Process.Start(Application.StartupPath & "\" & FontNameEAN13)
        If IsFontInstalled(FontNameEAN128) = False Then Process.Start(Application.StartupPath & "\" & FontNameEAN128)
        ' This check runs right after the launches, so it asks for a restart whenever either file
        ' is not yet in the Fonts folder.
        If (IsFontInstalled(FontNameEAN13) = False Or IsFontInstalled(FontNameEAN128) = False) Then MsgBox("Please Quit and Restart Program After Installing Fonts.")
    End Sub

    Private Sub PT_FixedQtyTextBox_MouseClick(sender As Object, e As MouseEventArgs) Handles PT_FixedQtyTextBox.MouseClick
        If PT_FixedQtyTextBox.SelectionLength = 0 Then PT_FixedQtyTextBox.SelectAll()
    End Sub

    Private Sub SP_RowQuantityTextBox_MouseClick(sender As Object, e As MouseEventArgs) Handles SP_RowQuantityTextBox.MouseClick
        If SP_RowQuantityTextBox.SelectionLength = 0 Then SP_RowQuantityTextBox.SelectAll()
    End Sub
    Private Sub EvaluationModeHandler(ByVal EventWeight As Double)
        ' A Static local keeps its value between calls for the life of this form, so progress adds
        ' up across print runs within one session.
        Static Progress As Double = 0
        ' Registered copies never count progress or close the form.
        If Not Registration.IsRegistered Then
            'Evaluation mode is Active.

            'Keep track of user functions used.
            Progress += EventWeight

            'Eval mode timeout.
            If Progress >= 2 Then
                ' Reached when the running total reaches 2: with a weight of 1, the first print
                ' leaves 1 and the second gives 2. The form then shows the message and closes.
                Dim TimeOutMessage As String
                TimeOutMessage = "The number of evaluation steps has been exceeded for this session." & vbCrLf & vbCrLf
                TimeOutMessage = TimeOutMessage & "FastCode for Attache BI will now close."

                'Notify the user of the eval timeout.
                MsgBox(TimeOutMessage, MsgBoxStyle.Exclamation, "FastCode for Attache BI - Evalution Mode")
                Me.Close()
            End If
        End If
    End Sub
End Class
