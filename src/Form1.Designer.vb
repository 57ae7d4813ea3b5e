Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.SelectedLabel_ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DefaultLocation_ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ODBC_ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PrinterToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_Single_Product = New System.Windows.Forms.TabPage()
        Me.BarcodeChecker = New System.Windows.Forms.Label()
        Me.LabelBarcode = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SP_RowQuantityTextBox = New System.Windows.Forms.TextBox()
        Me.SP_Label_Row_Qty = New System.Windows.Forms.Label()
        Me.ShowBordersCheckBox = New System.Windows.Forms.CheckBox()
        Me.SP_SingleLabelButton = New System.Windows.Forms.Button()
        Me.SP_PrintPreviewButton = New System.Windows.Forms.Button()
        Me.SP_SaveButton = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SP_Label_Label_Qty = New System.Windows.Forms.Label()
        Me.SP_LabelQuantityTextBox = New System.Windows.Forms.TextBox()
        Me.SP_PrintButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SP_SelectProductComboBox = New System.Windows.Forms.ComboBox()
        Me.TabPage_Product_Transaction = New System.Windows.Forms.TabPage()
        Me.PT_SaveButton = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PT_PrintButton = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PT_FixedQtyTextBox = New System.Windows.Forms.TextBox()
        Me.PT_FixedQtyRadioButton = New System.Windows.Forms.RadioButton()
        Me.PT_TransQtyNoPurchConvRadioButton = New System.Windows.Forms.RadioButton()
        Me.PT_TransQtyRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PT_IncludeCustInvCheckBox = New System.Windows.Forms.CheckBox()
        Me.PT_IncludeGRNCheckBox = New System.Windows.Forms.CheckBox()
        Me.PT_IncludeSuppInvCheckBox = New System.Windows.Forms.CheckBox()
        Me.PT_IncludeProdRecptsCheckBox = New System.Windows.Forms.CheckBox()
        Me.PT_BarcodeMaskTextBox = New System.Windows.Forms.TextBox()
        Me.PT_UseBarcodeCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PT_ReferenceTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PT_DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.PT_UseReferenceCheckBox = New System.Windows.Forms.CheckBox()
        Me.PT_UseDateCheckBox = New System.Windows.Forms.CheckBox()
        Me.TabPage_Stock_on_hand = New System.Windows.Forms.TabPage()
        Me.SOH_SaveButton = New System.Windows.Forms.Button()
        Me.SOH_PrintButton = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.SOH_OneLabelIncZeroRadioButton = New System.Windows.Forms.RadioButton()
        Me.SOH_OneLabelRadioButton = New System.Windows.Forms.RadioButton()
        Me.SOH_QtyInStkRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SOH_BarcodeMaskTextBox = New System.Windows.Forms.TextBox()
        Me.SOH_UseBarcodeMaskCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.SOH_LastProdCodeComboBox = New System.Windows.Forms.ComboBox()
        Me.SOH_FirstProdCodeComboBox = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.SOH_UseProdCodesCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SOH_UseBinLocCheckBox = New System.Windows.Forms.CheckBox()
        Me.SOH_LastBinLocTextBox = New System.Windows.Forms.TextBox()
        Me.SOH_FirstBinLocTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SOH_LastGroupComboBox = New System.Windows.Forms.ComboBox()
        Me.SOH_FirstGroupComboBox = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SOH_UseGroupCheckBox = New System.Windows.Forms.CheckBox()
        Me.EAN_Barcode_Series = New System.Windows.Forms.TabPage()
        Me.EBS_Quantity = New System.Windows.Forms.Label()
        Me.EBS_Product_Number_text = New System.Windows.Forms.TextBox()
        Me.EBS_Product_Number = New System.Windows.Forms.Label()
        Me.EBS_Flag_Numbers_Box = New System.Windows.Forms.TextBox()
        Me.EBS_Heading = New System.Windows.Forms.Label()
        Me.EBS_Flag_Numbers = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.EBS_Product_Numbers_Box = New System.Windows.Forms.TextBox()
        Me.EBS_Results_Button = New System.Windows.Forms.Button()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.EBS_Results_Box = New System.Windows.Forms.RichTextBox()
        Me.Setup = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.ShowPrinterDialogCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.LabelFolderLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.OverridePrinterComboBox = New System.Windows.Forms.ComboBox()
        Me.OverrideDefaultPrinterCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.LabelTypeLabel = New System.Windows.Forms.Label()
        Me.ReloadLabelButton = New System.Windows.Forms.Button()
        Me.SelectedLabelFilenameLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.SelectedLabelDescriptionLabel = New System.Windows.Forms.Label()
        Me.SelectLabelComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LeftMarginTextBox = New System.Windows.Forms.TextBox()
        Me.TopMarginTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PriceCodeTextBox = New System.Windows.Forms.TextBox()
        Me.LabelSetup_SaveButton = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.CompanySetup_RestartLabel = New System.Windows.Forms.Label()
        Me.CompanySetup_SaveButton = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.ODBCConnectionResultPictureBox = New System.Windows.Forms.PictureBox()
        Me.DSNComboBox = New System.Windows.Forms.ComboBox()
        Me.DSNTestButton = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TaxTextBox = New System.Windows.Forms.TextBox()
        Me.UseTaxCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.CompanyNameTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DefaultLocationComboBox = New System.Windows.Forms.ComboBox()
        Me.UseMultiLocationCheckBox = New System.Windows.Forms.CheckBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.FontStatusLabel = New System.Windows.Forms.Label()
        Me.InstallFontsButton = New System.Windows.Forms.Button()
        Me.OpenCofigFileButton = New System.Windows.Forms.Button()
        Me.Misc_SaveButton = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Misc_AllowBlankBarcodesCheckBox = New System.Windows.Forms.CheckBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.RegistrationLabel = New System.Windows.Forms.Label()
        Me.DebugModeLabel = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ACSwebsiteLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.About_Version_Label = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Single_Product.SuspendLayout()
        Me.TabPage_Product_Transaction.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage_Stock_on_hand.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.EAN_Barcode_Series.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.Setup.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.ODBCConnectionResultPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectedLabel_ToolStripStatusLabel, Me.DefaultLocation_ToolStripStatusLabel, Me.ODBC_ToolStripStatusLabel, Me.PrinterToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 461)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(921, 24)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'SelectedLabel_ToolStripStatusLabel
        '
        Me.SelectedLabel_ToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.SelectedLabel_ToolStripStatusLabel.Name = "SelectedLabel_ToolStripStatusLabel"
        Me.SelectedLabel_ToolStripStatusLabel.Size = New System.Drawing.Size(195, 19)
        Me.SelectedLabel_ToolStripStatusLabel.Text = "SelectedLabel_ToolStripStatusLabel"
        '
        'DefaultLocation_ToolStripStatusLabel
        '
        Me.DefaultLocation_ToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.DefaultLocation_ToolStripStatusLabel.Name = "DefaultLocation_ToolStripStatusLabel"
        Me.DefaultLocation_ToolStripStatusLabel.Size = New System.Drawing.Size(207, 19)
        Me.DefaultLocation_ToolStripStatusLabel.Text = "DefaultLocation_ToolStripStatusLabel"
        '
        'ODBC_ToolStripStatusLabel
        '
        Me.ODBC_ToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ODBC_ToolStripStatusLabel.Name = "ODBC_ToolStripStatusLabel"
        Me.ODBC_ToolStripStatusLabel.Size = New System.Drawing.Size(155, 19)
        Me.ODBC_ToolStripStatusLabel.Text = "ODBC_ToolStripStatusLabel"
        '
        'PrinterToolStripStatusLabel
        '
        Me.PrinterToolStripStatusLabel.Name = "PrinterToolStripStatusLabel"
        Me.PrinterToolStripStatusLabel.Size = New System.Drawing.Size(149, 19)
        Me.PrinterToolStripStatusLabel.Text = "PrinterToolStripStatusLabel"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_Single_Product)
        Me.TabControl1.Controls.Add(Me.TabPage_Product_Transaction)
        Me.TabControl1.Controls.Add(Me.TabPage_Stock_on_hand)
        Me.TabControl1.Controls.Add(Me.EAN_Barcode_Series)
        Me.TabControl1.Controls.Add(Me.Setup)
        Me.TabControl1.Location = New System.Drawing.Point(0, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(594, 445)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage_Single_Product
        '
        Me.TabPage_Single_Product.Controls.Add(Me.BarcodeChecker)
        Me.TabPage_Single_Product.Controls.Add(Me.LabelBarcode)
        Me.TabPage_Single_Product.Controls.Add(Me.Label2)
        Me.TabPage_Single_Product.Controls.Add(Me.SP_RowQuantityTextBox)
        Me.TabPage_Single_Product.Controls.Add(Me.SP_Label_Row_Qty)
        Me.TabPage_Single_Product.Controls.Add(Me.ShowBordersCheckBox)
        Me.TabPage_Single_Product.Controls.Add(Me.SP_SingleLabelButton)
        Me.TabPage_Single_Product.Controls.Add(Me.SP_PrintPreviewButton)
        Me.TabPage_Single_Product.Controls.Add(Me.SP_SaveButton)
        Me.TabPage_Single_Product.Controls.Add(Me.Label16)
        Me.TabPage_Single_Product.Controls.Add(Me.SP_Label_Label_Qty)
        Me.TabPage_Single_Product.Controls.Add(Me.SP_LabelQuantityTextBox)
        Me.TabPage_Single_Product.Controls.Add(Me.SP_PrintButton)
        Me.TabPage_Single_Product.Controls.Add(Me.Label1)
        Me.TabPage_Single_Product.Controls.Add(Me.SP_SelectProductComboBox)
        Me.TabPage_Single_Product.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Single_Product.Name = "TabPage_Single_Product"
        Me.TabPage_Single_Product.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Single_Product.Size = New System.Drawing.Size(586, 419)
        Me.TabPage_Single_Product.TabIndex = 0
        Me.TabPage_Single_Product.Text = "Single Product Labels"
        Me.TabPage_Single_Product.UseVisualStyleBackColor = True
        '
        'BarcodeChecker
        '
        Me.BarcodeChecker.AutoSize = True
        Me.BarcodeChecker.ForeColor = System.Drawing.Color.Red
        Me.BarcodeChecker.Location = New System.Drawing.Point(321, 103)
        Me.BarcodeChecker.Name = "BarcodeChecker"
        Me.BarcodeChecker.Size = New System.Drawing.Size(0, 13)
        Me.BarcodeChecker.TabIndex = 28
        Me.BarcodeChecker.Visible = False
        '
        'LabelBarcode
        '
        Me.LabelBarcode.AutoSize = True
        Me.LabelBarcode.Location = New System.Drawing.Point(164, 103)
        Me.LabelBarcode.Name = "LabelBarcode"
        Me.LabelBarcode.Size = New System.Drawing.Size(73, 13)
        Me.LabelBarcode.TabIndex = 27
        Me.LabelBarcode.Text = "LabelBarcode"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(108, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(MaxElements, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Barcode:"
        '
        'SP_RowQuantityTextBox
        '
        Me.SP_RowQuantityTextBox.Location = New System.Drawing.Point(111, 168)
        Me.SP_RowQuantityTextBox.Name = "SP_RowQuantityTextBox"
        Me.SP_RowQuantityTextBox.Size = New System.Drawing.Size(60, 20)
        Me.SP_RowQuantityTextBox.TabIndex = 25
        Me.SP_RowQuantityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.SP_RowQuantityTextBox, "Numbr of Rows to print for an A4 Sheet of Labels.")
        '
        'SP_Label_Row_Qty
        '
        Me.SP_Label_Row_Qty.AutoSize = True
        Me.SP_Label_Row_Qty.Location = New System.Drawing.Point(20, 171)
        Me.SP_Label_Row_Qty.Name = "SP_Label_Row_Qty"
        Me.SP_Label_Row_Qty.Size = New System.Drawing.Size(86, 13)
        Me.SP_Label_Row_Qty.TabIndex = 24
        Me.SP_Label_Row_Qty.Text = "Number of Rows"
        '
        'ShowBordersCheckBox
        '
        Me.ShowBordersCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ShowBordersCheckBox.AutoSize = True
        Me.ShowBordersCheckBox.Location = New System.Drawing.Point(476, 206)
        Me.ShowBordersCheckBox.Name = "ShowBordersCheckBox"
        Me.ShowBordersCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowBordersCheckBox.Size = New System.Drawing.Size(92, 17)
        Me.ShowBordersCheckBox.TabIndex = 23
        Me.ShowBordersCheckBox.Text = "Show Borders"
        Me.ShowBordersCheckBox.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.ShowBordersCheckBox, "Print a label border to assist with verifying the layout.")
        Me.ShowBordersCheckBox.UseVisualStyleBackColor = True
        '
        'SP_SingleLabelButton
        '
        Me.SP_SingleLabelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SP_SingleLabelButton.Location = New System.Drawing.Point(478, 242)
        Me.SP_SingleLabelButton.Name = "SP_SingleLabelButton"
        Me.SP_SingleLabelButton.Size = New System.Drawing.Size(90, 39)
        Me.SP_SingleLabelButton.TabIndex = 22
        Me.SP_SingleLabelButton.Text = "Preview Single Label"
        Me.ToolTip1.SetToolTip(Me.SP_SingleLabelButton, "Preview a single label from a sheet of labels.")
        Me.SP_SingleLabelButton.UseVisualStyleBackColor = True
        '
        'SP_PrintPreviewButton
        '
        Me.SP_PrintPreviewButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SP_PrintPreviewButton.Location = New System.Drawing.Point(478, 301)
        Me.SP_PrintPreviewButton.Name = "SP_PrintPreviewButton"
        Me.SP_PrintPreviewButton.Size = New System.Drawing.Size(90, 40)
        Me.SP_PrintPreviewButton.TabIndex = 19
        Me.SP_PrintPreviewButton.Text = "Preview"
        Me.ToolTip1.SetToolTip(Me.SP_PrintPreviewButton, "Preview the label or sheet of labels.")
        Me.SP_PrintPreviewButton.UseVisualStyleBackColor = True
        '
        'SP_SaveButton
        '
        Me.SP_SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SP_SaveButton.Location = New System.Drawing.Point(404, 364)
        Me.SP_SaveButton.Name = "SP_SaveButton"
        Me.SP_SaveButton.Size = New System.Drawing.Size(49, 23)
        Me.SP_SaveButton.TabIndex = 18
        Me.SP_SaveButton.Text = "Save"
        Me.SP_SaveButton.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(185, 17)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Print Labels for one Product"
        '
        'SP_Label_Label_Qty
        '
        Me.SP_Label_Label_Qty.AutoSize = True
        Me.SP_Label_Label_Qty.Location = New System.Drawing.Point(20, 128)
        Me.SP_Label_Label_Qty.Name = "SP_Label_Label_Qty"
        Me.SP_Label_Label_Qty.Size = New System.Drawing.Size(75, 13)
        Me.SP_Label_Label_Qty.TabIndex = 4
        Me.SP_Label_Label_Qty.Text = "Label Quantity"
        '
        'SP_LabelQuantityTextBox
        '
        Me.SP_LabelQuantityTextBox.Location = New System.Drawing.Point(111, 125)
        Me.SP_LabelQuantityTextBox.Name = "SP_LabelQuantityTextBox"
        Me.SP_LabelQuantityTextBox.Size = New System.Drawing.Size(60, 20)
        Me.SP_LabelQuantityTextBox.TabIndex = 3
        Me.SP_LabelQuantityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.SP_LabelQuantityTextBox, "Quanity of continuous labels to print.")
        '
        'SP_PrintButton
        '
        Me.SP_PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SP_PrintButton.Location = New System.Drawing.Point(478, 352)
        Me.SP_PrintButton.Name = "SP_PrintButton"
        Me.SP_PrintButton.Size = New System.Drawing.Size(90, 46)
        Me.SP_PrintButton.TabIndex = 2
        Me.SP_PrintButton.Text = "Print"
        Me.ToolTip1.SetToolTip(Me.SP_PrintButton, "Print the labels or sheet of labels.")
        Me.SP_PrintButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Product"
        '
        'SP_SelectProductComboBox
        '
        Me.SP_SelectProductComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.SP_SelectProductComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.SP_SelectProductComboBox.FormattingEnabled = True
        Me.SP_SelectProductComboBox.Location = New System.Drawing.Point(111, 75)
        Me.SP_SelectProductComboBox.Name = "SP_SelectProductComboBox"
        Me.SP_SelectProductComboBox.Size = New System.Drawing.Size(389, 21)
        Me.SP_SelectProductComboBox.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.SP_SelectProductComboBox, "Select product for label printing.")
        '
        'TabPage_Product_Transaction
        '
        Me.TabPage_Product_Transaction.Controls.Add(Me.PT_SaveButton)
        Me.TabPage_Product_Transaction.Controls.Add(Me.Label18)
        Me.TabPage_Product_Transaction.Controls.Add(Me.Label7)
        Me.TabPage_Product_Transaction.Controls.Add(Me.Label6)
        Me.TabPage_Product_Transaction.Controls.Add(Me.PT_PrintButton)
        Me.TabPage_Product_Transaction.Controls.Add(Me.GroupBox2)
        Me.TabPage_Product_Transaction.Controls.Add(Me.GroupBox1)
        Me.TabPage_Product_Transaction.Controls.Add(Me.PT_BarcodeMaskTextBox)
        Me.TabPage_Product_Transaction.Controls.Add(Me.PT_UseBarcodeCheckBox)
        Me.TabPage_Product_Transaction.Controls.Add(Me.Label5)
        Me.TabPage_Product_Transaction.Controls.Add(Me.PT_ReferenceTextBox)
        Me.TabPage_Product_Transaction.Controls.Add(Me.Label4)
        Me.TabPage_Product_Transaction.Controls.Add(Me.Label3)
        Me.TabPage_Product_Transaction.Controls.Add(Me.PT_DateTimePicker)
        Me.TabPage_Product_Transaction.Controls.Add(Me.PT_UseReferenceCheckBox)
        Me.TabPage_Product_Transaction.Controls.Add(Me.PT_UseDateCheckBox)
        Me.TabPage_Product_Transaction.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Product_Transaction.Name = "TabPage_Product_Transaction"
        Me.TabPage_Product_Transaction.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Product_Transaction.Size = New System.Drawing.Size(586, 419)
        Me.TabPage_Product_Transaction.TabIndex = 1
        Me.TabPage_Product_Transaction.Text = "Product Transaction Labels"
        Me.TabPage_Product_Transaction.UseVisualStyleBackColor = True
        '
        'PT_SaveButton
        '
        Me.PT_SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PT_SaveButton.Location = New System.Drawing.Point(403, 363)
        Me.PT_SaveButton.Name = "PT_SaveButton"
        Me.PT_SaveButton.Size = New System.Drawing.Size(49, 23)
        Me.PT_SaveButton.TabIndex = 18
        Me.PT_SaveButton.Text = "Save"
        Me.PT_SaveButton.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(67, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(286, 17)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Print Labels based on Product Trandactions"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(382, 134)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(153, 26)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "e.g. 20 will only allow barcodes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "starting with 20 to print."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(382, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(173, 39)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Customer or Supplier Invoice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Number, Goods Received Number," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or Produ" & _
            "ct Receipt Reference." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PT_PrintButton
        '
        Me.PT_PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PT_PrintButton.Location = New System.Drawing.Point(481, 353)
        Me.PT_PrintButton.Name = "PT_PrintButton"
        Me.PT_PrintButton.Size = New System.Drawing.Size(89, 43)
        Me.PT_PrintButton.TabIndex = 11
        Me.PT_PrintButton.Text = "Print"
        Me.ToolTip1.SetToolTip(Me.PT_PrintButton, "Print the labels or sheet of labels.")
        Me.PT_PrintButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PT_FixedQtyTextBox)
        Me.GroupBox2.Controls.Add(Me.PT_FixedQtyRadioButton)
        Me.GroupBox2.Controls.Add(Me.PT_TransQtyNoPurchConvRadioButton)
        Me.GroupBox2.Controls.Add(Me.PT_TransQtyRadioButton)
        Me.GroupBox2.Location = New System.Drawing.Point(257, 179)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(313, 148)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Label Quantity"
        '
        'PT_FixedQtyTextBox
        '
        Me.PT_FixedQtyTextBox.Location = New System.Drawing.Point(146, 99)
        Me.PT_FixedQtyTextBox.Name = "PT_FixedQtyTextBox"
        Me.PT_FixedQtyTextBox.Size = New System.Drawing.Size(61, 20)
        Me.PT_FixedQtyTextBox.TabIndex = 3
        Me.PT_FixedQtyTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.PT_FixedQtyTextBox, "Quantity of labels to print.")
        '
        'PT_FixedQtyRadioButton
        '
        Me.PT_FixedQtyRadioButton.AutoSize = True
        Me.PT_FixedQtyRadioButton.Location = New System.Drawing.Point(24, 102)
        Me.PT_FixedQtyRadioButton.Name = "PT_FixedQtyRadioButton"
        Me.PT_FixedQtyRadioButton.Size = New System.Drawing.Size(92, 17)
        Me.PT_FixedQtyRadioButton.TabIndex = 2
        Me.PT_FixedQtyRadioButton.TabStop = True
        Me.PT_FixedQtyRadioButton.Text = "Fixed Quantity"
        Me.ToolTip1.SetToolTip(Me.PT_FixedQtyRadioButton, "Print fixed quanity of labels.")
        Me.PT_FixedQtyRadioButton.UseVisualStyleBackColor = True
        '
        'PT_TransQtyNoPurchConvRadioButton
        '
        Me.PT_TransQtyNoPurchConvRadioButton.AutoSize = True
        Me.PT_TransQtyNoPurchConvRadioButton.Location = New System.Drawing.Point(24, 64)
        Me.PT_TransQtyNoPurchConvRadioButton.Name = "PT_TransQtyNoPurchConvRadioButton"
        Me.PT_TransQtyNoPurchConvRadioButton.Size = New System.Drawing.Size(228, 17)
        Me.PT_TransQtyNoPurchConvRadioButton.TabIndex = 1
        Me.PT_TransQtyNoPurchConvRadioButton.TabStop = True
        Me.PT_TransQtyNoPurchConvRadioButton.Text = "Transaction Quantity (one per outer carton)"
        Me.ToolTip1.SetToolTip(Me.PT_TransQtyNoPurchConvRadioButton, "Print labels based on the transation quantity, not including any Purchase Convers" & _
        "ion. This is for printing one label per outer carton.")
        Me.PT_TransQtyNoPurchConvRadioButton.UseVisualStyleBackColor = True
        '
        'PT_TransQtyRadioButton
        '
        Me.PT_TransQtyRadioButton.AutoSize = True
        Me.PT_TransQtyRadioButton.Location = New System.Drawing.Point(24, 28)
        Me.PT_TransQtyRadioButton.Name = "PT_TransQtyRadioButton"
        Me.PT_TransQtyRadioButton.Size = New System.Drawing.Size(190, 17)
        Me.PT_TransQtyRadioButton.TabIndex = 0
        Me.PT_TransQtyRadioButton.TabStop = True
        Me.PT_TransQtyRadioButton.Text = "Transaction Quantity (one per item)"
        Me.ToolTip1.SetToolTip(Me.PT_TransQtyRadioButton, "Print labels based on the transaction quantity. This is for printing one label pe" & _
        "r item. This is the most common choice.")
        Me.PT_TransQtyRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PT_IncludeCustInvCheckBox)
        Me.GroupBox1.Controls.Add(Me.PT_IncludeGRNCheckBox)
        Me.GroupBox1.Controls.Add(Me.PT_IncludeSuppInvCheckBox)
        Me.GroupBox1.Controls.Add(Me.PT_IncludeProdRecptsCheckBox)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 179)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(202, 148)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Transaction Types"
        '
        'PT_IncludeCustInvCheckBox
        '
        Me.PT_IncludeCustInvCheckBox.AutoSize = True
        Me.PT_IncludeCustInvCheckBox.Location = New System.Drawing.Point(27, 120)
        Me.PT_IncludeCustInvCheckBox.Name = "PT_IncludeCustInvCheckBox"
        Me.PT_IncludeCustInvCheckBox.Size = New System.Drawing.Size(113, 17)
        Me.PT_IncludeCustInvCheckBox.TabIndex = 3
        Me.PT_IncludeCustInvCheckBox.Text = "Customer Invoices"
        Me.ToolTip1.SetToolTip(Me.PT_IncludeCustInvCheckBox, "Include Customer Invoice in product transaction search.")
        Me.PT_IncludeCustInvCheckBox.UseVisualStyleBackColor = True
        '
        'PT_IncludeGRNCheckBox
        '
        Me.PT_IncludeGRNCheckBox.AutoSize = True
        Me.PT_IncludeGRNCheckBox.Location = New System.Drawing.Point(27, 65)
        Me.PT_IncludeGRNCheckBox.Name = "PT_IncludeGRNCheckBox"
        Me.PT_IncludeGRNCheckBox.Size = New System.Drawing.Size(137, 17)
        Me.PT_IncludeGRNCheckBox.TabIndex = 2
        Me.PT_IncludeGRNCheckBox.Text = "Goods Received Notes"
        Me.ToolTip1.SetToolTip(Me.PT_IncludeGRNCheckBox, "Include Goods Receipt Notes in product transaction search.")
        Me.PT_IncludeGRNCheckBox.UseVisualStyleBackColor = True
        '
        'PT_IncludeSuppInvCheckBox
        '
        Me.PT_IncludeSuppInvCheckBox.AutoSize = True
        Me.PT_IncludeSuppInvCheckBox.Location = New System.Drawing.Point(27, 42)
        Me.PT_IncludeSuppInvCheckBox.Name = "PT_IncludeSuppInvCheckBox"
        Me.PT_IncludeSuppInvCheckBox.Size = New System.Drawing.Size(107, 17)
        Me.PT_IncludeSuppInvCheckBox.TabIndex = 1
        Me.PT_IncludeSuppInvCheckBox.Text = "Supplier Invoices"
        Me.ToolTip1.SetToolTip(Me.PT_IncludeSuppInvCheckBox, "Include Supplier Invoices in product transaction search.")
        Me.PT_IncludeSuppInvCheckBox.UseVisualStyleBackColor = True
        '
        'PT_IncludeProdRecptsCheckBox
        '
        Me.PT_IncludeProdRecptsCheckBox.AutoSize = True
        Me.PT_IncludeProdRecptsCheckBox.Location = New System.Drawing.Point(27, 19)
        Me.PT_IncludeProdRecptsCheckBox.Name = "PT_IncludeProdRecptsCheckBox"
        Me.PT_IncludeProdRecptsCheckBox.Size = New System.Drawing.Size(102, 17)
        Me.PT_IncludeProdRecptsCheckBox.TabIndex = 0
        Me.PT_IncludeProdRecptsCheckBox.Text = "Product Recipts"
        Me.ToolTip1.SetToolTip(Me.PT_IncludeProdRecptsCheckBox, "Include Product Receipts in product transaction search.")
        Me.PT_IncludeProdRecptsCheckBox.UseVisualStyleBackColor = True
        '
        'PT_BarcodeMaskTextBox
        '
        Me.PT_BarcodeMaskTextBox.Location = New System.Drawing.Point(134, 134)
        Me.PT_BarcodeMaskTextBox.Name = "PT_BarcodeMaskTextBox"
        Me.PT_BarcodeMaskTextBox.Size = New System.Drawing.Size(211, 20)
        Me.PT_BarcodeMaskTextBox.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.PT_BarcodeMaskTextBox, "Barcode Mask filter.")
        '
        'PT_UseBarcodeCheckBox
        '
        Me.PT_UseBarcodeCheckBox.AutoSize = True
        Me.PT_UseBarcodeCheckBox.Location = New System.Drawing.Point(100, 137)
        Me.PT_UseBarcodeCheckBox.Name = "PT_UseBarcodeCheckBox"
        Me.PT_UseBarcodeCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.PT_UseBarcodeCheckBox.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.PT_UseBarcodeCheckBox, "Filter on Barcode as a mask.")
        Me.PT_UseBarcodeCheckBox.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Barcode Mask"
        '
        'PT_ReferenceTextBox
        '
        Me.PT_ReferenceTextBox.Location = New System.Drawing.Point(134, 82)
        Me.PT_ReferenceTextBox.MaxLength = 15
        Me.PT_ReferenceTextBox.Name = "PT_ReferenceTextBox"
        Me.PT_ReferenceTextBox.Size = New System.Drawing.Size(211, 20)
        Me.PT_ReferenceTextBox.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.PT_ReferenceTextBox, "Reference  Filter")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Reference"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Date"
        '
        'PT_DateTimePicker
        '
        Me.PT_DateTimePicker.Location = New System.Drawing.Point(134, 29)
        Me.PT_DateTimePicker.Name = "PT_DateTimePicker"
        Me.PT_DateTimePicker.Size = New System.Drawing.Size(211, 20)
        Me.PT_DateTimePicker.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.PT_DateTimePicker, "Transaction Date Filter")
        '
        'PT_UseReferenceCheckBox
        '
        Me.PT_UseReferenceCheckBox.AutoSize = True
        Me.PT_UseReferenceCheckBox.Location = New System.Drawing.Point(100, 82)
        Me.PT_UseReferenceCheckBox.Name = "PT_UseReferenceCheckBox"
        Me.PT_UseReferenceCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PT_UseReferenceCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.PT_UseReferenceCheckBox.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.PT_UseReferenceCheckBox, "Filter on Reference value")
        Me.PT_UseReferenceCheckBox.UseVisualStyleBackColor = True
        '
        'PT_UseDateCheckBox
        '
        Me.PT_UseDateCheckBox.AutoSize = True
        Me.PT_UseDateCheckBox.Location = New System.Drawing.Point(100, 34)
        Me.PT_UseDateCheckBox.Name = "PT_UseDateCheckBox"
        Me.PT_UseDateCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PT_UseDateCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.PT_UseDateCheckBox.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.PT_UseDateCheckBox, "Filter on Product Transaction Date")
        Me.PT_UseDateCheckBox.UseVisualStyleBackColor = True
        '
        'TabPage_Stock_on_hand
        '
        Me.TabPage_Stock_on_hand.Controls.Add(Me.SOH_SaveButton)
        Me.TabPage_Stock_on_hand.Controls.Add(Me.SOH_PrintButton)
        Me.TabPage_Stock_on_hand.Controls.Add(Me.Label17)
        Me.TabPage_Stock_on_hand.Controls.Add(Me.GroupBox7)
        Me.TabPage_Stock_on_hand.Controls.Add(Me.GroupBox6)
        Me.TabPage_Stock_on_hand.Controls.Add(Me.GroupBox5)
        Me.TabPage_Stock_on_hand.Controls.Add(Me.GroupBox4)
        Me.TabPage_Stock_on_hand.Controls.Add(Me.GroupBox3)
        Me.TabPage_Stock_on_hand.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Stock_on_hand.Name = "TabPage_Stock_on_hand"
        Me.TabPage_Stock_on_hand.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Stock_on_hand.Size = New System.Drawing.Size(586, 419)
        Me.TabPage_Stock_on_hand.TabIndex = 2
        Me.TabPage_Stock_on_hand.Text = "Stock on Hand Labels"
        Me.TabPage_Stock_on_hand.UseVisualStyleBackColor = True
        '
        'SOH_SaveButton
        '
        Me.SOH_SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SOH_SaveButton.Location = New System.Drawing.Point(406, 357)
        Me.SOH_SaveButton.Name = "SOH_SaveButton"
        Me.SOH_SaveButton.Size = New System.Drawing.Size(49, 23)
        Me.SOH_SaveButton.TabIndex = 17
        Me.SOH_SaveButton.Text = "Save"
        Me.SOH_SaveButton.UseVisualStyleBackColor = True
        '
        'SOH_PrintButton
        '
        Me.SOH_PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SOH_PrintButton.Location = New System.Drawing.Point(477, 347)
        Me.SOH_PrintButton.Name = "SOH_PrintButton"
        Me.SOH_PrintButton.Size = New System.Drawing.Size(89, 43)
        Me.SOH_PrintButton.TabIndex = 16
        Me.SOH_PrintButton.Text = "Print"
        Me.SOH_PrintButton.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(206, 3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(260, 17)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Print Labels based on Products in Stock"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.SOH_OneLabelIncZeroRadioButton)
        Me.GroupBox7.Controls.Add(Me.SOH_OneLabelRadioButton)
        Me.GroupBox7.Controls.Add(Me.SOH_QtyInStkRadioButton)
        Me.GroupBox7.Location = New System.Drawing.Point(18, 273)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(363, 87)
        Me.GroupBox7.TabIndex = 8
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Label Quantity"
        '
        'SOH_OneLabelIncZeroRadioButton
        '
        Me.SOH_OneLabelIncZeroRadioButton.AutoSize = True
        Me.SOH_OneLabelIncZeroRadioButton.Location = New System.Drawing.Point(42, 64)
        Me.SOH_OneLabelIncZeroRadioButton.Name = "SOH_OneLabelIncZeroRadioButton"
        Me.SOH_OneLabelIncZeroRadioButton.Size = New System.Drawing.Size(264, 17)
        Me.SOH_OneLabelIncZeroRadioButton.TabIndex = 2
        Me.SOH_OneLabelIncZeroRadioButton.TabStop = True
        Me.SOH_OneLabelIncZeroRadioButton.Text = "One Label per Product, including zero Qty in Stock"
        Me.ToolTip1.SetToolTip(Me.SOH_OneLabelIncZeroRadioButton, "Print One Label for each Product; including those with zero in stock.")
        Me.SOH_OneLabelIncZeroRadioButton.UseVisualStyleBackColor = True
        '
        'SOH_OneLabelRadioButton
        '
        Me.SOH_OneLabelRadioButton.AutoSize = True
        Me.SOH_OneLabelRadioButton.Location = New System.Drawing.Point(42, 42)
        Me.SOH_OneLabelRadioButton.Name = "SOH_OneLabelRadioButton"
        Me.SOH_OneLabelRadioButton.Size = New System.Drawing.Size(174, 17)
        Me.SOH_OneLabelRadioButton.TabIndex = 1
        Me.SOH_OneLabelRadioButton.TabStop = True
        Me.SOH_OneLabelRadioButton.Text = "One Label per Product in Stock"
        Me.ToolTip1.SetToolTip(Me.SOH_OneLabelRadioButton, "Print One Label for each Product that is in stock.")
        Me.SOH_OneLabelRadioButton.UseVisualStyleBackColor = True
        '
        'SOH_QtyInStkRadioButton
        '
        Me.SOH_QtyInStkRadioButton.AutoSize = True
        Me.SOH_QtyInStkRadioButton.Location = New System.Drawing.Point(42, 19)
        Me.SOH_QtyInStkRadioButton.Name = "SOH_QtyInStkRadioButton"
        Me.SOH_QtyInStkRadioButton.Size = New System.Drawing.Size(106, 17)
        Me.SOH_QtyInStkRadioButton.TabIndex = 0
        Me.SOH_QtyInStkRadioButton.TabStop = True
        Me.SOH_QtyInStkRadioButton.Text = "Quantity in Stock"
        Me.ToolTip1.SetToolTip(Me.SOH_QtyInStkRadioButton, "Use Quantity in Stock for Label Quantity.")
        Me.SOH_QtyInStkRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.SOH_BarcodeMaskTextBox)
        Me.GroupBox6.Controls.Add(Me.SOH_UseBarcodeMaskCheckBox)
        Me.GroupBox6.Location = New System.Drawing.Point(18, 217)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(524, MaxElements)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Barcode Mask"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(301, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(153, 26)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "e.g. 20 will only allow barcodes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "starting with 20 to print."
        '
        'SOH_BarcodeMaskTextBox
        '
        Me.SOH_BarcodeMaskTextBox.Location = New System.Drawing.Point(42, 16)
        Me.SOH_BarcodeMaskTextBox.Name = "SOH_BarcodeMaskTextBox"
        Me.SOH_BarcodeMaskTextBox.Size = New System.Drawing.Size(211, 20)
        Me.SOH_BarcodeMaskTextBox.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.SOH_BarcodeMaskTextBox, "Barcode Mask filter.")
        '
        'SOH_UseBarcodeMaskCheckBox
        '
        Me.SOH_UseBarcodeMaskCheckBox.AutoSize = True
        Me.SOH_UseBarcodeMaskCheckBox.Location = New System.Drawing.Point(21, 19)
        Me.SOH_UseBarcodeMaskCheckBox.Name = "SOH_UseBarcodeMaskCheckBox"
        Me.SOH_UseBarcodeMaskCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.SOH_UseBarcodeMaskCheckBox.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.SOH_UseBarcodeMaskCheckBox, "Filter on Barcode as a mask.")
        Me.SOH_UseBarcodeMaskCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.SOH_LastProdCodeComboBox)
        Me.GroupBox5.Controls.Add(Me.SOH_FirstProdCodeComboBox)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.SOH_UseProdCodesCheckBox)
        Me.GroupBox5.Location = New System.Drawing.Point(18, 120)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(524, 91)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Product Codes"
        '
        'SOH_LastProdCodeComboBox
        '
        Me.SOH_LastProdCodeComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.SOH_LastProdCodeComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.SOH_LastProdCodeComboBox.FormattingEnabled = True
        Me.SOH_LastProdCodeComboBox.Location = New System.Drawing.Point(132, 51)
        Me.SOH_LastProdCodeComboBox.Name = "SOH_LastProdCodeComboBox"
        Me.SOH_LastProdCodeComboBox.Size = New System.Drawing.Size(357, 21)
        Me.SOH_LastProdCodeComboBox.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.SOH_LastProdCodeComboBox, "Last Product Code in Range")
        '
        'SOH_FirstProdCodeComboBox
        '
        Me.SOH_FirstProdCodeComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.SOH_FirstProdCodeComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.SOH_FirstProdCodeComboBox.FormattingEnabled = True
        Me.SOH_FirstProdCodeComboBox.Location = New System.Drawing.Point(132, 22)
        Me.SOH_FirstProdCodeComboBox.Name = "SOH_FirstProdCodeComboBox"
        Me.SOH_FirstProdCodeComboBox.Size = New System.Drawing.Size(357, 21)
        Me.SOH_FirstProdCodeComboBox.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.SOH_FirstProdCodeComboBox, "First Product Code in Range")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(MaxElements, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Last Product"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(51, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "First Product"
        '
        'SOH_UseProdCodesCheckBox
        '
        Me.SOH_UseProdCodesCheckBox.AutoSize = True
        Me.SOH_UseProdCodesCheckBox.Location = New System.Drawing.Point(21, 25)
        Me.SOH_UseProdCodesCheckBox.Name = "SOH_UseProdCodesCheckBox"
        Me.SOH_UseProdCodesCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.SOH_UseProdCodesCheckBox.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.SOH_UseProdCodesCheckBox, "Filter on Product Code Range.")
        Me.SOH_UseProdCodesCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.SOH_UseBinLocCheckBox)
        Me.GroupBox4.Controls.Add(Me.SOH_LastBinLocTextBox)
        Me.GroupBox4.Controls.Add(Me.SOH_FirstBinLocTextBox)
        Me.GroupBox4.Location = New System.Drawing.Point(372, 45)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(170, 69)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Bin Locations"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(37, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Last Bin"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(37, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "First Bin"
        '
        'SOH_UseBinLocCheckBox
        '
        Me.SOH_UseBinLocCheckBox.AutoSize = True
        Me.SOH_UseBinLocCheckBox.Location = New System.Drawing.Point(16, 17)
        Me.SOH_UseBinLocCheckBox.Name = "SOH_UseBinLocCheckBox"
        Me.SOH_UseBinLocCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.SOH_UseBinLocCheckBox.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.SOH_UseBinLocCheckBox, "Filter on Bin Location Range.")
        Me.SOH_UseBinLocCheckBox.UseVisualStyleBackColor = True
        '
        'SOH_LastBinLocTextBox
        '
        Me.SOH_LastBinLocTextBox.Location = New System.Drawing.Point(88, 41)
        Me.SOH_LastBinLocTextBox.Name = "SOH_LastBinLocTextBox"
        Me.SOH_LastBinLocTextBox.Size = New System.Drawing.Size(76, 20)
        Me.SOH_LastBinLocTextBox.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.SOH_LastBinLocTextBox, "Last Bin in Range")
        '
        'SOH_FirstBinLocTextBox
        '
        Me.SOH_FirstBinLocTextBox.Location = New System.Drawing.Point(87, 14)
        Me.SOH_FirstBinLocTextBox.Name = "SOH_FirstBinLocTextBox"
        Me.SOH_FirstBinLocTextBox.Size = New System.Drawing.Size(77, 20)
        Me.SOH_FirstBinLocTextBox.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.SOH_FirstBinLocTextBox, "First Bin in Range")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.SOH_LastGroupComboBox)
        Me.GroupBox3.Controls.Add(Me.SOH_FirstGroupComboBox)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.SOH_UseGroupCheckBox)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 45)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(348, 69)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Product Groups"
        '
        'SOH_LastGroupComboBox
        '
        Me.SOH_LastGroupComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.SOH_LastGroupComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.SOH_LastGroupComboBox.FormattingEnabled = True
        Me.SOH_LastGroupComboBox.Location = New System.Drawing.Point(107, 42)
        Me.SOH_LastGroupComboBox.Name = "SOH_LastGroupComboBox"
        Me.SOH_LastGroupComboBox.Size = New System.Drawing.Size(235, 21)
        Me.SOH_LastGroupComboBox.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.SOH_LastGroupComboBox, "Last Product Group in Range")
        '
        'SOH_FirstGroupComboBox
        '
        Me.SOH_FirstGroupComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.SOH_FirstGroupComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.SOH_FirstGroupComboBox.FormattingEnabled = True
        Me.SOH_FirstGroupComboBox.Location = New System.Drawing.Point(106, 14)
        Me.SOH_FirstGroupComboBox.Name = "SOH_FirstGroupComboBox"
        Me.SOH_FirstGroupComboBox.Size = New System.Drawing.Size(236, 21)
        Me.SOH_FirstGroupComboBox.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.SOH_FirstGroupComboBox, "First Product Group in Range")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(42, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Last Group"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(42, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "First Group"
        '
        'SOH_UseGroupCheckBox
        '
        Me.SOH_UseGroupCheckBox.AutoSize = True
        Me.SOH_UseGroupCheckBox.Location = New System.Drawing.Point(21, 20)
        Me.SOH_UseGroupCheckBox.Name = "SOH_UseGroupCheckBox"
        Me.SOH_UseGroupCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.SOH_UseGroupCheckBox.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.SOH_UseGroupCheckBox, "Filter on Product Group Range.")
        Me.SOH_UseGroupCheckBox.UseVisualStyleBackColor = True
        '
        'EAN_Barcode_Series
        '
        Me.EAN_Barcode_Series.Controls.Add(Me.EBS_Product_Number_text)
        Me.EAN_Barcode_Series.Controls.Add(Me.EBS_Product_Number)
        Me.EAN_Barcode_Series.Controls.Add(Me.EBS_Flag_Numbers_Box)
        Me.EAN_Barcode_Series.Controls.Add(Me.EBS_Heading)
        Me.EAN_Barcode_Series.Controls.Add(Me.EBS_Flag_Numbers)
        Me.EAN_Barcode_Series.Controls.Add(Me.GroupBox18)
        Me.EAN_Barcode_Series.Controls.Add(Me.GroupBox19)
        Me.EAN_Barcode_Series.Location = New System.Drawing.Point(4, 22)
        Me.EAN_Barcode_Series.Name = "EAN_Barcode_Series"
        Me.EAN_Barcode_Series.Padding = New System.Windows.Forms.Padding(3)
        Me.EAN_Barcode_Series.Size = New System.Drawing.Size(586, 419)
        Me.EAN_Barcode_Series.TabIndex = 4
        Me.EAN_Barcode_Series.Text = "EAN Barcode Series"
        Me.EAN_Barcode_Series.UseVisualStyleBackColor = True
        '
        'EBS_Quantity
        '
        Me.EBS_Quantity.AutoSize = True
        Me.EBS_Quantity.Location = New System.Drawing.Point(12, 103)
        Me.EBS_Quantity.Name = "EBS_Quantity"
        Me.EBS_Quantity.Size = New System.Drawing.Size(46, 13)
        Me.EBS_Quantity.TabIndex = 20
        Me.EBS_Quantity.Text = "Quantity"
        '
        'EBS_Product_Number_text
        '
        Me.EBS_Product_Number_text.Location = New System.Drawing.Point(158, 75)
        Me.EBS_Product_Number_text.Name = "EBS_Product_Number_text"
        Me.EBS_Product_Number_text.Size = New System.Drawing.Size(142, 20)
        Me.EBS_Product_Number_text.TabIndex = 19
        '
        'EBS_Product_Number
        '
        Me.EBS_Product_Number.AutoSize = True
        Me.EBS_Product_Number.Location = New System.Drawing.Point(155, 60)
        Me.EBS_Product_Number.Name = "EBS_Product_Number"
        Me.EBS_Product_Number.Size = New System.Drawing.Size(148, 13)
        Me.EBS_Product_Number.TabIndex = 18
        Me.EBS_Product_Number.Text = "First Product Number (5 digits)"
        '
        'EBS_Flag_Numbers_Box
        '
        Me.EBS_Flag_Numbers_Box.Location = New System.Drawing.Point(23, 76)
        Me.EBS_Flag_Numbers_Box.Name = "EBS_Flag_Numbers_Box"
        Me.EBS_Flag_Numbers_Box.Size = New System.Drawing.Size(100, 20)
        Me.EBS_Flag_Numbers_Box.TabIndex = 17
        '
        'EBS_Heading
        '
        Me.EBS_Heading.AutoSize = True
        Me.EBS_Heading.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EBS_Heading.Location = New System.Drawing.Point(318, 3)
        Me.EBS_Heading.Name = "EBS_Heading"
        Me.EBS_Heading.Size = New System.Drawing.Size(216, 17)
        Me.EBS_Heading.TabIndex = 16
        Me.EBS_Heading.Text = "EAN Barcode Number Generator"
        '
        'EBS_Flag_Numbers
        '
        Me.EBS_Flag_Numbers.AutoSize = True
        Me.EBS_Flag_Numbers.Location = New System.Drawing.Point(20, 60)
        Me.EBS_Flag_Numbers.Name = "EBS_Flag_Numbers"
        Me.EBS_Flag_Numbers.Size = New System.Drawing.Size(113, 13)
        Me.EBS_Flag_Numbers.TabIndex = 0
        Me.EBS_Flag_Numbers.Text = "Country Code (2 digits)"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.EBS_Quantity)
        Me.GroupBox18.Controls.Add(Me.EBS_Product_Numbers_Box)
        Me.GroupBox18.Controls.Add(Me.EBS_Results_Button)
        Me.GroupBox18.Location = New System.Drawing.Point(8, 39)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(308, 160)
        Me.GroupBox18.TabIndex = 25
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "EAN Barcode Series"
        '
        'EBS_Product_Numbers_Box
        '
        Me.EBS_Product_Numbers_Box.Location = New System.Drawing.Point(15, 119)
        Me.EBS_Product_Numbers_Box.Name = "EBS_Product_Numbers_Box"
        Me.EBS_Product_Numbers_Box.Size = New System.Drawing.Size(100, 20)
        Me.EBS_Product_Numbers_Box.TabIndex = 21
        '
        'EBS_Results_Button
        '
        Me.EBS_Results_Button.Location = New System.Drawing.Point(191, 103)
        Me.EBS_Results_Button.Name = "EBS_Results_Button"
        Me.EBS_Results_Button.Size = New System.Drawing.Size(101, 42)
        Me.EBS_Results_Button.TabIndex = 23
        Me.EBS_Results_Button.Text = "Generate Series"
        Me.EBS_Results_Button.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox19.Controls.Add(Me.EBS_Results_Box)
        Me.GroupBox19.Location = New System.Drawing.Point(382, 39)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(185, 374)
        Me.GroupBox19.TabIndex = 26
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Results"
        '
        'EBS_Results_Box
        '
        Me.EBS_Results_Box.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EBS_Results_Box.Location = New System.Drawing.Point(6, 19)
        Me.EBS_Results_Box.Name = "EBS_Results_Box"
        Me.EBS_Results_Box.ReadOnly = True
        Me.EBS_Results_Box.Size = New System.Drawing.Size(173, 349)
        Me.EBS_Results_Box.TabIndex = 22
        Me.EBS_Results_Box.Text = ""
        '
        'Setup
        '
        Me.Setup.Controls.Add(Me.TabControl2)
        Me.Setup.Location = New System.Drawing.Point(4, 22)
        Me.Setup.Name = "Setup"
        Me.Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Setup.Size = New System.Drawing.Size(586, 419)
        Me.Setup.TabIndex = 3
        Me.Setup.Text = "Setup"
        Me.Setup.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Location = New System.Drawing.Point(6, 22)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(577, 389)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox17)
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.LabelFolderLinkLabel)
        Me.TabPage5.Controls.Add(Me.GroupBox16)
        Me.TabPage5.Controls.Add(Me.GroupBox15)
        Me.TabPage5.Controls.Add(Me.GroupBox14)
        Me.TabPage5.Controls.Add(Me.GroupBox13)
        Me.TabPage5.Controls.Add(Me.LabelSetup_SaveButton)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(569, 363)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Label Setup"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.ShowPrinterDialogCheckBox)
        Me.GroupBox17.Location = New System.Drawing.Point(389, 165)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(74, 66)
        Me.GroupBox17.TabIndex = 11
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Print"
        '
        'ShowPrinterDialogCheckBox
        '
        Me.ShowPrinterDialogCheckBox.AutoSize = True
        Me.ShowPrinterDialogCheckBox.Location = New System.Drawing.Point(0, 17)
        Me.ShowPrinterDialogCheckBox.Name = "ShowPrinterDialogCheckBox"
        Me.ShowPrinterDialogCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowPrinterDialogCheckBox.Size = New System.Drawing.Size(56, 43)
        Me.ShowPrinterDialogCheckBox.TabIndex = 0
        Me.ShowPrinterDialogCheckBox.Text = "Show" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Printer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dialog"
        Me.ToolTip1.SetToolTip(Me.ShowPrinterDialogCheckBox, "Show the print dialog when printing labels.")
        Me.ShowPrinterDialogCheckBox.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(15, 335)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(73, 13)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "Labels Folder:"
        '
        'LabelFolderLinkLabel
        '
        Me.LabelFolderLinkLabel.AutoSize = True
        Me.LabelFolderLinkLabel.LinkColor = System.Drawing.Color.Black
        Me.LabelFolderLinkLabel.Location = New System.Drawing.Point(91, 335)
        Me.LabelFolderLinkLabel.Name = "LabelFolderLinkLabel"
        Me.LabelFolderLinkLabel.Size = New System.Drawing.Size(108, 13)
        Me.LabelFolderLinkLabel.TabIndex = 7
        Me.LabelFolderLinkLabel.TabStop = True
        Me.LabelFolderLinkLabel.Text = "LabelFolderLinkLabel"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.OverridePrinterComboBox)
        Me.GroupBox16.Controls.Add(Me.OverrideDefaultPrinterCheckBox)
        Me.GroupBox16.Location = New System.Drawing.Point(18, 165)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(365, 66)
        Me.GroupBox16.TabIndex = 9
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Override Default Printer "
        '
        'OverridePrinterComboBox
        '
        Me.OverridePrinterComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OverridePrinterComboBox.FormattingEnabled = True
        Me.OverridePrinterComboBox.Location = New System.Drawing.Point(78, 30)
        Me.OverridePrinterComboBox.Name = "OverridePrinterComboBox"
        Me.OverridePrinterComboBox.Size = New System.Drawing.Size(282, 21)
        Me.OverridePrinterComboBox.TabIndex = 4
        '
        'OverrideDefaultPrinterCheckBox
        '
        Me.OverrideDefaultPrinterCheckBox.AutoSize = True
        Me.OverrideDefaultPrinterCheckBox.Location = New System.Drawing.Point(6, 19)
        Me.OverrideDefaultPrinterCheckBox.Name = "OverrideDefaultPrinterCheckBox"
        Me.OverrideDefaultPrinterCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OverrideDefaultPrinterCheckBox.Size = New System.Drawing.Size(66, 43)
        Me.OverrideDefaultPrinterCheckBox.TabIndex = 3
        Me.OverrideDefaultPrinterCheckBox.Text = "Override" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Default" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Printer"
        Me.OverrideDefaultPrinterCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.LabelTypeLabel)
        Me.GroupBox15.Controls.Add(Me.ReloadLabelButton)
        Me.GroupBox15.Controls.Add(Me.SelectedLabelFilenameLinkLabel)
        Me.GroupBox15.Controls.Add(Me.SelectedLabelDescriptionLabel)
        Me.GroupBox15.Controls.Add(Me.SelectLabelComboBox)
        Me.GroupBox15.Location = New System.Drawing.Point(18, 18)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(445, 141)
        Me.GroupBox15.TabIndex = 8
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Select Label"
        '
        'LabelTypeLabel
        '
        Me.LabelTypeLabel.AutoSize = True
        Me.LabelTypeLabel.Location = New System.Drawing.Point(21, 45)
        Me.LabelTypeLabel.Name = "LabelTypeLabel"
        Me.LabelTypeLabel.Size = New System.Drawing.Size(83, 13)
        Me.LabelTypeLabel.TabIndex = 8
        Me.LabelTypeLabel.Text = "LabelTypeLabel"
        '
        'ReloadLabelButton
        '
        Me.ReloadLabelButton.Location = New System.Drawing.Point(6, 110)
        Me.ReloadLabelButton.Name = "ReloadLabelButton"
        Me.ReloadLabelButton.Size = New System.Drawing.Size(51, 23)
        Me.ReloadLabelButton.TabIndex = 7
        Me.ReloadLabelButton.Text = "Reload"
        Me.ToolTip1.SetToolTip(Me.ReloadLabelButton, "Reload the currently selected Label. This is useful when ")
        Me.ReloadLabelButton.UseVisualStyleBackColor = True
        '
        'SelectedLabelFilenameLinkLabel
        '
        Me.SelectedLabelFilenameLinkLabel.AutoSize = True
        Me.SelectedLabelFilenameLinkLabel.LinkColor = System.Drawing.Color.Black
        Me.SelectedLabelFilenameLinkLabel.Location = New System.Drawing.Point(264, 120)
        Me.SelectedLabelFilenameLinkLabel.Name = "SelectedLabelFilenameLinkLabel"
        Me.SelectedLabelFilenameLinkLabel.Size = New System.Drawing.Size(98, 13)
        Me.SelectedLabelFilenameLinkLabel.TabIndex = 6
        Me.SelectedLabelFilenameLinkLabel.TabStop = True
        Me.SelectedLabelFilenameLinkLabel.Text = "No Label Selected."
        '
        'SelectedLabelDescriptionLabel
        '
        Me.SelectedLabelDescriptionLabel.Location = New System.Drawing.Point(20, 64)
        Me.SelectedLabelDescriptionLabel.Name = "SelectedLabelDescriptionLabel"
        Me.SelectedLabelDescriptionLabel.Size = New System.Drawing.Size(402, 40)
        Me.SelectedLabelDescriptionLabel.TabIndex = 1
        Me.SelectedLabelDescriptionLabel.Text = "No Label Selected."
        '
        'SelectLabelComboBox
        '
        Me.SelectLabelComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectLabelComboBox.FormattingEnabled = True
        Me.SelectLabelComboBox.Location = New System.Drawing.Point(23, 19)
        Me.SelectLabelComboBox.Name = "SelectLabelComboBox"
        Me.SelectLabelComboBox.Size = New System.Drawing.Size(399, 21)
        Me.SelectLabelComboBox.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.SelectLabelComboBox, "Select Label Format to use.")
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label26)
        Me.GroupBox14.Controls.Add(Me.Label25)
        Me.GroupBox14.Controls.Add(Me.Label24)
        Me.GroupBox14.Controls.Add(Me.Label23)
        Me.GroupBox14.Controls.Add(Me.LeftMarginTextBox)
        Me.GroupBox14.Controls.Add(Me.TopMarginTextBox)
        Me.GroupBox14.Location = New System.Drawing.Point(209, 237)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(254, 81)
        Me.GroupBox14.TabIndex = 7
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Printer Margins (Unprintable Area)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(9, 54)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 13)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "Left Margin"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(9, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(61, 13)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Top Margin"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(193, 54)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(23, 13)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "mm"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(193, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(23, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "mm"
        '
        'LeftMarginTextBox
        '
        Me.LeftMarginTextBox.Location = New System.Drawing.Point(118, 51)
        Me.LeftMarginTextBox.Name = "LeftMarginTextBox"
        Me.LeftMarginTextBox.Size = New System.Drawing.Size(69, 20)
        Me.LeftMarginTextBox.TabIndex = 1
        Me.LeftMarginTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.LeftMarginTextBox, "Top Margin Offset to adjust for individual printers. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Unprintable area." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Typical" & _
                "ly 3mm for a Laser Printer, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and 0 mm for a Continuous Printer.")
        '
        'TopMarginTextBox
        '
        Me.TopMarginTextBox.Location = New System.Drawing.Point(118, 19)
        Me.TopMarginTextBox.Name = "TopMarginTextBox"
        Me.TopMarginTextBox.Size = New System.Drawing.Size(69, 20)
        Me.TopMarginTextBox.TabIndex = 0
        Me.TopMarginTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TopMarginTextBox, "Top Margin Offset to adjust for individual printers. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Unprintable area." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Typical" & _
                "ly 7mm for a Laser Printer, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and 0 mm for a Continuous Printer.")
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label22)
        Me.GroupBox13.Controls.Add(Me.PriceCodeTextBox)
        Me.GroupBox13.Location = New System.Drawing.Point(18, 237)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(185, 81)
        Me.GroupBox13.TabIndex = 6
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Price Code"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(35, 42)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(102, 26)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = " 0 to 6. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use 0 to hide price. "
        '
        'PriceCodeTextBox
        '
        Me.PriceCodeTextBox.Location = New System.Drawing.Point(38, 19)
        Me.PriceCodeTextBox.MaxLength = 1
        Me.PriceCodeTextBox.Name = "PriceCodeTextBox"
        Me.PriceCodeTextBox.Size = New System.Drawing.Size(66, 20)
        Me.PriceCodeTextBox.TabIndex = 0
        Me.PriceCodeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.PriceCodeTextBox, "Show Price from Price List 1 to 6." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use to 0 to hide price.")
        '
        'LabelSetup_SaveButton
        '
        Me.LabelSetup_SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelSetup_SaveButton.Location = New System.Drawing.Point(488, 294)
        Me.LabelSetup_SaveButton.Name = "LabelSetup_SaveButton"
        Me.LabelSetup_SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.LabelSetup_SaveButton.TabIndex = 5
        Me.LabelSetup_SaveButton.Text = "Save"
        Me.LabelSetup_SaveButton.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.CompanySetup_RestartLabel)
        Me.TabPage6.Controls.Add(Me.CompanySetup_SaveButton)
        Me.TabPage6.Controls.Add(Me.GroupBox11)
        Me.TabPage6.Controls.Add(Me.GroupBox10)
        Me.TabPage6.Controls.Add(Me.GroupBox9)
        Me.TabPage6.Controls.Add(Me.GroupBox8)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(569, 363)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Company Setup"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'CompanySetup_RestartLabel
        '
        Me.CompanySetup_RestartLabel.ForeColor = System.Drawing.Color.Red
        Me.CompanySetup_RestartLabel.Location = New System.Drawing.Point(87, 282)
        Me.CompanySetup_RestartLabel.Name = "CompanySetup_RestartLabel"
        Me.CompanySetup_RestartLabel.Size = New System.Drawing.Size(395, 53)
        Me.CompanySetup_RestartLabel.TabIndex = 5
        Me.CompanySetup_RestartLabel.Text = "Please Note:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fastcode will automatically close and restart when these changes are saved." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This" & _
            " is to ensure that the changes take effect."
        '
        'CompanySetup_SaveButton
        '
        Me.CompanySetup_SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CompanySetup_SaveButton.Location = New System.Drawing.Point(488, 294)
        Me.CompanySetup_SaveButton.Name = "CompanySetup_SaveButton"
        Me.CompanySetup_SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.CompanySetup_SaveButton.TabIndex = 4
        Me.CompanySetup_SaveButton.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.CompanySetup_SaveButton, "Save page settings.")
        Me.CompanySetup_SaveButton.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.ODBCConnectionResultPictureBox)
        Me.GroupBox11.Controls.Add(Me.DSNComboBox)
        Me.GroupBox11.Controls.Add(Me.DSNTestButton)
        Me.GroupBox11.Controls.Add(Me.Label20)
        Me.GroupBox11.Location = New System.Drawing.Point(277, 24)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(286, 243)
        Me.GroupBox11.TabIndex = 3
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "ODBC"
        '
        'ODBCConnectionResultPictureBox
        '
        Me.ODBCConnectionResultPictureBox.Location = New System.Drawing.Point(211, 67)
        Me.ODBCConnectionResultPictureBox.Name = "ODBCConnectionResultPictureBox"
        Me.ODBCConnectionResultPictureBox.Size = New System.Drawing.Size(38, 38)
        Me.ODBCConnectionResultPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ODBCConnectionResultPictureBox.TabIndex = 4
        Me.ODBCConnectionResultPictureBox.TabStop = False
        '
        'DSNComboBox
        '
        Me.DSNComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DSNComboBox.FormattingEnabled = True
        Me.DSNComboBox.Location = New System.Drawing.Point(64, 28)
        Me.DSNComboBox.Name = "DSNComboBox"
        Me.DSNComboBox.Size = New System.Drawing.Size(220, 21)
        Me.DSNComboBox.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.DSNComboBox, "Attache Server DSN ")
        '
        'DSNTestButton
        '
        Me.DSNTestButton.Location = New System.Drawing.Point(64, 67)
        Me.DSNTestButton.Name = "DSNTestButton"
        Me.DSNTestButton.Size = New System.Drawing.Size(75, 38)
        Me.DSNTestButton.TabIndex = 2
        Me.DSNTestButton.Text = "Test Connection"
        Me.ToolTip1.SetToolTip(Me.DSNTestButton, "Test the DSN Connection.")
        Me.DSNTestButton.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(28, 31)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(30, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "DSN"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label19)
        Me.GroupBox10.Controls.Add(Me.TaxTextBox)
        Me.GroupBox10.Controls.Add(Me.UseTaxCheckBox)
        Me.GroupBox10.Location = New System.Drawing.Point(15, 206)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(256, 61)
        Me.GroupBox10.TabIndex = 2
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Tax"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(188, 18)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 17)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "%"
        '
        'TaxTextBox
        '
        Me.TaxTextBox.Location = New System.Drawing.Point(133, 17)
        Me.TaxTextBox.Name = "TaxTextBox"
        Me.TaxTextBox.Size = New System.Drawing.Size(49, 20)
        Me.TaxTextBox.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TaxTextBox, "Tax Rate for calculating Tax Inclusive Price.")
        '
        'UseTaxCheckBox
        '
        Me.UseTaxCheckBox.AutoSize = True
        Me.UseTaxCheckBox.Location = New System.Drawing.Point(17, 19)
        Me.UseTaxCheckBox.Name = "UseTaxCheckBox"
        Me.UseTaxCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.UseTaxCheckBox.Size = New System.Drawing.Size(110, 17)
        Me.UseTaxCheckBox.TabIndex = 0
        Me.UseTaxCheckBox.Text = "Add Tax to Prices"
        Me.ToolTip1.SetToolTip(Me.UseTaxCheckBox, "Add Tax to the List Price.")
        Me.UseTaxCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.CompanyNameTextBox)
        Me.GroupBox9.Location = New System.Drawing.Point(15, 24)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(256, 74)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Company Name"
        '
        'CompanyNameTextBox
        '
        Me.CompanyNameTextBox.Location = New System.Drawing.Point(17, 30)
        Me.CompanyNameTextBox.Name = "CompanyNameTextBox"
        Me.CompanyNameTextBox.Size = New System.Drawing.Size(224, 20)
        Me.CompanyNameTextBox.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.CompanyNameTextBox, "Company Name to show on Labels.")
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.DefaultLocationComboBox)
        Me.GroupBox8.Controls.Add(Me.UseMultiLocationCheckBox)
        Me.GroupBox8.Location = New System.Drawing.Point(15, 113)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(256, 76)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Default Location "
        '
        'DefaultLocationComboBox
        '
        Me.DefaultLocationComboBox.FormattingEnabled = True
        Me.DefaultLocationComboBox.Location = New System.Drawing.Point(17, 41)
        Me.DefaultLocationComboBox.Name = "DefaultLocationComboBox"
        Me.DefaultLocationComboBox.Size = New System.Drawing.Size(224, 21)
        Me.DefaultLocationComboBox.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.DefaultLocationComboBox, "Choose main product location for printing labels.")
        '
        'UseMultiLocationCheckBox
        '
        Me.UseMultiLocationCheckBox.AutoSize = True
        Me.UseMultiLocationCheckBox.Location = New System.Drawing.Point(6, 18)
        Me.UseMultiLocationCheckBox.Name = "UseMultiLocationCheckBox"
        Me.UseMultiLocationCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.UseMultiLocationCheckBox.Size = New System.Drawing.Size(88, 17)
        Me.UseMultiLocationCheckBox.TabIndex = 0
        Me.UseMultiLocationCheckBox.Text = "Multi-location"
        Me.ToolTip1.SetToolTip(Me.UseMultiLocationCheckBox, "Set Fastcode to Multi-Location," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and set the main location to use for printing Labels.")
        Me.UseMultiLocationCheckBox.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.FontStatusLabel)
        Me.TabPage7.Controls.Add(Me.InstallFontsButton)
        Me.TabPage7.Controls.Add(Me.OpenCofigFileButton)
        Me.TabPage7.Controls.Add(Me.Misc_SaveButton)
        Me.TabPage7.Controls.Add(Me.GroupBox12)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(569, 363)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = "Misc"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'FontStatusLabel
        '
        Me.FontStatusLabel.AutoSize = True
        Me.FontStatusLabel.Location = New System.Drawing.Point(6, 278)
        Me.FontStatusLabel.Name = "FontStatusLabel"
        Me.FontStatusLabel.Size = New System.Drawing.Size(84, 13)
        Me.FontStatusLabel.TabIndex = 8
        Me.FontStatusLabel.Text = "FontStatusLabel"
        '
        'InstallFontsButton
        '
        Me.InstallFontsButton.Location = New System.Drawing.Point(6, 294)
        Me.InstallFontsButton.Name = "InstallFontsButton"
        Me.InstallFontsButton.Size = New System.Drawing.Size(75, 23)
        Me.InstallFontsButton.TabIndex = 7
        Me.InstallFontsButton.Text = "Install Fonts"
        Me.InstallFontsButton.UseVisualStyleBackColor = True
        '
        'OpenCofigFileButton
        '
        Me.OpenCofigFileButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OpenCofigFileButton.Location = New System.Drawing.Point(308, 281)
        Me.OpenCofigFileButton.Name = "OpenCofigFileButton"
        Me.OpenCofigFileButton.Size = New System.Drawing.Size(121, 48)
        Me.OpenCofigFileButton.TabIndex = 6
        Me.OpenCofigFileButton.Text = "Open Config File"
        Me.ToolTip1.SetToolTip(Me.OpenCofigFileButton, "Open the Configuration INI file in Notepad.")
        Me.OpenCofigFileButton.UseVisualStyleBackColor = True
        '
        'Misc_SaveButton
        '
        Me.Misc_SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Misc_SaveButton.Location = New System.Drawing.Point(488, 294)
        Me.Misc_SaveButton.Name = "Misc_SaveButton"
        Me.Misc_SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.Misc_SaveButton.TabIndex = 5
        Me.Misc_SaveButton.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.Misc_SaveButton, "Save page settings.")
        Me.Misc_SaveButton.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label21)
        Me.GroupBox12.Controls.Add(Me.Misc_AllowBlankBarcodesCheckBox)
        Me.GroupBox12.Location = New System.Drawing.Point(90, 40)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(358, 140)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Blank Barcodes"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(18, 86)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(321, 39)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Attache products without barcodes are not normally included" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in transaction based labe" & _
            "l printing. This option allows labels without" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "barcodes to be printed." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Misc_AllowBlankBarcodesCheckBox
        '
        Me.Misc_AllowBlankBarcodesCheckBox.AutoSize = True
        Me.Misc_AllowBlankBarcodesCheckBox.Location = New System.Drawing.Point(32, 25)
        Me.Misc_AllowBlankBarcodesCheckBox.Name = "Misc_AllowBlankBarcodesCheckBox"
        Me.Misc_AllowBlankBarcodesCheckBox.Size = New System.Drawing.Size(237, 17)
        Me.Misc_AllowBlankBarcodesCheckBox.TabIndex = 0
        Me.Misc_AllowBlankBarcodesCheckBox.Text = "Allow Blank Barcodes in Transaction Printing"
        Me.ToolTip1.SetToolTip(Me.Misc_AllowBlankBarcodesCheckBox, "Allow Transaction based labels to be printed for products that don't have Barcode" & _
                "s.")
        Me.Misc_AllowBlankBarcodesCheckBox.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.RegistrationLabel)
        Me.TabPage8.Controls.Add(Me.DebugModeLabel)
        Me.TabPage8.Controls.Add(Me.Label29)
        Me.TabPage8.Controls.Add(Me.Label28)
        Me.TabPage8.Controls.Add(Me.ACSwebsiteLinkLabel)
        Me.TabPage8.Controls.Add(Me.About_Version_Label)
        Me.TabPage8.Controls.Add(Me.Label8)
        Me.TabPage8.Controls.Add(Me.PictureBox2)
        Me.TabPage8.Controls.Add(Me.PictureBox1)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(569, 363)
        Me.TabPage8.TabIndex = 3
        Me.TabPage8.Text = "About"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'RegistrationLabel
        '
        Me.RegistrationLabel.AutoSize = True
        Me.RegistrationLabel.Location = New System.Drawing.Point(426, 146)
        Me.RegistrationLabel.Name = "RegistrationLabel"
        Me.RegistrationLabel.Size = New System.Drawing.Size(89, 13)
        Me.RegistrationLabel.TabIndex = 9
        Me.RegistrationLabel.Text = "RegistrationLabel"
        '
        'DebugModeLabel
        '
        Me.DebugModeLabel.AutoSize = True
        Me.DebugModeLabel.ForeColor = System.Drawing.Color.Red
        Me.DebugModeLabel.Location = New System.Drawing.Point(151, 318)
        Me.DebugModeLabel.Name = "DebugModeLabel"
        Me.DebugModeLabel.Size = New System.Drawing.Size(92, 13)
        Me.DebugModeLabel.TabIndex = 8
        Me.DebugModeLabel.Text = "DebugModeLabel"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(137, 197)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(247, 78)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "Print barcode labels directly from data in Attaché BI" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with FastCode for Attaché BI," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Contoso" & _
            " Label Systems." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(206, 117)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(182, 20)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "FastCode for Attaché"
        '
        'ACSwebsiteLinkLabel
        '
        Me.ACSwebsiteLinkLabel.AutoSize = True
        Me.ACSwebsiteLinkLabel.Location = New System.Drawing.Point(162, 275)
        Me.ACSwebsiteLinkLabel.Name = "ACSwebsiteLinkLabel"
        Me.ACSwebsiteLinkLabel.Size = New System.Drawing.Size(115, 13)
        Me.ACSwebsiteLinkLabel.TabIndex = 4
        Me.ACSwebsiteLinkLabel.TabStop = True
        Me.ACSwebsiteLinkLabel.Text = "www.contoso-labels.example"
        '
        'About_Version_Label
        '
        Me.About_Version_Label.AutoSize = True
        Me.About_Version_Label.Location = New System.Drawing.Point(280, 146)
        Me.About_Version_Label.Name = "About_Version_Label"
        Me.About_Version_Label.Size = New System.Drawing.Size(108, 13)
        Me.About_Version_Label.TabIndex = 3
        Me.About_Version_Label.Text = "About_Version_Label"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(220, 146)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Version:"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(140, 117)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(44, 42)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(140, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(248, 72)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'VersionLabel
        '
        Me.VersionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.ForeColor = System.Drawing.SystemColors.ScrollBar
        Me.VersionLabel.Location = New System.Drawing.Point(1, 450)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(68, 13)
        Me.VersionLabel.TabIndex = 3
        Me.VersionLabel.Text = "VersionLabel"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "blank.bmp")
        Me.ImageList1.Images.SetKeyName(1, "cross.bmp")
        Me.ImageList1.Images.SetKeyName(2, "Tick.bmp")
        '
        'TrackBar1
        '
        Me.TrackBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar1.Location = New System.Drawing.Point(600, 403)
        Me.TrackBar1.Maximum = 30
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(309, 45)
        Me.TrackBar1.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.TrackBar1, "Preview Zoom")
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(600, 24)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(309, 379)
        Me.PrintPreviewControl1.TabIndex = 4
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(921, 485)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.PrintPreviewControl1)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(729, 518)
        Me.Name = "Form1"
        Me.Text = "FastCode for Attaché BI"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_Single_Product.ResumeLayout(False)
        Me.TabPage_Single_Product.PerformLayout()
        Me.TabPage_Product_Transaction.ResumeLayout(False)
        Me.TabPage_Product_Transaction.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage_Stock_on_hand.ResumeLayout(False)
        Me.TabPage_Stock_on_hand.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.EAN_Barcode_Series.ResumeLayout(False)
        Me.EAN_Barcode_Series.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.Setup.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.ODBCConnectionResultPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
