''' <summary>
''' Product transaction and stock on hand labels against the database stand-in. In debug mode each
''' label run is announced in a message box instead of printed, which shows the rows and quantities
''' the filters give.
''' </summary>
Public Class TransactionAndStockTests

    ' Settings for a continuous label: the General lines, then the lines of one more section.
    Private Shared Function Settings(ByVal General As String, ByVal Section As String, ByVal Lines As String) As String()
        ' Every settings list uses DSN=SampleAccounts and the Continuous Tag label. General and
        ' Lines are split on |, dropping empty entries, so "" adds nothing and "DebugMode=1|" adds
        ' only DebugMode=1.
        Dim All As New List(Of String) From {"[General]", "DSN=SampleAccounts", "LabelName=Continuous Tag"}
        All.AddRange(General.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries))
        All.Add(Section)
        All.AddRange(Lines.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries))
        Return All.ToArray
    End Function

    ' Prints and returns each print run as printer copies.
    Private Shared Function PrintRuns(ByVal Form As Form1, ByVal PrintButton As Button) As String
        Dim Runs As New List(Of Integer)
        ' BeginPrint is raised once per print job, so recording Copies gives one entry per run
        ' holding that run's label quantity. Sorting first removes any dependence on row order:
        ' runs of 6 then 4 give "4,6".
        AddHandler Form.PrintDocument1.BeginPrint, Sub(o, e) Runs.Add(Form.PrintDocument1.PrinterSettings.Copies)
        ClickOn(PrintButton)
        Runs.Sort()
        Return String.Join(",", Runs)
    End Function

    ''' <summary>
    ''' Each case differs from the first by one setting. For example, AllowBlankBarcodes=True only
    ''' adds SAW. Qty:2, and UseMultiLocation with DefaultLocation=NTH leaves only DRILL.
    ''' </summary>
    <Theory>
    <InlineData("", "PT_UseDate=True", "APPLE. Qty:6,HAMMER. Qty:4")>
    <InlineData("AllowBlankBarcodes=True", "PT_UseDate=True", "APPLE. Qty:6,HAMMER. Qty:4,SAW. Qty:2")>
    <InlineData("UseMultiLocation=True|DefaultLocation=NTH", "PT_UseDate=True", "DRILL. Qty:8")>
    <InlineData("", "PT_UseDate=False|PT_UseReference=True|PT_Reference=REC3|PT_IncludeProdRecpt=True|PT_IncludeGRN=False", "PLIERS. Qty:3")>
    <InlineData("", "PT_UseDate=False|PT_IncludeSuppInv=True|PT_IncludeGRN=False|PT_UseTransQty=False|PT_UseTransQtyWithoutPurchConv=True", "BANANA. Qty:2")>
    <InlineData("", "PT_UseDate=False|PT_IncludeCustInv=True|PT_IncludeGRN=False|PT_UseTransQty=False|PT_UseFixedQty=True|PT_FixedQty=5", "APPLE. Qty:5")>
    <InlineData("", "PT_UseDate=False|PT_UseBarcodeMask=True|PT_BarcodeMask=94|PT_IncludeProdRecpt=True|PT_IncludeSuppInv=True|PT_IncludeCustInv=True", "PLIERS. Qty:3")>
    Public Sub TransactionFiltersAndQuantityModes(ByVal General As String, ByVal Lines As String, ByVal Expected As String)
        OnUiThread(Sub()
                       ' DebugMode=1 is put ahead of the case's own General settings, so each run
                       ' is announced as a message, and LabelRuns checks those messages against
                       ' Expected.
                       Dim Form As Form1 = OpenForm1(Settings("DebugMode=1|" & General, "[ProductTransactionLabels]", Lines))
                       ' The picker is set to a fixed value so that the date filter selects the
                       ' same transactions in every case.
                       Form.PT_DateTimePicker.Value = New Date(2026, 12, 1)
                       ClickOn(Form.PT_PrintButton)
                       Assert.Equal(Expected, LabelRuns())
                       Form.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub TransactionsPrintOneRunPerMatchingTransactionOrSayThereIsNothing()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1(Settings("", "[ProductTransactionLabels]", "PT_UseDate=True"))
                       Form.PT_DateTimePicker.Value = New Date(2026, 12, 1)
                       ' Without DebugMode the runs go through PrintDocument1. Copies of 4 and 6
                       ' match the HAMMER and APPLE quantities that the debug case reports for the
                       ' same settings.
                       Assert.Equal("4,6", PrintRuns(Form, Form.PT_PrintButton))
                       Form.Close()
                       ' With the date filter and GRNs both off, no transaction matches: PrintRuns
                       ' returns "" and the form says so with a message ending "Nothing labels
                       ' print".
                       Form = OpenForm1(Settings("", "[ProductTransactionLabels]", "PT_UseDate=False|PT_IncludeGRN=False"))
                       Assert.Equal("", PrintRuns(Form, Form.PT_PrintButton))
                       Assert.Contains(Messages, Function(m) m.EndsWith("Nothing labels print"))
                       Form.Close()
                   End Sub)
    End Sub

    ''' <summary>
    ''' Quantity modes: by default each product gets its stock quantity, and the one-label modes
    ''' give 1 each. IncZero also adds BANANA and CARROT, which the default cases leave out.
    ''' </summary>
    <Theory>
    <InlineData("", "", "APPLE. Qty:12,HAMMER. Qty:3,PLIERS. Qty:2")>
    <InlineData("", "SOH_UseQtyInStock=False|SOH_UseOneLabel=True", "APPLE. Qty:1,HAMMER. Qty:1,PLIERS. Qty:1")>
    <InlineData("", "SOH_UseQtyInStock=False|SOH_UseOneLabelIncZero=True", "APPLE. Qty:1,BANANA. Qty:1,CARROT. Qty:1,HAMMER. Qty:1,PLIERS. Qty:1")>
    <InlineData("", "SOH_UseQtyInStock=False|SOH_UseOneLabelIncZero=True|SOH_UseProdGrp=True|SOH_FrstProdGrp=FRUIT|SOH_LastProdGrp=FRUIT", "APPLE. Qty:1,BANANA. Qty:1,CARROT. Qty:1")>
    <InlineData("", "SOH_UseBinCode=True|SOH_FrstBinCode=B01|SOH_LastBinCode=B02", "HAMMER. Qty:3,PLIERS. Qty:2")>
    <InlineData("", "SOH_UseQtyInStock=False|SOH_UseOneLabelIncZero=True|SOH_UseProdCode=True|SOH_FrstProdCode=BANANA|SOH_LastProdCode=HAMMER", "BANANA. Qty:1,CARROT. Qty:1,HAMMER. Qty:1")>
    <InlineData("", "SOH_UseBarcodeMask=True|SOH_BarcodeMask=93", "APPLE. Qty:12,HAMMER. Qty:3")>
    <InlineData("AllowBlankBarcodes=True", "", "APPLE. Qty:12,HAMMER. Qty:3,PLIERS. Qty:2,SAW. Qty:1")>
    <InlineData("UseMultiLocation=True|DefaultLocation=NTH", "", "DRILL. Qty:6,LADDER. Qty:4")>
    Public Sub StockOnHandRangesAndQuantityModes(ByVal General As String, ByVal Lines As String, ByVal Expected As String)
        OnUiThread(Sub()
                       ' As with transactions, DebugMode=1 comes first so each product's run is
                       ' read from messages rather than printed.
                       Dim Form As Form1 = OpenForm1(Settings("DebugMode=1|" & General, "[StockOnHandLabels]", Lines))
                       ClickOn(Form.SOH_PrintButton)
                       Assert.Equal(Expected, LabelRuns())
                       Form.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub StockOnHandPrintsOneRunPerMatchingProduct()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1(Settings("", "[StockOnHandLabels]", ""))
                       ' Runs is a List(Of Integer), so the sort is numeric: 12 comes after 3,
                       ' giving "2,3,12". A sort on strings would give "12,2,3".
                       Assert.Equal("2,3,12", PrintRuns(Form, Form.SOH_PrintButton))
                       Form.Close()
                   End Sub)
    End Sub

End Class
