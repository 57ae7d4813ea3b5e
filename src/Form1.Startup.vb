' Sets up the main form at startup and keeps its settings in step with its controls. Form1_Load
' fills the printer and ODBC data-source lists and makes sure a Labels folder exists beside the
' executable. It then calls LoadCustomConfigDetails, which reads the settings from an .ini file
' named after the executable into form-level fields, and then LoadScreenControls, which copies
' those fields into the controls. The CheckedChanged and TextChanged handlers copy control state
' back into the same fields, mark their tab's dirty flag and enable that tab's save button.
' Because setting controls during startup fires those handlers, LoadScreenControls clears all six
' dirty flags only after every control has been set.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only builds the designer controls; settings and lists are not loaded until Form1_Load runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each PT_ handler follows one pattern: the linked input is enabled only while its option is
    ''' ticked, the option is mirrored into a PT_ field, and the Product Transaction tab is marked
    ''' unsaved. LoadScreenControls also calls these handlers directly with Nothing arguments, so
    ''' they must not read sender or e.
    ''' </summary>
    Private Sub PT_UseDateCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT_UseDateCheckBox.CheckedChanged
        PT_DateTimePicker.Enabled = PT_UseDateCheckBox.Checked
        PT_UseDate = PT_UseDateCheckBox.Checked
        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub
    Private Sub PT_UseReferenceCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT_UseReferenceCheckBox.CheckedChanged
        PT_ReferenceTextBox.Enabled = PT_UseReferenceCheckBox.Checked
        PT_UseReference = PT_UseReferenceCheckBox.Checked
        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub
    ''' <summary>
    ''' The flag is stored as PT_UseBarcodeMask even though the control is named for a barcode,
    ''' matching the ini key read in LoadCustomConfigDetails.
    ''' </summary>
    Private Sub PT_UseBarcodeCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT_UseBarcodeCheckBox.CheckedChanged
        PT_BarcodeMaskTextBox.Enabled = PT_UseBarcodeCheckBox.Checked
        PT_UseBarcodeMask = PT_UseBarcodeCheckBox.Checked
        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both when this radio button gains its check and when it loses it, so
    ''' the fixed-quantity box is disabled again as soon as this option is no longer selected.
    ''' </summary>
    Private Sub PT_FixedQtyRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT_FixedQtyRadioButton.CheckedChanged
        PT_FixedQtyTextBox.Enabled = PT_FixedQtyRadioButton.Checked
        PT_UseFixedQty = PT_FixedQtyRadioButton.Checked
        PT_SaveButton.Enabled = True
        ProductTransactionLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' Each SOH_ range option enables the first and last inputs of its range together, so a range
    ''' bound can only be edited while that filter is on.
    ''' </summary>
    Private Sub SOH_UseGroupCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SOH_UseGroupCheckBox.CheckedChanged
        SOH_FirstGroupComboBox.Enabled = SOH_UseGroupCheckBox.Checked
        SOH_LastGroupComboBox.Enabled = SOH_UseGroupCheckBox.Checked
        SOH_UseProdGrp = SOH_UseGroupCheckBox.Checked
        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub
    Private Sub SOH_UseBinLocCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SOH_UseBinLocCheckBox.CheckedChanged
        SOH_FirstBinLocTextBox.Enabled = SOH_UseBinLocCheckBox.Checked
        SOH_LastBinLocTextBox.Enabled = SOH_UseBinLocCheckBox.Checked
        SOH_UseBinCode = SOH_UseBinLocCheckBox.Checked
        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub
    Private Sub SOH_UseProdCodesCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SOH_UseProdCodesCheckBox.CheckedChanged
        SOH_FirstProdCodeComboBox.Enabled = SOH_UseProdCodesCheckBox.Checked
        SOH_LastProdCodeComboBox.Enabled = SOH_UseProdCodesCheckBox.Checked
        SOH_UseProdCode = SOH_UseProdCodesCheckBox.Checked
        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub
    Private Sub SOH_UseBarcodeMaskCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SOH_UseBarcodeMaskCheckBox.CheckedChanged
        SOH_BarcodeMaskTextBox.Enabled = SOH_UseBarcodeMaskCheckBox.Checked
        SOH_UseBarcodeMask = SOH_UseBarcodeMaskCheckBox.Checked
        SOH_SaveButton.Enabled = True
        StockOnHandLabels_SaveIsDirty = True
    End Sub

    ''' <summary>
    ''' Unlike the other company settings, this one also raises RestartRequired and shows the
    ''' restart label. LoadScreenControls clears both after it sets this box during startup, so
    ''' loading a saved value does not ask for a restart.
    ''' </summary>
    Private Sub UseMultiLocationCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UseMultiLocationCheckBox.CheckedChanged
        DefaultLocationComboBox.Enabled = UseMultiLocationCheckBox.Checked
        DefaultLocation_ToolStripStatusLabel.Visible = UseMultiLocationCheckBox.Checked
        UseMultiLocation = UseMultiLocationCheckBox.Checked
        CompanySetup_SaveIsDirty = True
        CompanySetup_SaveButton.Enabled = True
        RestartRequired = True
        CompanySetup_RestartLabel.Visible = True
    End Sub

    Private Sub UseTaxCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UseTaxCheckBox.CheckedChanged
        TaxTextBox.Enabled = UseTaxCheckBox.Checked
        UseTaxRate = UseTaxCheckBox.Checked
        CompanySetup_SaveIsDirty = True
        CompanySetup_SaveButton.Enabled = True
    End Sub

    ''' <summary>
    ''' The status text uses whatever the printer combo shows at this moment;
    ''' OverridePrinterComboBox_SelectedIndexChanged keeps it current when the chosen printer later
    ''' changes.
    ''' </summary>
    Private Sub OverrideDefaultPrinterCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OverrideDefaultPrinterCheckBox.CheckedChanged
        OverrideDefaultPrinter = OverrideDefaultPrinterCheckBox.Checked
        OverridePrinterComboBox.Enabled = OverrideDefaultPrinter
        If OverrideDefaultPrinter Then
            PrinterToolStripStatusLabel.Text = "Printer: " & OverridePrinterComboBox.Text
        Else
            PrinterToolStripStatusLabel.Text = "Printer: Default"
        End If
        LabelSetup_SaveIsDirty = True
        LabelSetup_SaveButton.Enabled = True
    End Sub

    Private Sub ShowPrinterDialogCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowPrinterDialogCheckBox.CheckedChanged
        ShowPrinterDialog = ShowPrinterDialogCheckBox.Checked
        LabelSetup_SaveIsDirty = True
        LabelSetup_SaveButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Startup order matters here: the lists are filled first, then the settings are read, then the
    ''' controls are set from them, and ScreenLoadingInProgress is cleared only at the very end.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fvi As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
        VersionLabel.Text = fvi.FileVersion
        Dim bits As String
        ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one, so the About text shows the
        ' bitness the program is actually running with.
        If IntPtr.Size = 4 Then
            bits = "32-bit"
        Else
            bits = "64-bit"
        End If
        About_Version_Label.Text = fvi.FileVersion & "  " & bits
        Dim s As String = ""
        ' InstalledPrinters yields the printer names as strings, which become the choices for the
        ' override printer.
        For Each s In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            OverridePrinterComboBox.Items.Add(s)
        Next
        ' The Labels folder is created beside the executable on first run, so later code can rely
        ' on it existing.
        AppLabelPath = Application.StartupPath & "\Labels"
        If Not System.IO.Directory.Exists(AppLabelPath) Then
            System.IO.Directory.CreateDirectory(AppLabelPath)
        End If
        ' The combo is built as user DSNs, then a dashed separator entry, then system DSNs. Each
        ' SortedList keeps its keys sorted, so each group is listed alphabetically.
        Dim user_dsnL As SortedList = GetDataSourceNames(DataSourceType.User)
        Dim user_dsnHeading As New SortedList
        user_dsnHeading.Add("-------------------------", DataSourceType.Separator)
        Dim System_dsnL As SortedList = GetDataSourceNames(DataSourceType.System)

        ' Worked example: 2 user DSNs and 3 system DSNs give numDSN = 6; users fill slots 0 and 1,
        ' the separator goes to slot 2 and the system names to slots 3 to 5. With no DSNs at all
        ' the array still holds just the separator.
        Dim numDSN As Integer = user_dsnL.Count + System_dsnL.Count + user_dsnHeading.Count
        Dim dsnList(numDSN - 1) As String
        user_dsnL.Keys.CopyTo(dsnList, 0)
        user_dsnHeading.Keys.CopyTo(dsnList, user_dsnL.Keys.Count)
        ' The offset adds 1 because the heading list always holds exactly one entry.
        System_dsnL.Keys.CopyTo(dsnList, user_dsnL.Keys.Count + 1)
        For i As Integer = 0 To dsnList.Length - 1
            DSNComboBox.Items.Add(dsnList(i))
        Next
        LoadLabelsCombobox()
        ' LoadCustomConfigDetails must run before LoadScreenControls, because the latter copies
        ' the fields it fills into the controls.
        LoadCustomConfigDetails()

        ' Multi-location support counts as on only when GetAttacheMultiLocation returns exactly
        ' "Y".
        AttacheMultiLocation = (GetAttacheMultiLocation() = "Y")
        LoadScreenControls()
        ' The DSN test handler is run directly with a Nothing sender.
        DSNTestButton_Click(Nothing, e)
        UpdateFontStatusLabel()
        Dim FontMessage As String = "Please go to the 'Setup - Misc' tab" & vbCrLf &
                       "and use the Install Fonts button."
        ' Or evaluates both checks, so both fonts are always tested; the warning appears if either
        ' one is missing.
        If (Not IsFontInstalled(FontNameEAN13)) Or (Not IsFontInstalled(FontNameEAN128)) Then
            MsgBox(FontMessage, MsgBoxStyle.Exclamation, "FastCode: Not all Barcode Fonts are Installed.")
        End If
        ' Called directly with a Nothing EventArgs, after the saved label name has been put into
        ' the combo by LoadScreenControls.
        SelectLabelComboBox_SelectedIndexChanged(sender, Nothing)
        ScreenLoadingInProgress = False
    End Sub

    ''' <summary>
    ''' Walks Software\ODBC\ODBC.INI\ODBC Data Sources under the current user hive for
    ''' DataSourceType.User and under the local machine hive for any other type. The value names in
    ''' that key are the DSN names. If any key along the path is missing, an empty list is returned.
    ''' </summary>
    Public Function GetDataSourceNames(ByVal dsnType As DataSourceType) As SortedList
        Dim temp As New SortedList
        Dim someKey As RegistryKey = Nothing
        If dsnType = DataSourceType.User Then
            someKey = Registry.CurrentUser.OpenSubKey("Software")
        Else
            someKey = Registry.LocalMachine.OpenSubKey("Software")
        End If
        If Not someKey Is Nothing Then
            someKey = someKey.OpenSubKey("ODBC")
            If Not someKey Is Nothing Then
                someKey = someKey.OpenSubKey("ODBC.INI")
                If Not someKey Is Nothing Then
                    someKey = someKey.OpenSubKey("ODBC Data Sources")
                    If Not someKey Is Nothing Then
                        ' Value names are unique within one registry key, so SortedList.Add cannot
                        ' hit a duplicate key here.
                        For Each someValue As String In someKey.GetValueNames
                            temp.Add(someValue, DataSourceType.User)
                        Next
                    End If
                    Try
                        someKey.Close()
                    Catch
                    End Try
                End If
            End If
        End If
        Return temp
    End Function
    ''' <summary>
    ''' The ini path is the executable path with its last four characters (the ".exe") replaced by
    ''' ".ini"; for example C:\Tools\app.exe gives C:\Tools\app.ini. Each setting is read with a
    ''' default and written straight back, so any missing key is created in the file with its
    ''' default value.
    ''' </summary>
    Function LoadCustomConfigDetails() As Boolean
        Dim Success As Boolean = False
        Dim iniFile As New IniFile((Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) & ".ini"))
        PriceCode = iniFile.GetInteger("General", "PriceCode", 0)
        iniFile.WriteInteger("General", "PriceCode", PriceCode)

        OverrideDefaultPrinter = iniFile.GetBoolean("General", "OverrideDefaultPrinter", False)
        iniFile.WriteBoolean("General", "OverrideDefaultPrinter", OverrideDefaultPrinter)
        OverridePrinter = iniFile.GetString("General", "OverridePrinter", "")
        iniFile.WriteString("General", "OverridePrinter", OverridePrinter)
        ShowPrinterDialog = iniFile.GetBoolean("General", "ShowPrinterDialog", False)
        iniFile.WriteBoolean("General", "ShowPrinterDialog", ShowPrinterDialog)

        ' CDbl throws InvalidCastException if the file holds non-numeric text, and nothing here
        ' catches it; the number is parsed using the current culture's format.
        UserTopMargin = CDbl(iniFile.GetString("General", "TopMargin", "4"))
        ' The Double is passed to WriteString and converted to its string form by the implicit
        ' conversion.
        iniFile.WriteString("General", "TopMargin", UserTopMargin)
        UserLeftMargin = CDbl(iniFile.GetString("General", "LeftMargin", "4"))
        iniFile.WriteString("General", "LeftMargin", UserLeftMargin)
        CompanyNameString = iniFile.GetString("General", "CompanyName", "My Company")
        iniFile.WriteString("General", "CompanyName", CompanyNameString)
        DSN = iniFile.GetString("General", "DSN", "")
        iniFile.WriteString("General", "DSN", DSN)
        DefaultLocation = iniFile.GetString("General", "DefaultLocation", "")
        iniFile.WriteString("General", "DefaultLocation", DefaultLocation)
        UseMultiLocation = iniFile.GetBoolean("General", "UseMultiLocation", False)
        iniFile.WriteBoolean("General", "UseMultiLocation", UseMultiLocation)
        TaxRate = CDbl(iniFile.GetString("General", "TaxRate", "10"))
        iniFile.WriteString("General", "TaxRate", TaxRate)
        UseTaxRate = iniFile.GetBoolean("General", "UseTaxRate", False)
        iniFile.WriteBoolean("General", "UseTaxRate", UseTaxRate)
        AllowBlankBarcodes = iniFile.GetBoolean("General", "AllowBlankBarcodes", False)
        iniFile.WriteBoolean("General", "AllowBlankBarcodes", AllowBlankBarcodes)
        LabelName = iniFile.GetString("General", "LabelName", "")
        iniFile.WriteString("General", "LabelName", LabelName)
        ' DebugMode is read but never written back here, so the key only appears in the file if it
        ' is added there by hand.
        DebugMode = iniFile.GetInteger("General", "DebugMode", 0) 'was 1 for debugging
        '******************************************************************************************************
        SP_Quantity = iniFile.GetInteger("SingleProductLabel", "SP_Quantity", 1)
        iniFile.WriteInteger("SingleProductLabel", "SP_Quantity", SP_Quantity)
        '******************************************************************************************************
        SP_RowQuantity = iniFile.GetInteger("SingleProductLabel", "SP_RowQuantity", -1)   '-1 = not set
        iniFile.WriteInteger("SingleProductLabel", "SP_RowQuantity", SP_RowQuantity)   '-1 = not set
        '******************************************************************************************************
        PT_UseDate = iniFile.GetBoolean("ProductTransactionLabels", "PT_UseDate", True)
        iniFile.WriteBoolean("ProductTransactionLabels", "PT_UseDate", PT_UseDate)
        PT_UseReference = iniFile.GetBoolean("ProductTransactionLabels", "PT_UseReference", False)
        iniFile.WriteBoolean("ProductTransactionLabels", "PT_UseReference", PT_UseReference)
        PT_Reference = iniFile.GetString("ProductTransactionLabels", "PT_Reference", "")
        iniFile.WriteString("ProductTransactionLabels", "PT_Reference", PT_Reference)
        PT_UseBarcodeMask = iniFile.GetBoolean("ProductTransactionLabels", "PT_UseBarcodeMask", False)
        iniFile.WriteBoolean("ProductTransactionLabels", "PT_UseBarcodeMask", PT_UseBarcodeMask)
        PT_BarcodeMask = iniFile.GetString("ProductTransactionLabels", "PT_BarcodeMask", "")
        iniFile.WriteString("ProductTransactionLabels", "PT_BarcodeMask", PT_BarcodeMask)
        PT_IncludeGRN = iniFile.GetBoolean("ProductTransactionLabels", "PT_IncludeGRN", True)
        iniFile.WriteBoolean("ProductTransactionLabels", "PT_IncludeGRN", PT_IncludeGRN)
        PT_IncludeSuppInv = iniFile.GetBoolean("ProductTransactionLabels", "PT_IncludeSuppInv", False)
        iniFile.WriteBoolean("ProductTransactionLabels", "PT_IncludeSuppInv", PT_IncludeSuppInv)
        PT_IncludeCustInv = iniFile.GetBoolean("ProductTransactionLabels", "PT_IncludeCustInv", False)
        iniFile.WriteBoolean("ProductTransactionLabels", "PT_IncludeCustInv", PT_IncludeCustInv)
        PT_IncludeProdRecpt = iniFile.GetBoolean("ProductTransactionLabels", "PT_IncludeProdRecpt", False)
        iniFile.WriteBoolean("ProductTransactionLabels", "PT_IncludeProdRecpt", PT_IncludeProdRecpt)

        ' The three quantity sources map to three radio buttons in LoadScreenControls; the
        ' defaults make transaction quantity the selected one.
        PT_UseTransQty = iniFile.GetBoolean("ProductTransactionLabels", "PT_UseTransQty", True)
        iniFile.WriteBoolean("ProductTransactionLabels", "PT_UseTransQty", PT_UseTransQty)
        PT_UseTransQtyWithoutPurchConv = iniFile.GetBoolean("ProductTransactionLabels", "PT_UseTransQtyWithoutPurchConv", False)
        iniFile.WriteBoolean("ProductTransactionLabels", "PT_UseTransQtyWithoutPurchConv", PT_UseTransQtyWithoutPurchConv)
        PT_UseFixedQty = iniFile.GetBoolean("ProductTransactionLabels", "PT_UseFixedQty", False)
        iniFile.WriteBoolean("ProductTransactionLabels", "PT_UseFixedQty", PT_UseFixedQty)
        PT_FixedQty = iniFile.GetInteger("ProductTransactionLabels", "PT_FixedQty", 1)
        iniFile.WriteInteger("ProductTransactionLabels", "PT_FixedQty", PT_FixedQty)
        '******************************************************************************************************
        SOH_UseProdGrp = iniFile.GetBoolean("StockOnHandLabels", "SOH_UseProdGrp", False)
        iniFile.WriteBoolean("StockOnHandLabels", "SOH_UseProdGrp", SOH_UseProdGrp)
        SOH_FrstProdGrp = iniFile.GetString("StockOnHandLabels", "SOH_FrstProdGrp", "")
        iniFile.WriteString("StockOnHandLabels", "SOH_FrstProdGrp", SOH_FrstProdGrp)
        SOH_LastProdGrp = iniFile.GetString("StockOnHandLabels", "SOH_LastProdGrp", "")
        iniFile.WriteString("StockOnHandLabels", "SOH_LastProdGrp", SOH_LastProdGrp)
        SOH_UseBinCode = iniFile.GetBoolean("StockOnHandLabels", "SOH_UseBinCode", False)
        iniFile.WriteBoolean("StockOnHandLabels", "SOH_UseBinCode", SOH_UseBinCode)
        SOH_FrstBinCode = iniFile.GetString("StockOnHandLabels", "SOH_FrstBinCode", "")
        iniFile.WriteString("StockOnHandLabels", "SOH_FrstBinCode", SOH_FrstBinCode)
        SOH_LastBinCode = iniFile.GetString("StockOnHandLabels", "SOH_LastBinCode", "")
        iniFile.WriteString("StockOnHandLabels", "SOH_LastBinCode", SOH_LastBinCode)
        SOH_UseProdCode = iniFile.GetBoolean("StockOnHandLabels", "SOH_UseProdCode", False)
        iniFile.WriteBoolean("StockOnHandLabels", "SOH_UseProdCode", SOH_UseProdCode)
        SOH_FrstProdCode = iniFile.GetString("StockOnHandLabels", "SOH_FrstProdCode", "")
        iniFile.WriteString("StockOnHandLabels", "SOH_FrstProdCode", SOH_FrstProdCode)
        SOH_LastProdCode = iniFile.GetString("StockOnHandLabels", "SOH_LastProdCode", "")
        iniFile.WriteString("StockOnHandLabels", "SOH_LastProdCode", SOH_LastProdCode)
        SOH_BarcodeMask = iniFile.GetString("StockOnHandLabels", "SOH_BarcodeMask", "")
        iniFile.WriteString("StockOnHandLabels", "SOH_BarcodeMask", SOH_BarcodeMask)
        SOH_UseBarcodeMask = iniFile.GetBoolean("StockOnHandLabels", "SOH_UseBarcodeMask", False)
        iniFile.WriteBoolean("StockOnHandLabels", "SOH_UseBarcodeMask", SOH_UseBarcodeMask)
        SOH_UseQtyInStock = iniFile.GetBoolean("StockOnHandLabels", "SOH_UseQtyInStock", True)
        iniFile.WriteBoolean("StockOnHandLabels", "SOH_UseQtyInStock", SOH_UseQtyInStock)
        SOH_UseOneLabel = iniFile.GetBoolean("StockOnHandLabels", "SOH_UseOneLabel", False)
        iniFile.WriteBoolean("StockOnHandLabels", "SOH_UseOneLabel", SOH_UseOneLabel)
        SOH_UseOneLabelIncZero = iniFile.GetBoolean("StockOnHandLabels", "SOH_UseOneLabelIncZero", False)
        iniFile.WriteBoolean("StockOnHandLabels", "SOH_UseOneLabelIncZero", SOH_UseOneLabelIncZero)
        '******************************************************************************************************
        EBS_FlagNumbers1 = iniFile.GetString("EANBarcodeSeries", "EBS_FlagNumbers", "20")
        iniFile.WriteString("EANBarcodeSeries", "EBS_FlagNumbers", EBS_FlagNumbers1)
        EBS_FirstProduct1 = iniFile.GetInteger("EANBarcodeSeries", "EBS_FirstProduct", 0)
        iniFile.WriteInteger("EANBarcodeSeries", "EBS_FirstProduct", EBS_FirstProduct1)
        EBS_ProductRequired1 = iniFile.GetInteger("EANBarcodeSeries", "EBS_ProductRequired", 20)
        iniFile.WriteInteger("EANBarcodeSeries", "EBS_ProductRequired", EBS_ProductRequired1)
        '******************************************************************************************************

        Misc_SaveIsDirty = False
        ' The Write calls above are not user edits, so the Misc, Company Setup and Label Setup
        ' flags and buttons are reset here.
        Misc_SaveButton.Enabled = False
        CompanySetup_SaveIsDirty = False
        CompanySetup_SaveButton.Enabled = False
        LabelSetup_SaveIsDirty = False
        LabelSetup_SaveButton.Enabled = False
        Return Success
    End Function

    ''' <summary>
    ''' For each setting, the control is set from its field and then its handler is called directly.
    ''' Setting Checked to its current value fires no CheckedChanged, so without the direct call the
    ''' linked controls could stay enabled or disabled wrongly.
    ''' </summary>
    Function LoadScreenControls() As Boolean
        'this code should only be run when the application has just been loaded and not when any changes have been made
        'If no changes have been made ie the form has just been exitted then make sure that save controls have a false setback.
        'When things are put onto the screen they often get put onto the saved data as well. This has to be avoided.
        Dim Success As Boolean = False
        ' These run before the SelectedValue assignments below for locations, groups and products;
        ' SelectedValue can only select a value that is already in the combo's list.
        Load_Locations()
        Load_Product_Groups()
        Load_Products()
        PriceCodeTextBox.Text = CType(PriceCode, String)

        OverrideDefaultPrinterCheckBox.Checked = OverrideDefaultPrinter
        OverrideDefaultPrinterCheckBox_CheckedChanged(Nothing, Nothing)
        ShowPrinterDialogCheckBox.Checked = ShowPrinterDialog
        ShowPrinterDialogCheckBox_CheckedChanged(Nothing, Nothing)
        OverridePrinterComboBox.Text = OverridePrinter
        LeftMarginTextBox.Text = CStr(UserLeftMargin)
        TopMarginTextBox.Text = CStr(UserTopMargin)
        CompanyNameTextBox.Text = CompanyNameString
        DSNComboBox.Text = DSN
        ODBC_ToolStripStatusLabel.Text = "ODBC DSN: " & DSN
        ' If the saved location is not in the list, the combo does not select it, but the status
        ' label still shows the saved text.
        DefaultLocationComboBox.SelectedValue = DefaultLocation
        DefaultLocation_ToolStripStatusLabel.Text = "Location: " & DefaultLocation
        UseMultiLocationCheckBox.Checked = UseMultiLocation
        UseMultiLocationCheckBox_CheckedChanged(Nothing, Nothing)
        DefaultLocation_ToolStripStatusLabel.Visible = UseMultiLocation
        TaxTextBox.Text = CType(TaxRate, String)
        UseTaxCheckBox.Checked = UseTaxRate
        UseTaxCheckBox_CheckedChanged(Nothing, Nothing)
        Misc_AllowBlankBarcodesCheckBox.Checked = AllowBlankBarcodes
        SelectLabelComboBox.SelectedItem = LabelName
        SelectedLabel_ToolStripStatusLabel.Text = "Label: " & LabelName
        SP_LabelQuantityTextBox.Text = CType(SP_Quantity, String)
        ' Worked example with LabelsDown = 8: a stored -1 becomes 8, a stored 12 becomes 8, and a
        ' stored 3 stays 3.
        If SP_RowQuantity < 1 Or SP_RowQuantity > LabelsDown Then
            SP_RowQuantity = LabelsDown
        End If
        SP_RowQuantityTextBox.Text = CType(SP_RowQuantity, String)
        LabelBarcode.Text = ""
        SP_SelectProductComboBox_SelectedIndexChanged(Nothing, Nothing)
        PT_UseDateCheckBox.Checked = PT_UseDate
        PT_UseDateCheckBox_CheckedChanged(Nothing, Nothing)
        PT_UseReferenceCheckBox.Checked = PT_UseReference
        PT_UseReferenceCheckBox_CheckedChanged(Nothing, Nothing)
        PT_ReferenceTextBox.Text = PT_Reference
        PT_UseBarcodeCheckBox.Checked = PT_UseBarcodeMask
        PT_UseBarcodeCheckBox_CheckedChanged(Nothing, Nothing)
        PT_BarcodeMaskTextBox.Text = PT_BarcodeMask
        PT_IncludeCustInvCheckBox.Checked = PT_IncludeCustInv
        PT_IncludeGRNCheckBox.Checked = PT_IncludeGRN
        PT_IncludeSuppInvCheckBox.Checked = PT_IncludeSuppInv
        PT_IncludeProdRecptsCheckBox.Checked = PT_IncludeProdRecpt
        ' Each quantity mode has its own flag, and each flag is assigned to its own radio button
        ' in this order.
        PT_TransQtyRadioButton.Checked = PT_UseTransQty
        PT_TransQtyNoPurchConvRadioButton.Checked = PT_UseTransQtyWithoutPurchConv
        PT_FixedQtyRadioButton.Checked = PT_UseFixedQty
        PT_FixedQtyRadioButton_CheckedChanged(Nothing, Nothing)
        PT_FixedQtyTextBox.Text = CType(PT_FixedQty, String)
        SOH_UseGroupCheckBox.Checked = SOH_UseProdGrp
        SOH_UseGroupCheckBox_CheckedChanged(Nothing, Nothing)
        SOH_UseBinLocCheckBox.Checked = SOH_UseBinCode
        SOH_UseBinLocCheckBox_CheckedChanged(Nothing, Nothing)
        SOH_UseProdCodesCheckBox.Checked = SOH_UseProdCode
        SOH_UseProdCodesCheckBox_CheckedChanged(Nothing, Nothing)
        SOH_UseBarcodeMaskCheckBox.Checked = SOH_UseBarcodeMask
        SOH_UseBarcodeMaskCheckBox_CheckedChanged(Nothing, Nothing)
        SOH_FirstGroupComboBox.SelectedValue = SOH_FrstProdGrp
        SOH_LastGroupComboBox.SelectedValue = SOH_LastProdGrp
        SOH_FirstBinLocTextBox.Text = SOH_FrstBinCode
        SOH_LastBinLocTextBox.Text = SOH_LastBinCode
        SOH_FirstProdCodeComboBox.SelectedValue = SOH_FrstProdCode
        SOH_LastProdCodeComboBox.SelectedValue = SOH_LastProdCode
        SOH_BarcodeMaskTextBox.Text = SOH_BarcodeMask
        SOH_QtyInStkRadioButton.Checked = SOH_UseQtyInStock
        SOH_OneLabelRadioButton.Checked = SOH_UseOneLabel
        SOH_OneLabelIncZeroRadioButton.Checked = SOH_UseOneLabelIncZero
        EBS_Flag_Numbers_Box.Text = EBS_FlagNumbers1
        ' The first product number is padded to five digits. For example, 42 gives "0000042", and
        ' the last five characters are "00042". A number with more than five digits keeps only its
        ' last five, so 123456 shows "23456".
        EBS_FirstProductFirst = EBS_FirstProduct1.ToString
        EBS_FirstProduct = "00000" & EBS_FirstProductFirst
        EBS_firstProductRight = EBS_FirstProduct.Substring(EBS_FirstProduct.Length - 5, 5)
        EBS_Product_Number_text.Text = EBS_firstProductRight
        EBS_Product_Numbers_Box.Text = CStr(EBS_ProductRequired1)
        ' The flags below are cleared last, because the assignments above fired handlers that set
        ' them and enabled the save buttons.
        ScreenLoaded = True
        Misc_SaveIsDirty = False
        Misc_SaveButton.Enabled = False
        CompanySetup_SaveIsDirty = False
        CompanySetup_SaveButton.Enabled = False
        ' The restart request raised by the multi-location handler during loading is dropped here,
        ' because nothing has actually changed.
        RestartRequired = False
        CompanySetup_RestartLabel.Visible = False
        LabelSetup_SaveIsDirty = False
        LabelSetup_SaveButton.Enabled = False
        SP_SaveButton.Enabled = False
        SingleProductLabels_SaveIsDirty = False
        PT_SaveButton.Enabled = False
        ProductTransactionLabels_SaveIsDirty = False
        SOH_SaveButton.Enabled = False
        StockOnHandLabels_SaveIsDirty = False
        LabelFolderLinkLabel.Text = AppLabelPath
        ' The folder path is also stored as the link data of the label's first link.
        LabelFolderLinkLabel.Links(0).LinkData = AppLabelPath
        ' The debug label is shown only for a level above 0; the default of 0 keeps it hidden.
        DebugModeLabel.Visible = (DebugMode > 0)
        DebugModeLabel.Text = "Debug Mode Level = " & DebugMode.ToString
        ' TestRegistration runs before GetRegistrationString is read for the status text.
        Registration.TestRegistration()
        RegistrationLabel.Text = "Status: " + Registration.GetRegistrationString()
        Return Success
    End Function

    ''' <summary>
    ''' Text that is not a whole number leaves PriceCode at its last valid value, but the tab is
    ''' still marked unsaved. For example, typing "12a" after "12" keeps 12, and saving then writes
    ''' 12.
    ''' </summary>
    Private Sub PriceCodeTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PriceCodeTextBox.TextChanged
        Try
            PriceCode = CType(PriceCodeTextBox.Text, Integer)
        Catch
        End Try
        LabelSetup_SaveIsDirty = True
        LabelSetup_SaveButton.Enabled = True
    End Sub
    ''' <summary>
    ''' Writes only the label-setup keys: price code, printer override, printer dialog, margins and
    ''' label name. The other tabs' keys are left as they are in the file.
    ''' </summary>
    Private Sub LabelSetup_SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelSetup_SaveButton.Click
        Dim iniFile As New IniFile((Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) & ".ini"))
        iniFile.WriteInteger("General", "PriceCode", PriceCode)
        iniFile.WriteBoolean("General", "OverrideDefaultPrinter", OverrideDefaultPrinter)
        iniFile.WriteString("General", "OverridePrinter", OverridePrinter)
        iniFile.WriteBoolean("General", "ShowPrinterDialog", ShowPrinterDialog)
        iniFile.WriteString("General", "TopMargin", UserTopMargin)
        iniFile.WriteString("General", "LeftMargin", UserLeftMargin)
        iniFile.WriteString("General", "LabelName", LabelName)
        LabelSetup_SaveIsDirty = False
        LabelSetup_SaveButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the same ini file in Notepad. Edits made there are not read back into the form's
    ''' fields by this handler.
    ''' </summary>
    Private Sub OpenCofigFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenCofigFileButton.Click
        Dim iniFileName As String = (Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) & ".ini")
        System.Diagnostics.Process.Start("notepad.exe", iniFileName)

    End Sub

    ''' <summary>
    ''' The selection is stored even while the override is off, and the status text names it only
    ''' while the override is on.
    ''' </summary>
    Private Sub OverridePrinterComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverridePrinterComboBox.SelectedIndexChanged
        OverridePrinter = OverridePrinterComboBox.Text
        If OverrideDefaultPrinter Then
            PrinterToolStripStatusLabel.Text = "Printer: " & OverridePrinterComboBox.Text
        Else
            PrinterToolStripStatusLabel.Text = "Printer: Default"
        End If
        LabelSetup_SaveIsDirty = True
        LabelSetup_SaveButton.Enabled = True
    End Sub

    ''' <summary>
    ''' As with the price code, text that does not convert (an empty box, or "abc") keeps the
    ''' previous margin. "3.5" is parsed using the current culture's decimal separator.
    ''' </summary>
    Private Sub TopMarginTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopMarginTextBox.TextChanged
        Try
            UserTopMargin = CType(TopMarginTextBox.Text, Double)
        Catch
        End Try
        LabelSetup_SaveIsDirty = True
        LabelSetup_SaveButton.Enabled = True
    End Sub

    Private Sub LeftMarginTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LeftMarginTextBox.TextChanged
        Try
            UserLeftMargin = CType(LeftMarginTextBox.Text, Double)
        Catch
        End Try
        LabelSetup_SaveIsDirty = True
        LabelSetup_SaveButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Every keystroke updates CompanyNameString, including an empty box, and marks Company Setup
    ''' as unsaved.
    ''' </summary>
    Private Sub CompanyNameTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CompanyNameTextBox.TextChanged
        CompanyNameString = CompanyNameTextBox.Text
        CompanySetup_SaveIsDirty = True
        CompanySetup_SaveButton.Enabled = True
    End Sub

    Dim BarcodeNumber1 As String = ""
    ''' <summary>
    ''' The dirty flags start True and are set False by LoadCustomConfigDetails and
    ''' LoadScreenControls, so each one becomes True again only after a change made after loading.
    ''' </summary>
    Dim LabelSetup_SaveIsDirty As Boolean = True
    Dim CompanySetup_SaveIsDirty As Boolean = True
    Dim Misc_SaveIsDirty As Boolean = True
    Dim SingleProductLabels_SaveIsDirty As Boolean = True
    Dim ProductTransactionLabels_SaveIsDirty As Boolean = True
    Dim StockOnHandLabels_SaveIsDirty As Boolean = True
    Dim ExceptionMessage As String = ""
    ''' <summary>
    ''' Stays "NotSelected" until other code assigns a label type.
    ''' </summary>
    Public LabelType As String = "NotSelected"
    Public Enum LabelElementType
        Text
        Barcode
        ExtendedBarcode
        Rectangle
    End Enum
    ''' <summary>
    ''' Members number from 0 in declaration order, so inserting one renumbers every member after it
    ''' for anything that stores these values as integers.
    ''' </summary>
    Public Enum LabelFieldNames
        None
        Custom
        CustomBarcode
        ProductNumber
        ProductDescription
        Price
        Reference
        TransactionDate
        TransactionQuantity
        BarcodeString
        TodaysDate
        FixedQuantity
        NumberOfLines
        PackQuantity
        PermissibleLetter
        ItemLocation
        ItemBinCode
        ItemQtyInStock
        RowNumber
        CustFld1
        CustFld2
        CustFld3
        CustFld4
        CustFld5
        CustFld6
        CustFld7
        CustFld8
        CustFld9
        WrCustFld1
        WrCustFld2
        WrCustFld3
        WrCustFld4
        WrCustFld5
        WrCustFld6
        WrCustFld7
        WrCustFld8
        WrCustFld9
        SEP    'this is a separator option for the combobox lists.
    End Enum
    ''' <summary>
    ''' In VB the bound is the upper index, so the array has MaxElements + 1 slots, numbered 0 to
    ''' MaxElements.
    ''' </summary>
    Dim LabelElements(MaxElements) As LabelElement

    ''' <summary>
    ''' Starts True and is set False only at the end of Form1_Load.
    ''' </summary>
    Dim ScreenLoadingInProgress As Boolean = True
    Dim RestartRequired As Boolean = False
    ''' <summary>
    ''' These file names are passed to IsFontInstalled at load; if either one is missing, the
    ''' install-fonts warning is shown.
    ''' </summary>
    Dim FontNameEAN13 As String = "ean-sh.ttf"
    Dim FontNameEAN128 As String = "Code128bWin.ttf"

End Class
