' Loads active products over ODBC into three product combo boxes, records the chosen codes, tests
' the DSN and prints or previews product labels. ProcessLabel sizes the paper from PrintMode and
' LabelType, then either prints or gives PrintDocument1 to the preview control. Both paths raise
' PrintPage, which lays labels out in a grid and calls Render_Label for each one. Render_Label
' draws every valid entry of LabelElements and gets field values from GetData, which splits a
' Table.Field name and passes it on to GetListPrice, GetDataField or a custom-field lookup. Shared
' form fields (PrintMode, Current_ProductCode, PreviousProductCode, ExceptionMessage) carry state
' between these steps, so PrintMode and the product code must be set before printing starts.
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Upper bound of the element loop in Render_Label; that loop starts at 1, so only
    ''' LabelElements entries 1 to 50 are read.
    ''' </summary>
    Private Const MaxElements As Integer = 50

    ''' <summary>
    ''' Builds a single product query and fills it into three separately named tables, so each combo
    ''' box is bound to its own DataTable and choosing a product in one box does not move the
    ''' others. Any exception is swallowed, which leaves the boxes unbound.
    ''' </summary>
    Private Sub Load_Products()

        Dim DSNStr As String = "dsn=" & DSN
        Dim DSNCn As New OdbcConnection(DSNStr)
        Dim DSNdataSet As New DataSet
        Dim DSNdataAdapter As OdbcDataAdapter
        Dim DSNCmdStr As String = "Select rtrim(Code) as Code, rtrim(Description) as Description, rtrim(Code) + '-'+ rtrim(Description) as Display from admin.PRODUCT_MASTER"

        If (UseMultiLocation) Then
            ' Single quotes in the location are doubled so they can sit inside the SQL string
            ' literal.
            DSNCmdStr = DSNCmdStr & " where inactive = 0 And Location = '" & Replace(DefaultLocation, "'", "''") & "' order by Code"
        Else
            ' Without multi-location, only rows whose Location is three blanks are listed.
            DSNCmdStr = DSNCmdStr & " where inactive = 0  and Location = '   ' order by Code"
        End If
        Dim DSNCmd As New OdbcCommand(DSNCmdStr, DSNCn)
        DSNdataAdapter = New OdbcDataAdapter(DSNCmd)
        Try
            'Execute our Select command using our DataAdapter...
            DSNdataAdapter.Fill(DSNdataSet, "Dataset1")
            DSNdataAdapter.Fill(DSNdataSet, "Dataset2")
            DSNdataAdapter.Fill(DSNdataSet, "Dataset3")
            'Close the connection.
            DSNCn.Close()
            DSNCn.Dispose()
            ' Binding can raise the SelectedIndexChanged handlers below; those handlers check
            ' ScreenLoaded before they read the selected row.
            SP_SelectProductComboBox.DataSource = DSNdataSet.Tables("Dataset1")
            SP_SelectProductComboBox.ValueMember = "Code"
            SP_SelectProductComboBox.DisplayMember = "Display"
            SOH_FirstProdCodeComboBox.DataSource = DSNdataSet.Tables("Dataset2")
            SOH_FirstProdCodeComboBox.ValueMember = "Code"
            SOH_FirstProdCodeComboBox.DisplayMember = "Display"
            SOH_LastProdCodeComboBox.DataSource = DSNdataSet.Tables("Dataset3")
            SOH_LastProdCodeComboBox.ValueMember = "Code"
            SOH_LastProdCodeComboBox.DisplayMember = "Display"

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Once ScreenLoaded is set, stores the Code column of the selected row as the first product of
    ''' the stock-on-hand range. Save is enabled and the dirty flag is set on every index change,
    ''' including changes made while the screen is still loading.
    ''' </summary>
    Private Sub SOH_FirstProdCodeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOH_FirstProdCodeComboBox.SelectedIndexChanged
        Dim DSNCmdStr As String = "Select rtrim(Code) as Code, rtrim(Description) as Description, rtrim(Code) + '-'+ rtrim(Description) as Display from admin.PRODUCT_MASTER"
        If ScreenLoaded Then
            If (UseMultiLocation) Then
                DSNCmdStr = DSNCmdStr & " where inactive = 0 And Location = '" & Replace(DefaultLocation, "'", "''") & "' order by Code"
            Else
                DSNCmdStr = DSNCmdStr & " where inactive = 0  and Location = '   ' order by Code"
            End If
            ' SelectedItem is a DataRowView because the box is bound to a DataTable, so the Code
            ' column can be read by name.
            SOH_FrstProdCode = CType(SOH_FirstProdCodeComboBox.SelectedItem, DataRowView)("Code")
        End If
        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' Mirrors the first-product handler and stores the last product of the stock-on-hand range.
    ''' </summary>
    Private Sub SOH_LastProdCodeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOH_LastProdCodeComboBox.SelectedIndexChanged
        Dim DSNCmdStr As String = "Select rtrim(Code) as Code, rtrim(Description) as Description, rtrim(Code) + '-'+ rtrim(Description) as Display from admin.PRODUCT_MASTER"
        If ScreenLoaded Then
            If (UseMultiLocation) Then
                DSNCmdStr = DSNCmdStr & " where inactive = 0 And Location = '" & Replace(DefaultLocation, "'", "''") & "' order by Code"
            Else
                DSNCmdStr = DSNCmdStr & " where inactive = 0  and Location = '   ' order by Code"
            End If
            SOH_LastProdCode = CType(SOH_LastProdCodeComboBox.SelectedItem, DataRowView)("Code")
        End If
        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' Returns the prdmultiloc option from the system product options, or an empty string if the
    ''' query fails or returns no row; on failure the error text is left in ExceptionMessage.
    ''' </summary>
    Private Function GetAttacheMultiLocation() As String
        Dim DSNStr As String = "dsn=" & DSN
        Dim DSNCn As New OdbcConnection(DSNStr)
        Dim MultiLoc As String = ""
        Dim DSNdataSet As New DataSet
        Dim DSNdataAdapter As OdbcDataAdapter
        Dim DSNCmd As OdbcCommand
        Dim DSNCmdStr As String
        DSNCmdStr = "Select top 1 prdmultiloc from  admin.systemprodoptions"
        DSNCmd = New OdbcCommand(DSNCmdStr, DSNCn)
        DSNdataAdapter = New OdbcDataAdapter(DSNCmd)
        Try
            DSNdataAdapter.Fill(DSNdataSet, "Dataset1")
            DSNCn.Close()
            DSNCn.Dispose()
            ' top 1 limits the result to at most one row, so the loop either leaves MultiLoc empty
            ' or reads that one value.
            For Each row As DataRow In DSNdataSet.Tables(0).Rows
                MultiLoc = row.Item("prdmultiloc")
            Next
        Catch ex As Exception
            ExceptionMessage = ex.Message
        End Try
        Return MultiLoc
    End Function

    ''' <summary>
    ''' Shows a tick or a cross next to the DSN field. On failure the tooltip shows the text in
    ''' ExceptionMessage, which GetAttacheMultiLocation sets only when the query throws.
    ''' </summary>
    Private Sub DSNTestButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DSNTestButton.Click
        Cursor.Current = Cursors.WaitCursor
        If DSN_OK() Then
            ODBCConnectionResultPictureBox.Image = ImageList1.Images.Item(ralnonoImageTick)
            ToolTip1.SetToolTip(Me.ODBCConnectionResultPictureBox, "DSN OK")
        Else
            ODBCConnectionResultPictureBox.Image = ImageList1.Images.Item(ralnonoImageCross)
            ToolTip1.SetToolTip(Me.ODBCConnectionResultPictureBox, ExceptionMessage)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The DSN counts as working only if the option value comes back non-empty. A DSN that connects
    ''' but gives an empty or missing value is reported as failed.
    ''' </summary>
    Private Function DSN_OK() As Boolean
        Dim MultiLoc As String = GetAttacheMultiLocation()
        If MultiLoc = "" Then
            DSN_OK = False
        Else
            DSN_OK = True
        End If
    End Function

    ''' <summary>
    ''' The Items.Count check keeps SelectedValue from being read while the list is empty. After the
    ''' barcode is fetched, CheckBarcodeNumber checks the new value.
    ''' </summary>
    Private Sub SP_SelectProductComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SP_SelectProductComboBox.SelectedIndexChanged
        BarcodeChecker.Visible = False
        If SP_SelectProductComboBox.Items.Count > 0 Then
            SP_SelectProduct = SP_SelectProductComboBox.SelectedValue.ToString()
            LabelBarcode.Text = GetBarcode(SP_SelectProduct, DefaultLocation, UseMultiLocation)
            CheckBarcodeNumber()

        End If
    End Sub

    ''' <summary>
    ''' Looks up the master barcode through GetData with element number -1, so any error box from
    ''' GetDataField refers to element -1. The result is also kept in BarcodeNumber1. Inside this
    ''' function the parameter names hide the form fields of the same names.
    ''' </summary>
    Private Function GetBarcode(ByVal SP_SelectProduct As String, ByVal Location As String, ByVal UseMultiLocation As Boolean) As String
        Dim BarcodeNumber As String = ""
        BarcodeNumber = GetData(SP_SelectProduct, Location, UseMultiLocation, "ALTERNATE_PRODUCT_CODES.MASTERBARCODE", -1)
        BarcodeNumber1 = BarcodeNumber
        Return BarcodeNumber

    End Function

    ''' <summary>
    ''' Process.Start is given the first link's data, which opens the label file with the
    ''' application associated with it.
    ''' </summary>
    Private Sub SelectedLabelFilenameLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SelectedLabelFilenameLinkLabel.LinkClicked
        System.Diagnostics.Process.Start(SelectedLabelFilenameLinkLabel.Links(0).LinkData)
    End Sub
    ''' <summary>
    ''' Opens the label folder in the same way, through the first link's data.
    ''' </summary>
    Private Sub LabelFolderLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LabelFolderLinkLabel.LinkClicked
        System.Diagnostics.Process.Start(LabelFolderLinkLabel.Links(0).LinkData)
    End Sub

    ''' <summary>
    ''' PrintMode must be set before ProcessLabel, because both the paper sizing and PrintPage
    ''' branch on it. Previews pass 0.5 to EvaluationModeHandler and real printing passes 1.
    ''' </summary>
    Private Sub SP_PrintPreviewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SP_PrintPreviewButton.Click
        PrintMode = PrintModeType.PreviewWithData
        ProcessLabel(SP_SelectProduct, SP_Quantity)
        EvaluationModeHandler(0.5)
    End Sub

    ''' <summary>
    ''' Previews one label on a page that is exactly one label in size.
    ''' </summary>
    Private Sub SP_SingleLabelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SP_SingleLabelButton.Click
        PrintMode = PrintModeType.PreviewSingleLabel
        ProcessLabel(SP_SelectProduct, SP_Quantity)
        EvaluationModeHandler(0.5)
    End Sub

    ''' <summary>
    ''' When DebugMode is positive, a message box takes the place of printing, but
    ''' EvaluationModeHandler still runs.
    ''' </summary>
    Private Sub SP_PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SP_PrintButton.Click
        PrintMode = PrintModeType.NormalPrint
        If DebugMode > 0 Then
            MsgBox("Label for:" & SP_SelectProduct & ". Qty:" & SP_Quantity.ToString, MsgBoxStyle.Information, "Printing Debug Message")
        Else
            ProcessLabel(SP_SelectProduct, SP_Quantity)
        End If
        EvaluationModeHandler(1)
    End Sub

    ''' <summary>
    ''' Setting PreviousProductCode to "" makes the first label rendered in this job query the
    ''' database again instead of reusing element values cached from an earlier product.
    ''' QuantityOfLabels is used here only as the printer copy count.
    ''' </summary>
    Private Sub ProcessLabel(ByVal ProductCode As String, ByVal QuantityOfLabels As Integer)

        Dim W As Double
        Dim H As Double
        PreviousProductCode = ""
        Current_ProductCode = ProductCode
        'If we are in preview mode, we need to adjust the paper size to correspond to the
        'label size otherwise we get borders around the labels etc.
        'If we are in preview mode, we just create a paper size equal to the label size...
        Select Case PrintMode
            Case PrintModeType.PreviewSingleLabel
                ' PaperSize takes hundredths of an inch, so millimetres are multiplied by 100 and
                ' divided by 25.4. A 50 mm label gives 196.85, which becomes about 197 when passed
                ' as an integer size.
                W = Convert.ToDouble(LabelWidth * 100) / 25.4
                H = Convert.ToDouble(LabelHeight * 100) / 25.4
                PrintDocument1.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("Custom Size", W, H)
            Case PrintModeType.PreviewBlank, PrintModeType.PreviewBlankWithBorders _
               , PrintModeType.PreviewWithData, PrintModeType.NormalPrint
                'For printing all labels at once on a continuous sheet...
                'print documents with labels across...
                If LabelType.ToLower = "continuous" Then
                    ' A continuous roll gets one page as wide as all labels across and one label
                    ' high. For example, 3 across at 30 mm gives 90 mm, which is about 354
                    ' hundredths of an inch.
                    W = Convert.ToDouble(LabelWidth * LabelsAcross * 100) / 25.4
                    H = Convert.ToDouble(LabelHeight * 100) / 25.4
                    PrintDocument1.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("Custom Size", W, H)
                End If
                ' Any LabelType other than continuous or a4 takes the printer's default paper size,
                ' not the one label page a single-label preview left.
                If LabelType.ToLower <> "continuous" And LabelType.ToLower <> "a4" Then
                    PrintDocument1.DefaultPageSettings.PaperSize = PrintDocument1.PrinterSettings.DefaultPageSettings.PaperSize
                End If
                ' A4 is fixed at 210 by 297 mm, about 827 by 1169 hundredths of an inch. Each
                ' LabelType comparison is made on the lower-cased value, so "A4" also matches.
                If LabelType.ToLower = "a4" Then
                    W = 210 * 100 / 25.4
                    H = 297 * 100 / 25.4
                    PrintDocument1.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("A4", W, H)
                End If
        End Select

        Select Case PrintMode
            Case PrintModeType.NormalPrint
                ' Copies is set on both the dialog and the document. If the dialog is shown and
                ' accepted, its settings, including any printer or copy count the user changed,
                ' replace the document's settings.
                PrintDialog1.Document = PrintDocument1
                ' Under Mono the preview control leaves its own controller on the document, so printing
                ' is sent through a printer controller again.
                PrintDocument1.PrintController = New StandardPrintController
                If OverrideDefaultPrinter Then
                    Me.PrintDialog1.PrinterSettings.PrinterName = Me.OverridePrinter
                    Me.PrintDocument1.PrinterSettings.PrinterName = Me.OverridePrinter
                End If
                ' Each copy repeats the whole page that PrintPage draws, so the label quantity
                ' multiplies full sheets.
                Me.PrintDialog1.PrinterSettings.Copies = QuantityOfLabels
                Me.PrintDocument1.PrinterSettings.Copies = QuantityOfLabels

                If ShowPrinterDialog = True Then
                    If PrintDialog1.ShowDialog() = DialogResult.OK Then
                        PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                        PrintDocument1.Print()
                    End If
                Else
                    PrintDocument1.Print()
                End If
            Case PrintModeType.PreviewBlank, PrintModeType.PreviewBlankWithBorders _
                   , PrintModeType.PreviewWithData, PrintModeType.PreviewSingleLabel
                ' Attaching the document to the preview control makes it raise PrintPage in the
                ' same way as printing does.
                PrintPreviewControl1.Document = PrintDocument1
                ' Mono's preview control keeps the pages it rendered first; this renders them again.
                PrintPreviewControl1.InvalidatePreview()
        End Select
    End Sub

    ''' <summary>
    ''' Works out the page margins for the current mode, then draws a grid of copies of the current
    ''' product's label. e.HasMorePages is never set, so each job is one page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim LeftMargin As Decimal
        Dim TopMargin As Decimal

        Select Case PrintMode
            Case PrintModeType.NormalPrint
                ' For real printing the user's margins are subtracted from the sheet's own
                ' margins. For example, a 5 mm side margin with a 2 mm user margin starts the
                ' first column 3 mm from the edge.
                LeftMargin = Me.LabelsSideMargin - Me.UserLeftMargin
                TopMargin = Me.LabelsTopMargin - Me.UserTopMargin
            Case PrintModeType.PreviewBlankWithBorders, PrintModeType.PreviewWithData
                LeftMargin = Me.LabelsSideMargin
                TopMargin = Me.LabelsTopMargin
            Case PrintModeType.PreviewSingleLabel
                ' A single-label preview draws at the page origin because the paper was sized to
                ' one label.
                LeftMargin = 0
                TopMargin = 0
            Case PrintModeType.PreviewBlank
                'Nothing
        End Select

        ' Declared without a type, so it is an Object; when it holds the text box string, the "-
        ' 1" in the loop converts it at run time.
        Dim QtyOfLabels
        ' A form-level quantity from 1 to LabelsDown sets the number of rows directly. For
        ' example, with LabelsDown 8, a quantity of 5 gives 5 rows, while 0 or 10 falls back to
        ' the row quantity text box.
        If QuantityOfLabels < 1 Or QuantityOfLabels > LabelsDown Then
            'Dont know how to handle this scenario, if the quantity is individual by
            'selecting Select Product from the combo box, quantity may increment across
            'rows when it shouldnt...Example - say LabelDown = 3 and QuantityOfLabels = 5
            'LabelList would look like this:
            'P1
            'P2
            'P3
            'P4
            'P5
            'By cheating in code we set the QuantityOfLabels to 1, then generate this labels
            'from the SQL select statement appropriately and also adjust in the label
            'table the quantity (thus giving us the illusion of LabelsAcross)
            'Iterate through each of the rows of the label table to get the quantity for that
            'row. Can use decode but let us loop for clarity of code...
            QtyOfLabels = Me.SP_RowQuantityTextBox.Text
            ' Empty or non-numeric text gives a full sheet, as the row quantity box itself does.
            If Not IsNumeric(QtyOfLabels) Then QtyOfLabels = LabelsDown
        Else
            QtyOfLabels = QuantityOfLabels
        End If

        Select Case Me.PrintMode
            Case PrintModeType.PreviewSingleLabel
                Render_Label(e, 0, 0)
            Case PrintModeType.PreviewBlankWithBorders, PrintModeType.PreviewWithData _
                 , PrintModeType.NormalPrint
                Dim X As Double
                Dim Y As Double
                ' Columns run in the outer loop and rows in the inner one, so every grid position
                ' gets the same product. With 3 across and 2 rows that is 6 labels, and with a 64
                ' mm horizontal pitch and a 5 mm left margin the third column starts at 133 mm.
                Dim LabelsFinalColumn As Decimal = LabelsAcross - 1

                For ColumnCounter As Decimal = 0 To LabelsFinalColumn
                    For LabelCounter = 0 To QtyOfLabels - 1

                        X = (ColumnCounter * LabelsHorPitch + LeftMargin)
                        Y = (LabelCounter * LabelsVertPitch + TopMargin)
                        Render_Label(e, X, Y)

                        ' After the first label, later labels in the grid see matching product
                        ' codes and reuse each element's cached CurrentValue, so only the first
                        ' label queries the database.
                        PreviousProductCode = Current_ProductCode

                    Next
                Next

            Case PrintModeType.PreviewBlank
                'Nothing to do here
        End Select

    End Sub

    ''' <summary>
    ''' Label_Origin_X and Label_Origin_Y are millimetres from the page origin. Everything is drawn
    ''' in 1/300 inch units, and the transform chosen below maps those units to the device.
    ''' </summary>
    Private Sub Render_Label(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal Label_Origin_X As Decimal, ByVal Label_Origin_Y As Decimal)
        'Each element of the label has a Left X, a top Y, a height, a width, a function (share or unique)
        'Left X and Top Y are the only variables that need to be pre-calculated.
        'Iterate through the cells in the table...
        Dim I As Integer
        Dim Font As String
        Dim FontSize As Decimal
        Dim Name As String
        Dim Alignment As String
        Dim DataField As String
        Dim BarcodeFormat As String
        Dim Text As String
        Dim FontStyle As String
        Dim AllowWrap As String
        ' A pen width of 0 draws the thinnest line the device supports, whatever scaling the
        ' transform applies.
        Dim Pen1 As New Pen(Color.Black, 0) 'Width=0
        Dim FontStyleEnum As System.Drawing.FontStyle
        ' The label outline in 1/300 inch units. Rectangle takes integers, so an origin of 133 mm
        ' becomes 1570.9 and is rounded to 1571.
        Dim r As Rectangle = New Rectangle((Label_Origin_X * 300) / 25.4, (Label_Origin_Y * 300) / 25.4 _
                                           , (LabelWidth * 300) / 25.4, (LabelHeight * 300) / 25.4)
        Dim X As Decimal
        Dim Y As Decimal
        ' Drawing units are 1/300 inch, which is why each millimetre value is multiplied by 300 /
        ' 25.4; 50 mm becomes about 590.6 units.
        ' A transform gives those units, as libgdiplus does not apply Document units to DrawString.
        ' libgdiplus draws text on the printer's page in points whatever PageUnit says, so the
        ' printer takes points; on the preview's bitmap text follows pixels.
        If PrintMode = PrintModeType.NormalPrint Then
            e.Graphics.PageUnit = GraphicsUnit.Point
            ' Maps 300 drawing units to 72 points, which is one inch.
            e.Graphics.Transform = New Drawing2D.Matrix(72 / 300, 0, 0, 72 / 300, 0, 0)
        Else
            e.Graphics.PageUnit = GraphicsUnit.Pixel
            ' Maps 300 drawing units to one inch of device pixels; at 96 dpi, 300 units cover 96
            ' pixels.
            e.Graphics.Transform = New Drawing2D.Matrix(e.Graphics.DpiX / 300, 0, 0, e.Graphics.DpiY / 300, 0, 0)
        End If
        ' The outline is drawn whenever ShowBorders is on, in any mode, as well as in the bordered
        ' blank preview.
        If ShowBorders = True Or PrintMode = PrintModeType.PreviewBlankWithBorders Then
            e.Graphics.DrawRectangle(Pen1, r)
        End If

        'GET CURRENT LABEL DATA AND RENDER
        Select Case PrintMode
            Case PrintModeType.PreviewWithData, PrintModeType.PreviewSingleLabel _
                 , PrintModeType.NormalPrint

                For I = 1 To MaxElements
                    ' Element positions are millimetres relative to their label. For example, a
                    ' label origin of 64 mm plus an element X of 5 mm gives 69 mm, about 815
                    ' drawing units.
                    If LabelElements(I).Valid = True Then
                        'Need Absolute Coordinates, we are now working with label elements relative to their parent label...
                        X = ((Label_Origin_X + LabelElements(I).X) * 300) / 25.4
                        Y = ((Label_Origin_Y + LabelElements(I).Y) * 300) / 25.4

                        Font = LabelElements(I).Font
                        FontSize = LabelElements(I).FontSize
                        Name = LabelElements(I).Name
                        Alignment = LabelElements(I).Alignment.ToLower
                        BarcodeFormat = LabelElements(I).BarcodeFormat
                        DataField = LabelElements(I).DataField
                        Text = LabelElements(I).Text
                        FontStyle = LabelElements(I).FontStyle.ToLower
                        AllowWrap = LabelElements(I).AllowWrap.ToLower
                        Dim TextToRender As String
                        'Get value of DataField as string passed as a parameter
                        If DataField = "Text" Then
                            TextToRender = Text

                        Else
                            'If this product code is the same the last for which this data was
                            'loaded, reload the data from the previous query maybe just retrieve
                            'this element again. For general purpose, get the data now.
                            If PreviousProductCode <> Current_ProductCode Then
                                TextToRender = GetData(Current_ProductCode, DefaultLocation, UseMultiLocation, DataField, I)
                                LabelElements(I).CurrentValue = TextToRender
                            Else
                                'Nothing to do, the TextToRender variable should
                                'still be in the state that we set last time round...
                                TextToRender = LabelElements(I).CurrentValue
                            End If
                        End If
                        ' Only one style can apply; any unrecognised or empty style falls back to
                        ' Regular.
                        Select Case FontStyle
                            Case "bold"
                                FontStyleEnum = System.Drawing.FontStyle.Bold
                            Case "italic"
                                FontStyleEnum = System.Drawing.FontStyle.Italic
                            Case "strikeout"
                                FontStyleEnum = System.Drawing.FontStyle.Strikeout
                            Case "underline"
                                FontStyleEnum = System.Drawing.FontStyle.Underline
                            Case "regular"
                                FontStyleEnum = System.Drawing.FontStyle.Regular
                            Case Else
                                FontStyleEnum = System.Drawing.FontStyle.Regular
                        End Select
                        Dim sf As New StringFormat
                        ' Only "right" and the spelling "centre" are recognised; anything else is
                        ' left-aligned within the element's rectangle.
                        Select Case Alignment
                            Case "right"
                                sf.Alignment = StringAlignment.Far
                            Case "centre"
                                sf.Alignment = StringAlignment.Center
                            Case Else
                                sf.Alignment = StringAlignment.Near
                        End Select
                        Select Case BarcodeFormat
                            Case "EAN"
                                ' Font size in points becomes drawing units at 300/72, so 12 pt is
                                ' 50 units. World units make the page transform scale the font
                                ' along with everything else. The text is encoded by EANBarcode
                                ' before it is drawn in the barcode font.
                                Dim EANFont As New System.Drawing.Font("EAN Readable", Convert.ToSingle(FontSize * 300 / 72), GraphicsUnit.World)
                                Dim BarcodeText As String = EANBarcode(TextToRender)
                                Dim TopHandicap As Integer = ((FontSize * 300) / 72) * 1.15
                                ' The layout width runs from the element to the label's right
                                ' edge, less 1 mm (about 11.8 units). At 12 pt the height is 50 ×
                                ' 1.15 = 57.5, which becomes 58 as an Integer.
                                Dim rf As New RectangleF(X, Y, r.Right - X - (300 / 25.4), TopHandicap) 'This deals with overlap, not clipping
                                e.Graphics.DrawString(BarcodeText, EANFont, System.Drawing.Brushes.Black, rf, sf)
                                EANFont.Dispose()
                            Case "EAN128"
                                ' EAN128 draws at half the given font size but keeps the height
                                ' calculated from the full size.
                                Dim EANFont As New System.Drawing.Font("Code128BWin", Convert.ToSingle(FontSize / 2 * 300 / 72), GraphicsUnit.World)
                                Dim BarcodeText = Code128Barcode(TextToRender)
                                Dim TopHandicap As Integer = ((FontSize * 300) / 72) * 1.15
                                Dim rf As New RectangleF(X, Y, r.Right - X - (300 / 25.4), TopHandicap) 'This deals with overlap, not clipping
                                e.Graphics.DrawString(BarcodeText, EANFont, System.Drawing.Brushes.Black, rf, sf)
                                EANFont.Dispose()
                            Case Else
                                Dim TextFont As New System.Drawing.Font(Font, Convert.ToSingle(FontSize * 300 / 72), FontStyleEnum, GraphicsUnit.World)
                                Dim TopHandicap As Integer
                                ' An AllowWrap of "n" allows one line of height; any other value
                                ' doubles the height so the text can wrap onto a second line.
                                If AllowWrap = "n" Then
                                    TopHandicap = ((FontSize * 300) / 72) * 1.15
                                Else
                                    TopHandicap = (2 * (((FontSize * 300) / 72) * 1.15))
                                End If
                                Dim rf As New RectangleF(X, Y, r.Right - X - (300 / 25.4), TopHandicap)
                                e.Graphics.DrawString(TextToRender, TextFont, System.Drawing.Brushes.Black, rf, sf)
                                TextFont.Dispose()
                        End Select
                        ' The StringFormat is created for each element and disposed here after
                        ' that element is drawn.
                        sf.Dispose()
                    End If
                Next

            Case PrintModeType.PreviewBlank
                'Nothing to do here, we just create a blank label area above..
            Case PrintModeType.PreviewBlankWithBorders
                'Blank with border already handled...

        End Select
        Pen1.Dispose()
    End Sub

    ''' <summary>
    ''' Splits DataField at its first dot and upper-cases both parts, so matching is not
    ''' case-sensitive: "alternate_product_codes.MasterBarcode" becomes ALTERNATE_PRODUCT_CODES and
    ''' MASTERBARCODE. The value is then fetched through the lookup for that table.
    ''' </summary>
    Private Function GetData(ByVal ProductCode As String, ByVal Location As String, ByVal UseMultiLocation As Boolean, _
                    ByVal DataField As String, ByVal ElementNo As Integer) As String
        Dim DataToRender As String = ""
        'DataField will be in TableName.FieldName format
        Dim TableName As String = ""
        Dim FieldName As String = ""
        Try
            ' With no dot, IndexOf returns -1 and Substring throws; the exception is caught,
            ' TableName stays empty, and the result is the invalid-table message.
            TableName = DataField.Substring(0, DataField.IndexOf(".")).ToUpper
            ' Everything after the first dot is the field, so "A.B.C" gives table A and field
            ' "B.C".
            FieldName = DataField.Substring(DataField.IndexOf(".") + 1, DataField.Length - DataField.IndexOf(".") - 1).ToUpper
        Catch ex As Exception
            ExceptionMessage = ex.Message
        End Try
        Select Case TableName
            Case "SYSTEM"
                Select Case FieldName
                    Case "COMPANYNAME"
                        DataToRender = CompanyNameString
                    Case "PRICE"
                        ' The price column is chosen by the form-level PriceCode.
                        DataToRender = GetListPrice(ProductCode, Location, UseMultiLocation, PriceCode, ElementNo)
                    Case Else
                        DataToRender = "Invalid System Field"
                End Select
            Case "PRODUCT_MASTER"
                DataToRender = GetDataField(TableName, FieldName, ProductCode, Location, UseMultiLocation, ElementNo)
            Case "PRODUCTEXTENSION"
                DataToRender = GetDataField(TableName, FieldName, ProductCode, Location, UseMultiLocation, ElementNo)
            Case "ALTERNATE_PRODUCT_CODES"
                ' Alternate codes are always looked up by product code alone, whatever the
                ' multi-location setting.
                DataToRender = GetDataField(TableName, FieldName, ProductCode, "", False, ElementNo)
            Case "PRODUCT_CUSTOMFIELDS"
                DataToRender = GetCustomDataField(TableName, FieldName, ProductCode, Location, UseMultiLocation, ElementNo)
            Case Else
                DataToRender = "Invalid TableName in element " & ElementNo.ToString
        End Select
        Return DataToRender
    End Function

    ''' <summary>
    ''' Reads the SalesPrice column numbered by PriceCode and can add tax to it. A query error or a
    ''' missing column returns "", while a query with no matching row leaves ListPrice at 0 and
    ''' returns zero formatted as currency.
    ''' </summary>
    Private Function GetListPrice(ByVal ProductCode As String, ByVal Location As String, ByVal UseMultiLocation As Boolean, _
                                  ByVal PriceCode As Integer, ByVal ElementNo As Integer) As String

        Dim ListPrice As Decimal


        Dim DSNStr As String = "dsn=" & DSN
        Dim DSNCn As New OdbcConnection(DSNStr)
        Dim DSNdataSet As New DataSet
        Dim DSNdataAdapter As OdbcDataAdapter
        Dim DSNCmdStr As String

        If UseMultiLocation Then
            DSNCmdStr = "Select Code, SalesPrice1, SalesPrice2, SalesPrice3, SalesPrice4, SalesPrice5, SalesPrice6 from" + _
            " admin.PRODUCT_MASTER where Code = '" & Replace(ProductCode, "'", "''") & "' and Location = '" & Replace(Location, "'", "''") & "'"
        Else
            DSNCmdStr = "Select Code, SalesPrice1, SalesPrice2, SalesPrice3, SalesPrice4, SalesPrice5, SalesPrice6 from" + _
            " admin.PRODUCT_MASTER where Code = '" & Replace(ProductCode, "'", "''") & "'"
        End If

        Dim DSNCmd As New OdbcCommand(DSNCmdStr, DSNCn)
        DSNdataAdapter = New OdbcDataAdapter(DSNCmd)

        Try
            DSNdataAdapter.Fill(DSNdataSet, "Dataset1")
            DSNCn.Close()
            DSNCn.Dispose()
            For Each row As DataRow In DSNdataSet.Tables(0).Rows
                ' A PriceCode of 0 asks for SalesPrice0, which is not selected; if a row exists,
                ' this throws and the catch returns "". With no row, the PriceCode check further
                ' down also returns "".
                ListPrice = row.Item("SalesPrice" & PriceCode.ToString)
            Next
        Catch ex As Exception
            ExceptionMessage = ex.Message
            ' A failed query or a missing price column prints no price rather than 0.00.
            Return ""
        End Try
        If UseTaxRate Then
            ' TaxRate is a percentage, so 10.00 at a rate of 10 becomes 11.00.
            ListPrice = ListPrice * (1 + TaxRate / 100)
        End If

        ' Two decimals, a leading zero, a minus sign rather than parentheses for negatives, and
        ' digit grouping; the currency symbol comes from the current culture.
        Dim GetListPriceStr = FormatCurrency(ListPrice, 2, TriState.True, TriState.False, TriState.True)
        If PriceCode = 0 Then GetListPriceStr = ""
        Return GetListPriceStr
    End Function

    ''' <summary>
    ''' Selects all columns of the given table for the product, optionally for one location, and
    ''' returns the named field with trailing blanks trimmed. If several rows match, the last one
    ''' wins. Any error, such as an unknown field name, shows a message box naming the element and
    ''' returns "".
    ''' </summary>
    Private Function GetDataField(ByVal TableName As String, ByVal FieldName As String, _
                                  ByVal ProductCode As String, ByVal Location As String, ByVal UseMultiLocation As Boolean, ByVal ElementNo As Integer) As String
        Dim DataFieldStr As String = ""

        Dim DSNStr As String = "dsn=" & DSN
        Dim DSNCn As New OdbcConnection(DSNStr)
        Dim DSNdataSet As New DataSet
        Dim DSNdataAdapter As OdbcDataAdapter
        Dim DSNCmdStr As String
        If UseMultiLocation Then
            DSNCmdStr = "Select * from" + _
            " admin." & TableName & " where Code = '" & Replace(ProductCode, "'", "''") & "' and Location = '" & Replace(Location, "'", "''") & "'"
        Else
            DSNCmdStr = "Select * from" + _
            " admin." & TableName & " where Code = '" & Replace(ProductCode, "'", "''") & "'"
        End If
        Dim DSNCmd As New OdbcCommand(DSNCmdStr, DSNCn)
        DSNdataAdapter = New OdbcDataAdapter(DSNCmd)

        Try
            DSNdataAdapter.Fill(DSNdataSet, "Dataset1")
            DSNCn.Close()
            DSNCn.Dispose()
            For Each row As DataRow In DSNdataSet.Tables(0).Rows
                DataFieldStr = RTrim(row.Item(FieldName))
            Next
        Catch ex As Exception
            ExceptionMessage = ex.Message
            MsgBox(ex.Message, , "Exception with Element " & ElementNo.ToString)
        End Try
        Return DataFieldStr
    End Function


End Class
