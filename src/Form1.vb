Imports System.Data.Odbc
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Access Variables

    Dim PT_TransQty As Integer
    ''' <summary>
    ''' Class-level Dim fields are Private. Until assigned, String fields are Nothing, so calling a
    ''' method on one throws NullReferenceException; Integers start at 0 and Booleans at False.
    ''' </summary>
    Dim PT_ProductCode As String

    ' SOH Variables
    Dim SOH_Qtyinstock As Integer

    ' Global variables for labels

    Dim QuantityOfLabels As Integer

    ' Screen Modules Variables
    ' Single Product module
    Dim SP_LabelQuantity As Integer
    Dim SP_SelectProduct As String

    'Global Variables
    Dim Current_ProductCode As String
    ''' <summary>
    ''' Stored as Integer rather than Boolean, so it can hold values other than 0 and 1; it starts
    ''' at 0.
    ''' </summary>
    Dim DebugMode As Integer

    Dim PriceCode As Integer
    Dim OverrideDefaultPrinter As Boolean
    Dim OverridePrinter As String
    ''' <summary>
    ''' Margins are Double while the label sizes below are Decimal; arithmetic mixing the two widens
    ''' to Double, so results lose Decimal's exact decimal fractions.
    ''' </summary>
    Dim UserTopMargin As Double
    Dim UserLeftMargin As Double
    Dim CompanyNameString As String
    Dim DSN As String
    Dim DefaultLocation As String
    Dim UseMultiLocation As Boolean
    Dim ShowPrinterDialog As Boolean
    Dim AttacheMultiLocation As Boolean

    Dim TaxRate As Double
    Dim UseTaxRate As Boolean
    Dim AllowBlankBarcodes As Boolean
    Dim AppLabelPath As String

    'Array to store labels in folder
    Dim LabelFileList() As String

    Dim ScreenLoaded As Boolean

    ' Variables needed to load data onto screen
    'Single Product 
    Dim SP_Quantity As Integer
    Dim SP_RowQuantity As Integer

    ' Product Transation variables
    Dim PT_UseDate As Boolean
    Dim PT_Reference As String
    Dim PT_UseReference As Boolean
    Dim PT_BarcodeMask As String
    Dim PT_UseBarcodeMask As Boolean
    Dim PT_IncludeGRN As Boolean
    Dim PT_IncludeSuppInv As Boolean
    Dim PT_IncludeCustInv As Boolean
    Dim PT_IncludeProdRecpt As Boolean
    Dim PT_UseTransQty As Boolean
    Dim PT_UseTransQtyWithoutPurchConv As Boolean
    Dim PT_UseFixedQty As Boolean
    Dim PT_FixedQty As Integer

    ' Stock on hand varibles
    Dim SOH_UseProdGrp As Boolean
    Dim SOH_FrstProdGrp As String
    Dim SOH_LastProdGrp As String
    Dim SOH_UseBinCode As Boolean
    Dim SOH_FrstBinCode As String
    Dim SOH_LastBinCode As String
    Dim SOH_UseProdCode As Boolean
    Dim SOH_FrstProdCode As String
    Dim SOH_LastProdCode As String
    Dim SOH_BarcodeMask As String
    Dim SOH_UseBarcodeMask As Boolean
    Dim SOH_UseQtyInStock As Boolean
    Dim SOH_UseOneLabel As Boolean
    Dim SOH_UseOneLabelIncZero As Boolean

    ' EBS Variables
    Dim EBS_FlagNumbers1 As String
    Dim EBS_FirstProduct1 As Integer
    Dim EBS_ProductRequired1 As Integer
    Dim EBS_FirstProductFirst As String
    Dim EBS_FirstProduct As String
    Dim EBS_firstProductRight As String

    'we are adding booleans recorfing if save button has bee pressed
    'when save button is pressed after changes allowtocolse is set to true
    'if user tries to close form without saving changes he gets alert.

    'Label Setup form screen variable.

    'Company Setup form screen variable.

    'Misc screen variable.

    'Tab single product label dirty flag

    'Tab product transaction label dirty flag

    'Tab Stock on hand label dirty flag


    'Module Label constants
    Public Const ralnonoImageBlank As Integer = 0
    ''' <summary>
    ''' These three codes must stay distinct; 0 is the blank code, which is also the value an unset
    ''' Integer holds.
    ''' </summary>
    Public Const ralnonoImageCross As Integer = 1
    Public Const ralnonoImageTick As Integer = 2

    Dim LabelDescription As String
    Dim LabelName As String
    Dim LabelFileName As String
    Dim LabelOrientation As String
    Dim LabelWidth As Decimal
    Dim LabelHeight As Decimal
    Dim LabelFont As String
    Dim LabelFontSize As Decimal
    ''' <summary>
    ''' These counts are Decimal; CInt rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4 when
    ''' they are used as loop bounds or array sizes.
    ''' </summary>
    Dim LabelsAcross As Decimal
    Dim LabelsDown As Decimal
    Dim LabelsTopMargin As Decimal
    Dim LabelsSideMargin As Decimal
    Dim LabelsVertPitch As Decimal
    Dim LabelsHorPitch As Decimal

    ''' <summary>
    ''' Starts as Nothing; VB's = treats Nothing as equal to an empty string, so comparing it with a
    ''' blank code reports a match before any code was stored.
    ''' </summary>
    Dim PreviousProductCode As String
    Dim PrintMode As PrintModeType

    Dim ManualZoom As Boolean

    Dim ShowBorders As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
