' Handles the settings tabs of the main form. Control events copy each edit into a form-level
' field, mark that section dirty and enable its save button. Each save button writes its section's
' fields to one INI file beside the executable and then clears the flag. Label definitions are
' separate INI files in AppLabelPath: LoadLabelsCombobox lists their names, and picking one finds
' the matching file, loads its layout and elements through LoadLabelFile, previews a blank label
' and enables the print buttons that suit the label type. Location and product group lists are
' read from the ODBC data source named in DSN, and changing the DSN or default location makes the
' company save restart the program.
Imports WindowsApplication1.IniFile
Imports System.IO
Imports System.Drawing.Printing
Imports System.Data.Odbc

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the General section. The INI path is built by dropping the last four characters of
    ''' the executable path and appending ".ini", so C:\Apps\Labels.exe uses C:\Apps\Labels.ini.
    ''' Every save handler here repeats this rule, so all sections share one file.
    ''' </summary>
    Private Sub CompanySetup_SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanySetup_SaveButton.Click

        Dim IniFile As New IniFile(Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) & ".ini")

        'Save current settings
        IniFile.WriteString("General", "CompanyName", CompanyNameString)
        IniFile.WriteString("General", "DSN", DSN)
        IniFile.WriteString("General", "DefaultLocation", DefaultLocation)
        IniFile.WriteBoolean("General", "UseMultiLocation", UseMultiLocation)
        IniFile.WriteString("General", "TaxRate", TaxRate)
        IniFile.WriteBoolean("General", "UseTaxRate", UseTaxRate)

        ' The flag and button are reset only after all writes succeed; if a write throws, the
        ' section stays dirty and the button stays enabled so the save can be retried.
        CompanySetup_SaveIsDirty = False
        CompanySetup_SaveButton.Enabled = False

        ' RestartRequired is set only by the DSN and default location handlers. The restart comes
        ' after the writes so the relaunched process reads the new values, and Application.Restart
        ' closes this instance.
        If RestartRequired Then
            MsgBox("FastCode will now close and restart to ensure that saved changes take effect.", _
            MsgBoxStyle.Exclamation, "FastCode will restart.")
            Application.Restart()
        End If

    End Sub

    ''' <summary>
    ''' The new DSN is stored at once, but the location and product group lists were loaded from the
    ''' old data source. Setting RestartRequired makes the company save restart the program so those
    ''' lists are reloaded.
    ''' </summary>
    Private Sub DSNComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DSNComboBox.SelectedIndexChanged
        DSN = DSNComboBox.Text
        ODBC_ToolStripStatusLabel.Text = "ODBC DSN: " & DSNComboBox.Text

        CompanySetup_SaveIsDirty = True
        CompanySetup_SaveButton.Enabled = True
        RestartRequired = True
        CompanySetup_RestartLabel.Visible = True

    End Sub

    ''' <summary>
    ''' Whatever text is typed is stored and later written as a string. Unlike the DSN, a tax change
    ''' does not request a restart.
    ''' </summary>
    Private Sub TaxTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaxTextBox.TextChanged

        TaxRate = TaxTextBox.Text
        CompanySetup_SaveIsDirty = True
        CompanySetup_SaveButton.Enabled = True

    End Sub

    ''' <summary>
    ''' Only the in-memory flag changes here; it reaches the INI file when the Misc save button is
    ''' clicked.
    ''' </summary>
    Private Sub Misc_AllowBlankBarcodesCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Misc_AllowBlankBarcodesCheckBox.CheckedChanged

        AllowBlankBarcodes = Misc_AllowBlankBarcodesCheckBox.Checked
        Misc_SaveIsDirty = True
        Misc_SaveButton.Enabled = True

    End Sub

    ''' <summary>
    ''' Writes only AllowBlankBarcodes, into the same General section used by the company save.
    ''' </summary>
    Private Sub Misc_SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Misc_SaveButton.Click

        Dim IniFile As New IniFile(Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) & ".ini")

        IniFile.WriteBoolean("General", "AllowBlankBarcodes", AllowBlankBarcodes)

        Misc_SaveIsDirty = False
        Misc_SaveButton.Enabled = False

    End Sub

    'LABEL SETUP
    Public Function LoadLabelsCombobox()
        Dim TmpVar As Boolean = False

        ' Every *.ini file directly in AppLabelPath is treated as a label definition.
        ' LabelFileList is kept so the selection handler can find the file again from the
        ' displayed name. A file without a Label/Name key is listed as "Not Specified".
        LabelFileList = Directory.GetFiles(AppLabelPath, "*.ini")
        Dim IniFileName As String

        For Each IniFileName In LabelFileList
            Dim LabelFile As New IniFile(IniFileName)
            Dim NewLabelName As String = LabelFile.GetString("Label", "Name", "Not Specified")
            SelectLabelComboBox.Items.Add(NewLabelName)
        Next

        Return TmpVar
    End Function

    ''' <summary>
    ''' Labels are looked up by display name, reopening and comparing each file in turn. The loop
    ''' never exits early, so when two files share a name the last one in LabelFileList wins. If
    ''' none match, the previous label's fields stay loaded.
    ''' </summary>
    Private Sub SelectLabelComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLabelComboBox.SelectedIndexChanged
        'Load the label definition
        LabelName = CStr(SelectLabelComboBox.SelectedItem)
        SelectedLabel_ToolStripStatusLabel.Text = "Label: " + SelectLabelComboBox.SelectedItem
        Dim SelectedLabelIniFileName As String = ""
        For Each SelectedLabelIniFileName In LabelFileList
            Dim SelectedLabelIniFile As New IniFile(SelectedLabelIniFileName)
            Dim TestLabelName As String = SelectedLabelIniFile.GetString("Label", "Name", "Not Specified")
            If LabelName = TestLabelName Then
                LabelDescription = SelectedLabelIniFile.GetString("Label", "Description", "Not Specified")
                LabelFileName = SelectedLabelIniFileName
                ' LoadLabelFile reads Description again and sets all layout and element fields
                ' from this file.
                LoadLabelFile(SelectedLabelIniFile)
            End If
        Next

        SelectedLabelDescriptionLabel.Text = LabelDescription
        ' Any type other than "continuous" (case-insensitive) is shown as an A4 sheet here. The
        ' enabling blocks below test for exactly "a4" or "continuous", so an unknown type such as
        ' "roll" leaves every print button disabled and hides both quantity boxes.
        If LabelType.ToLower = "continuous" Then
            LabelTypeLabel.Text = "Continuous Labels"
        Else
            LabelTypeLabel.Text = "A4 Sheet"
        End If

        SelectedLabelFilenameLinkLabel.Text = System.IO.Path.GetFileName(LabelFileName)
        SelectedLabelFilenameLinkLabel.Links(0).LinkData = LabelFileName

        ' The mode is set before ProcessLabel so this call runs as a blank preview with borders
        ' rather than in any mode left from an earlier print.
        PrintMode = PrintModeType.PreviewBlankWithBorders
        ProcessLabel(SP_SelectProduct, SP_Quantity)

        ' The single-label button appears only when the sheet has more than one position. For
        ' example, 2 across by 1 down shows it and 1 by 1 hides it.
        SP_SingleLabelButton.Visible = (LabelsAcross > 1 Or LabelsDown > 1)

        'Disable all the print preview and print buttons
        SP_SingleLabelButton.Enabled = False
        SP_PrintPreviewButton.Enabled = False
        SP_PrintButton.Enabled = False
        PT_PrintButton.Enabled = False
        SOH_PrintButton.Enabled = False

        ' Continuous labels are counted per label and A4 sheets per row, so each quantity box is
        ' shown only for its own type.
        SP_LabelQuantityTextBox.Visible = (LabelType.ToLower = "continuous")
        SP_Label_Label_Qty.Visible = (LabelType.ToLower = "continuous")

        SP_RowQuantityTextBox.Visible = (LabelType.ToLower = "a4")
        SP_Label_Row_Qty.Visible = (LabelType.ToLower = "a4")

        ' During screen load, the row quantity restored from settings must not be overwritten.
        ' Otherwise the box is reset to the full-sheet count, which also fires its TextChanged
        ' handler and marks the single-product section dirty.
        If Not ScreenLoadingInProgress Then SP_RowQuantityTextBox.Text = CStr(LabelsDown)


        ManualZoom = False

        ' A4 labels cannot be used for product transaction or stock on hand printing. Those
        ' buttons stay off and the tab tooltips say why, while single-product printing is enabled.
        If LabelType.ToLower = "a4" Then
            PT_PrintButton.Enabled = False
            SOH_PrintButton.Enabled = False
            ToolTip1.SetToolTip(TabPage_Product_Transaction, "This function only supports continuous labels.")
            ToolTip1.SetToolTip(TabPage_Stock_on_hand, "This function only supports continuous labels.")
            SP_SingleLabelButton.Enabled = True
            SP_PrintPreviewButton.Enabled = True
            SP_PrintButton.Enabled = True
        End If

        ' Continuous labels enable all three printing areas and clear the tooltips set for A4.
        If LabelType.ToLower = "continuous" Then
            PT_PrintButton.Enabled = True
            SOH_PrintButton.Enabled = True
            ToolTip1.SetToolTip(TabPage_Product_Transaction, "")
            ToolTip1.SetToolTip(TabPage_Stock_on_hand, "")
            SP_SingleLabelButton.Enabled = True
            SP_PrintPreviewButton.Enabled = True
            SP_PrintButton.Enabled = True
        End If


        'sets the label setup to be saved if requested (I.E. dirty)

        LabelSetup_SaveIsDirty = True
        ' Any selection, including a reload through ReloadLabelButton, marks the label setup
        ' section for saving.
        LabelSetup_SaveButton.Enabled = True

    End Sub

    ''' <summary>
    ''' Reruns the selection handler with the current item, so edits made to the label file on disk
    ''' are read again without choosing another label.
    ''' </summary>
    Private Sub ReloadLabelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadLabelButton.Click
        SelectLabelComboBox_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Numeric settings are read as strings and converted when assigned. If the text is not a
    ''' number, the conversion throws and the Catch applies the same default used for a missing key.
    ''' For example, LabelWidth=abc and an absent LabelWidth both give 56.
    ''' </summary>
    Private Sub LoadLabelFile(ByVal LabelIniFile As WindowsApplication1.IniFile)

        'can be used to load variables for active label.
        LabelDescription = LabelIniFile.GetString("Label", "Description", "Not Specified")
        ' Type defaults to "A4" and orientation to "Portrait" when the keys are missing.
        LabelType = LabelIniFile.GetString("Label", "Type", "A4")
        LabelOrientation = LabelIniFile.GetString("Label", "Orientation", "Portrait")

        Try
            LabelWidth = LabelIniFile.GetString("Label", "LabelWidth", "56")
        Catch LoadLabelFileException As Exception
            LabelWidth = 56
        End Try

        Try
            LabelHeight = LabelIniFile.GetString("Label", "LabelHeight", "25")
        Catch LoadLabelFileException As Exception
            LabelHeight = 25
        End Try

        ' LabelFont must be loaded before the element loop, because each element falls back to it
        ' when its own Font key is missing.
        LabelFont = LabelIniFile.GetString("Label", "Font", "Arial")

        Try
            LabelFontSize = LabelIniFile.GetString("Label", "FontSize", "6")
        Catch LoadLabelFileException As Exception
            LabelFontSize = 6
        End Try

        Try
            LabelsAcross = LabelIniFile.GetString("Label", "LabelsAcross", "1")
        Catch LoadLabelFileException As Exception
            LabelsAcross = 1
        End Try

        Try
            LabelsDown = LabelIniFile.GetString("Label", "LabelsDown", "1")
        Catch LoadLabelFileException As Exception
            LabelsDown = 1
        End Try

        Try
            LabelsTopMargin = LabelIniFile.GetString("Label", "LabelsTopMargin", "10")
        Catch LoadLabelFileException As Exception
            LabelsTopMargin = 10
        End Try

        Try
            LabelsSideMargin = LabelIniFile.GetString("Label", "LabelsSideMargin", "5")
        Catch LoadLabelFileException As Exception
            LabelsSideMargin = 5
        End Try

        Try
            LabelsVertPitch = LabelIniFile.GetString("Label", "LabelsVertPitch", "30")
        Catch LoadLabelFileException As Exception
            LabelsVertPitch = 30
        End Try

        Try
            LabelsHorPitch = LabelIniFile.GetString("Label", "LabelsHorPitch", "50")
        Catch LoadLabelFileException As Exception
            LabelsHorPitch = 50
        End Try

        'FastCode only supports a limited number of different items on a single label so
        'the code loops through the label definition ini file and loads definitions
        Dim i As Integer = 0
        ' Elements are read from sections Element1 to ElementN, where N is MaxElements, into
        ' LabelElements(1) onward; index 0 is not filled here. Every slot is rewritten, so
        ' elements from a previously loaded label do not carry over.
        For i = 1 To MaxElements
            LabelElements(i).Name = LabelIniFile.GetString("Element" & CStr(i), "Name", "")
            ' A slot counts as valid only when its section has a non-empty Name. Slots with
            ' missing sections still receive defaults but stay invalid.
            LabelElements(i).Valid = (LabelElements(i).Name.Length > 0)
            Try
                ' A missing X key gives the default "-1", which parses to -1. A present but
                ' non-numeric value throws FormatException and becomes 0. Decimal.Parse uses the
                ' current culture, so the decimal separator follows system settings. Y below works
                ' the same way.
                LabelElements(i).X = Decimal.Parse(LabelIniFile.GetString("Element" & CStr(i), "X", "-1"))
            Catch LoadLabelFileException As Exception
                LabelElements(i).X = 0
            End Try
            Try
                LabelElements(i).Y = Decimal.Parse(LabelIniFile.GetString("Element" & CStr(i), "Y", "-1"))
            Catch LoadLabelFileException As Exception
                LabelElements(i).Y = 0
            End Try
            LabelElements(i).Font = LabelIniFile.GetString("Element" & CStr(i), "Font", LabelFont)
            Try
                ' Element font size falls back to 6 on a missing or unreadable value, independent
                ' of the label-level FontSize.
                LabelElements(i).FontSize = Decimal.Parse(LabelIniFile.GetString("Element" & CStr(i), "FontSize", "6"))
            Catch LoadLabelFileException As Exception
                LabelElements(i).FontSize = 6
            End Try
            LabelElements(i).Alignment = LabelIniFile.GetString("Element" & CStr(i), "Alignment", "Left")
            ' These values are kept as text with their defaults: AllowWrap "N", Field "Text",
            ' BarcodeFormat "None", Text "Text" and Style "Regular".
            LabelElements(i).AllowWrap = LabelIniFile.GetString("Element" & CStr(i), "AllowWrap", "N")
            LabelElements(i).DataField = LabelIniFile.GetString("Element" & CStr(i), "Field", "Text")
            LabelElements(i).BarcodeFormat = LabelIniFile.GetString("Element" & CStr(i), "BarcodeFormat", "None")
            LabelElements(i).Text = LabelIniFile.GetString("Element" & CStr(i), "Text", "Text")
            LabelElements(i).FontStyle = LabelIniFile.GetString("Element" & CStr(i), "Style", "Regular")
        Next

    End Sub

    Private Sub ACSwebsiteLinkLabel_LinkClicked(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
        Handles ACSwebsiteLinkLabel.LinkClicked

        ACSwebsiteLinkLabel.LinkVisited = True

        'Navigate to a URL.
        System.Diagnostics.Process.Start("http://" & ACSwebsiteLinkLabel.Text)

    End Sub

    ''' <summary>
    ''' If the text does not convert to a number, including empty text, the Catch writes 1 into the
    ''' box. That raises this handler again, which then stores 1. Either way the single-product
    ''' section is marked dirty.
    ''' </summary>
    Private Sub SP_LabelQuantityTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SP_LabelQuantityTextBox.TextChanged
        Try
            SP_Quantity = SP_LabelQuantityTextBox.Text
        Catch
            SP_LabelQuantityTextBox.Text = 1
        End Try

        SP_SaveButton.Enabled = True
        SingleProductLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' The row count is kept within 1 to LabelsDown. With LabelsDown 8, typing 12 or 0 resets the
    ''' value and box to 8. Writing the text back re-enters this handler once, and the second pass
    ''' accepts 8. Non-numeric text is also reset to LabelsDown by the Catch.
    ''' </summary>
    Private Sub SP_RowQuantityTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SP_RowQuantityTextBox.TextChanged
        Try
            SP_RowQuantity = SP_RowQuantityTextBox.Text
            If SP_RowQuantity > LabelsDown Or SP_RowQuantity < 1 Then
                SP_RowQuantity = LabelsDown
                SP_RowQuantityTextBox.Text = LabelsDown
            End If
        Catch
            SP_RowQuantityTextBox.Text = CStr(LabelsDown)
        End Try

        SP_SaveButton.Enabled = True
        SingleProductLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' Writes the single-product label quantity and row count to the SingleProductLabel section.
    ''' </summary>
    Private Sub SP_SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SP_SaveButton.Click
        Dim IniFile As New IniFile(Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) & ".ini")

        IniFile.WriteInteger("SingleProductLabel", "SP_Quantity", SP_Quantity)

        ' A row count that fills the whole sheet, or is out of range, is stored as -1. With
        ' LabelsDown 8, a count of 8 saves -1 and 5 saves 5. The SP_RowQuantity field itself is
        ' also changed to -1, not only the saved value.
        If SP_RowQuantity >= LabelsDown Or SP_RowQuantity < 1 Then SP_RowQuantity = -1
        IniFile.WriteInteger("SingleProductLabel", "SP_RowQuantity", SP_RowQuantity)

        SP_SaveButton.Enabled = False
        SingleProductLabels_SaveIsDirty = False
    End Sub

    ''' <summary>
    ''' Like the other text and checkbox handlers below, this only stores the value and flags the
    ''' product transaction section; nothing is written until PT_SaveButton is clicked.
    ''' </summary>
    Private Sub PT_ReferenceTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_ReferenceTextBox.TextChanged
        'sets the reference to be used in the label for product transactions
        PT_Reference = PT_ReferenceTextBox.Text

        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' Stock on hand handlers follow the same pattern: store the value in a field, then flag the
    ''' section and enable SOH_SaveButton.
    ''' </summary>
    Private Sub SOH_FirstBinLocTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOH_FirstBinLocTextBox.TextChanged
        'set the stock on hand bin code
        SOH_FrstBinCode = SOH_FirstBinLocTextBox.Text

        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub

    Private Sub SOH_LastBinLocTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOH_LastBinLocTextBox.TextChanged
        'set the stock on hand last bin code 
        SOH_LastBinCode = SOH_LastBinLocTextBox.Text

        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub

    Private Sub SOH_BarcodeMaskTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOH_BarcodeMaskTextBox.TextChanged
        'set the barcode mask for stock on hand labels
        SOH_BarcodeMask = SOH_BarcodeMaskTextBox.Text

        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' Each radio handler stores only its own button's Checked value. Switching the selection
    ''' raises CheckedChanged on both the old and the new button, so both flags are updated.
    ''' </summary>
    Private Sub SOH_QtyInStkRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOH_QtyInStkRadioButton.CheckedChanged
        SOH_UseQtyInStock = SOH_QtyInStkRadioButton.Checked

        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub

    Private Sub SOH_OneLabelRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOH_OneLabelRadioButton.CheckedChanged
        SOH_UseOneLabel = SOH_OneLabelRadioButton.Checked

        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub

    Private Sub SOH_OneLabelIncZeroRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOH_OneLabelIncZeroRadioButton.CheckedChanged
        SOH_UseOneLabelIncZero = SOH_OneLabelIncZeroRadioButton.Checked

        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' Writes all fourteen stock on hand values to the StockOnHandLabels section, including the
    ''' product group codes taken from the group combo boxes.
    ''' </summary>
    Private Sub SOH_SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOH_SaveButton.Click
        Dim IniFile As New IniFile(Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) & ".ini")

        IniFile.WriteBoolean("StockOnHandLabels", "SOH_UseProdGrp", SOH_UseProdGrp)
        IniFile.WriteString("StockOnHandLabels", "SOH_FrstProdGrp", SOH_FrstProdGrp)
        IniFile.WriteString("StockOnHandLabels", "SOH_LastProdGrp", SOH_LastProdGrp)
        IniFile.WriteBoolean("StockOnHandLabels", "SOH_UseBinCode", SOH_UseBinCode)
        IniFile.WriteString("StockOnHandLabels", "SOH_FrstBinCode", SOH_FrstBinCode)
        IniFile.WriteString("StockOnHandLabels", "SOH_LastBinCode", SOH_LastBinCode)
        IniFile.WriteBoolean("StockOnHandLabels", "SOH_UseProdCode", SOH_UseProdCode)
        IniFile.WriteString("StockOnHandLabels", "SOH_FrstProdCode", SOH_FrstProdCode)
        IniFile.WriteString("StockOnHandLabels", "SOH_LastProdCode", SOH_LastProdCode)
        IniFile.WriteString("StockOnHandLabels", "SOH_BarcodeMask", SOH_BarcodeMask)
        IniFile.WriteBoolean("StockOnHandLabels", "SOH_UseBarcodeMask", SOH_UseBarcodeMask)
        IniFile.WriteBoolean("StockOnHandLabels", "SOH_UseQtyInStock", SOH_UseQtyInStock)
        IniFile.WriteBoolean("StockOnHandLabels", "SOH_UseOneLabel", SOH_UseOneLabel)
        IniFile.WriteBoolean("StockOnHandLabels", "SOH_UseOneLabelIncZero", SOH_UseOneLabelIncZero)

        SOH_SaveButton.Enabled = False
        StockOnHandLabels_SaveIsDirty = False
    End Sub

    Private Sub PT_BarcodeMaskTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_BarcodeMaskTextBox.TextChanged
        'sets the barcode masks to be applied to the barcode that appears on the label for product transactions
        PT_BarcodeMask = PT_BarcodeMaskTextBox.Text

        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub

    Private Sub PT_IncludeProdRecptsCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_IncludeProdRecptsCheckBox.CheckedChanged
        PT_IncludeProdRecpt = PT_IncludeProdRecptsCheckBox.Checked

        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub

    Private Sub PT_IncludeSuppInvCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_IncludeSuppInvCheckBox.CheckedChanged
        PT_IncludeSuppInv = PT_IncludeSuppInvCheckBox.Checked

        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub

    Private Sub PT_IncludeGRNCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_IncludeGRNCheckBox.CheckedChanged
        PT_IncludeGRN = PT_IncludeGRNCheckBox.Checked

        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub

    Private Sub PT_IncludeCustInvCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_IncludeCustInvCheckBox.CheckedChanged
        PT_IncludeCustInv = PT_IncludeCustInvCheckBox.Checked

        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub

    Private Sub PT_TransQtyRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_TransQtyRadioButton.CheckedChanged
        PT_UseTransQty = PT_TransQtyRadioButton.Checked

        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub

    Private Sub PT_TransQtyNoPurchConvRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_TransQtyNoPurchConvRadioButton.CheckedChanged
        PT_UseTransQtyWithoutPurchConv = PT_TransQtyNoPurchConvRadioButton.Checked

        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' Uses the same fallback as the label quantity: unconvertible text is replaced with 1, and
    ''' re-entering the handler stores 1.
    ''' </summary>
    Private Sub PT_FixedQtyTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_FixedQtyTextBox.TextChanged
        Try
            PT_FixedQty = PT_FixedQtyTextBox.Text
        Catch
            PT_FixedQtyTextBox.Text = 1
        End Try

        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' Writes the product transaction settings to the ProductTransactionLabels section. PT_FixedQty
    ''' goes through WriteInteger, while the reference and mask are written as strings.
    ''' </summary>
    Private Sub PT_SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT_SaveButton.Click
        Dim IniFile As New IniFile(Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) & ".ini")

        IniFile.WriteBoolean("ProductTransactionLabels", "PT_UseDate", PT_UseDate)

        IniFile.WriteBoolean("ProductTransactionLabels", "PT_UseReference", PT_UseReference)
        IniFile.WriteString("ProductTransactionLabels", "PT_Reference", PT_Reference)
        IniFile.WriteBoolean("ProductTransactionLabels", "PT_UseBarcodeMask", PT_UseBarcodeMask)
        IniFile.WriteString("ProductTransactionLabels", "PT_BarcodeMask", PT_BarcodeMask)

        IniFile.WriteBoolean("ProductTransactionLabels", "PT_IncludeGRN", PT_IncludeGRN)
        IniFile.WriteBoolean("ProductTransactionLabels", "PT_IncludeSuppInv", PT_IncludeSuppInv)
        IniFile.WriteBoolean("ProductTransactionLabels", "PT_IncludeCustInv", PT_IncludeCustInv)
        IniFile.WriteBoolean("ProductTransactionLabels", "PT_IncludeProdRecpt", PT_IncludeProdRecpt)

        IniFile.WriteBoolean("ProductTransactionLabels", "PT_UseTransQty", PT_UseTransQty)
        IniFile.WriteBoolean("ProductTransactionLabels", "PT_UseTransQtyWithoutPurchConv", PT_UseTransQtyWithoutPurchConv)
        IniFile.WriteBoolean("ProductTransactionLabels", "PT_UseFixedQty", PT_UseFixedQty)
        IniFile.WriteInteger("ProductTransactionLabels", "PT_FixedQty", PT_FixedQty)


        PT_SaveButton.Enabled = False
        ProductTransactionLabels_SaveIsDirty = False
    End Sub

    ''' <summary>
    ''' The query's Display column joins the code, a hyphen and the right-trimmed description. For
    ''' example, code "01" with description "Main   " becomes "01-Main". If the query fails, the
    ''' combo box keeps its previous data source, and the member names are still set outside the
    ''' Try.
    ''' </summary>
    Private Sub Load_Locations()
        'loads the combobox for location codes
        Dim ConnString As String = "dsn=" & DSN
        Dim con As New OdbcConnection(ConnString)
        Dim sqlstmt As String = "Select Code, Description, Code + '-'+ rtrim(Description) as Display from admin.Location_Name order by Code"
        Dim cmd As New OdbcCommand(sqlstmt, con)
        Dim adapter As New OdbcDataAdapter(cmd)
        Dim ResultDataSet As New DataSet
        Try
            adapter.Fill(ResultDataSet, "Dataset1")
            con.Close()
            con.Dispose()
            ' Assigning DataSource raises SelectedIndexChanged.
            ' DefaultLocationComboBox_SelectedIndexChanged guards against that with ScreenLoaded.
            DefaultLocationComboBox.DataSource = ResultDataSet.Tables("Dataset1")
        Catch ex As Exception
        End Try
        DefaultLocationComboBox.ValueMember = "Code"
        DefaultLocationComboBox.DisplayMember = "Display"
    End Sub

    ''' <summary>
    ''' The same query is filled twice into separate tables so the first and last group boxes have
    ''' separate data sources. If both were bound to one table, they would share a current position,
    ''' and picking a group in one would move the other.
    ''' </summary>
    Private Sub Load_Product_Groups()

        'loads the comboboxes for product groups
        Dim ConnString As String = "dsn=" & DSN
        Dim con As New OdbcConnection(ConnString)
        Dim sqlstmt As String = "Select Code, Description, Code + '-'+ rtrim(Description) as Display from admin.PRODUCTGroup_Name order by Code"
        Dim cmd As New OdbcCommand(sqlstmt, con)
        Dim adapter As New OdbcDataAdapter(cmd)
        Dim ResultDataSet As New DataSet
        Try
            adapter.Fill(ResultDataSet, "Dataset1")
            adapter.Fill(ResultDataSet, "Dataset2")
            con.Close()
            con.Dispose()
            SOH_FirstGroupComboBox.DataSource = ResultDataSet.Tables("Dataset1")
            SOH_FirstGroupComboBox.ValueMember = "Code"
            SOH_FirstGroupComboBox.DisplayMember = "Display"

            SOH_LastGroupComboBox.DataSource = ResultDataSet.Tables("Dataset2")
            SOH_LastGroupComboBox.ValueMember = "Code"
            SOH_LastGroupComboBox.DisplayMember = "Display"

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Binding raises this event while the screen is still loading. The ScreenLoaded check stops
    ''' that from replacing the saved DefaultLocation with the first row, but the dirty and restart
    ''' flags are set either way. SelectedItem is a DataRowView because the source is a DataTable,
    ''' and "Code" is a column of the location query.
    ''' </summary>
    Private Sub DefaultLocationComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultLocationComboBox.SelectedIndexChanged

        If ScreenLoaded Then
            DefaultLocation = CType(DefaultLocationComboBox.SelectedItem, DataRowView)("Code")
            DefaultLocation_ToolStripStatusLabel.Text = "Location: " & DefaultLocationComboBox.Text
        End If

        CompanySetup_SaveIsDirty = True
        CompanySetup_SaveButton.Enabled = True
        RestartRequired = True
        CompanySetup_RestartLabel.Visible = True
    End Sub

    ''' <summary>
    ''' Uses the same ScreenLoaded guard; the chosen row's Code becomes the first product group of
    ''' the stock on hand range.
    ''' </summary>
    Private Sub SOH_FirstGroupComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOH_FirstGroupComboBox.SelectedIndexChanged
        If ScreenLoaded Then SOH_FrstProdGrp = CType(SOH_FirstGroupComboBox.SelectedItem, DataRowView)("Code")

        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' Mirrors the first group handler for the last group of the range, reading from its own table
    ''' Dataset2.
    ''' </summary>
    Private Sub SOH_LastGroupComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SOH_LastGroupComboBox.SelectedIndexChanged
        If ScreenLoaded Then SOH_LastProdGrp = CType(SOH_LastGroupComboBox.SelectedItem, DataRowView)("Code")

        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub


End Class
