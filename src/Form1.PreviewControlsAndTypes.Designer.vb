Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DefaultLocationComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SOH_LastGroupComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SOH_FirstGroupComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SOH_LastProdCodeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SOH_FirstProdCodeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ODBCConnectionResultPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SelectedLabelFilenameLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelFolderLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents SP_PrintPreviewButton As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents SP_SingleLabelButton As System.Windows.Forms.Button
    Friend WithEvents ShowBordersCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SP_RowQuantityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SP_Label_Row_Qty As System.Windows.Forms.Label
    Friend WithEvents ReloadLabelButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents ShowPrinterDialogCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PrinterToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents InstallFontsButton As System.Windows.Forms.Button
    Friend WithEvents FontStatusLabel As System.Windows.Forms.Label
    Friend WithEvents CompanySetup_RestartLabel As System.Windows.Forms.Label
    Friend WithEvents LabelBarcode As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DebugModeLabel As System.Windows.Forms.Label
    Friend WithEvents LabelTypeLabel As System.Windows.Forms.Label
    Friend WithEvents RegistrationLabel As System.Windows.Forms.Label
    Friend WithEvents EAN_Barcode_Series As System.Windows.Forms.TabPage
    Friend WithEvents EBS_Results_Button As System.Windows.Forms.Button
    Friend WithEvents EBS_Results_Box As System.Windows.Forms.RichTextBox
    Friend WithEvents EBS_Product_Numbers_Box As System.Windows.Forms.TextBox
    Friend WithEvents EBS_Quantity As System.Windows.Forms.Label
    Friend WithEvents EBS_Product_Number_text As System.Windows.Forms.TextBox
    Friend WithEvents EBS_Product_Number As System.Windows.Forms.Label
    Friend WithEvents EBS_Flag_Numbers_Box As System.Windows.Forms.TextBox
    Friend WithEvents EBS_Heading As System.Windows.Forms.Label
    Friend WithEvents EBS_Flag_Numbers As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents BarcodeChecker As System.Windows.Forms.Label

    Public Enum DataSourceType As Integer
        System = 0
        User = 1
        Separator = 2
    End Enum

    Private Structure LabelElement
        Friend Valid As Boolean
        Friend Name As String
        Friend X As Decimal
        Friend Y As Decimal
        Friend Font As String
        Friend FontSize As Decimal
        Friend FontStyle As String
        Friend Alignment As String
        Friend DataField As String
        Friend BarcodeFormat As String
        Friend Text As String
        Friend AllowWrap As String
        Friend CurrentValue As String
    End Structure

    Public Enum PrintModeType As Integer
        PreviewBlank = 0
        PreviewBlankWithBorders = 1
        PreviewWithData = 2
        PreviewSingleLabel = 3
        NormalPrint = 4
    End Enum
End Class
