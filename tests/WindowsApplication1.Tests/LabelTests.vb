Imports System.Drawing
Imports System.Drawing.Printing

''' <summary>Label setup, preview and printing, against the database and printer stand-ins.</summary>
Public Class LabelTests

    <Fact>
    Public Sub ChoosingALabelShowsItsDefinition()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1("[General]", "DSN=SampleAccounts")
                       Form.SelectLabelComboBox.SelectedItem = "Shelf Sheet"
                       Assert.Equal("A4 sheet of shelf labels, 3 across and 8 down", Form.SelectedLabelDescriptionLabel.Text)
                       Assert.Equal("A4 Sheet", Form.LabelTypeLabel.Text)
                       Assert.Equal("ShelfSheet.ini", Form.SelectedLabelFilenameLinkLabel.Text)
                       Assert.True(Form.SP_RowQuantityTextBox.Visible)
                       Assert.False(Form.PT_PrintButton.Enabled)
                       Form.SelectLabelComboBox.SelectedItem = "Continuous Tag"
                       Assert.Equal("Continuous Labels", Form.LabelTypeLabel.Text)
                       Assert.True(Form.SP_LabelQuantityTextBox.Visible)
                       Assert.True(Form.PT_PrintButton.Enabled)
                       ClickOn(Form.ReloadLabelButton)
                       Assert.Equal("Continuous roll of product tags, one across", Form.SelectedLabelDescriptionLabel.Text)
                       Form.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub PreviewShowsTheSheetWithTheProductsDataInEveryCell()
        ' A copy of the sheet with a type other than A4 or continuous.
        Dim Other As String = IO.Path.Combine(Application.StartupPath, "Labels", "OtherSheet.ini")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Other))
        IO.File.WriteAllText(Other, IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Labels", "ShelfSheet.ini")).Replace("Name=Shelf Sheet", "Name=Other Sheet").Replace("Type=A4", "Type=Sheet"))
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1("[General]", "DSN=SampleAccounts", "LabelName=Shelf Sheet", "PriceCode=1", "CompanyName=Corner Store")
                       Form.SP_SelectProductComboBox.SelectedValue = "PLIERS"
                       Form.ShowBordersCheckBox.Checked = True
                       Form.SP_RowQuantityTextBox.Text = "3"
                       ClickOn(Form.SP_PrintPreviewButton)
                       Dim Page As Bitmap = RenderedPages(Form)(0)
                       Assert.Equal("Corner Store|Combination pliers|15.00|9400000000061", String.Join("|", ElementValues(Form)).Replace("$", "").Replace("¤", ""))
                       ' Cells start 7 mm from the left and 13 mm from the top, 66 mm and 34 mm apart.
                       For Column As Integer = 0 To 2
                           For Row As Integer = 0 To 2
                               Assert.True(InkAt(Page, 7 + Column * 66, 13 + Row * 34 + 17), "cell " & Column & "," & Row)
                               ' Element text, not only the border: ink within 15 mm of the cell's middle.
                               Assert.True(InkAt(Page, 7 + Column * 66 + 31.5, 13 + Row * 34 + 17, 15), "text in cell " & Column & "," & Row)
                           Next
                           Assert.False(InkAt(Page, 7 + Column * 66, 13 + 3 * 34 + 17), "row 4 of column " & Column)
                       Next
                       Form.TrackBar1.Value = 15
                       GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.TrackBar1, {EventArgs.Empty})
                       Assert.Equal(1.5, Form.PrintPreviewControl1.Zoom)
                       ClickOn(Form.SP_SingleLabelButton)
                       Page = RenderedPages(Form)(0)
                       Assert.Equal(New Size(248, 134), Page.Size)
                       Assert.True(InkAt(Page, 31.5, 17, 15))
                       ' The control shows the single label just asked for, not the sheet it showed
                       ' before: below the label lies the control's background, as in its corner.
                       Dim Shown As Bitmap = ShownPreview(Form)
                       Assert.Equal(Shown.GetPixel(2, 2), Shown.GetPixel(Shown.Width \ 2, Shown.Height * 3 \ 4))
                       ' The other type's sheet is laid out on the printer's paper, not on the
                       ' single label's page: its third column is there.
                       Form.SelectLabelComboBox.SelectedItem = "Other Sheet"
                       Assert.True(InkAt(RenderedPages(Form)(0), 7 + 2 * 66, 13 + 17))
                       Form.Close()
                   End Sub)
        IO.File.Delete(Other)
    End Sub

    <Fact>
    Public Sub PrintSendsTheLabelToTheChosenPrinterWithTheLabelQuantityAsCopies()
        OnUiThread(Sub()
                       Dim Form As Form1 = OpenForm1("[General]", "DSN=SampleAccounts", "LabelName=Continuous Tag", "OverrideDefaultPrinter=True", "OverridePrinter=PDF")
                       Assert.Contains("PDF", Form.OverridePrinterComboBox.Items.Cast(Of String))
                       Form.SP_SelectProductComboBox.SelectedValue = "HAMMER"
                       Form.SP_LabelQuantityTextBox.Text = "3"
                       Dim Runs As New List(Of String)
                       AddHandler Form.PrintDocument1.BeginPrint, Sub(o, e) Runs.Add(Form.PrintDocument1.PrinterSettings.PrinterName & " x" & Form.PrintDocument1.PrinterSettings.Copies & " " & Form.PrintDocument1.PrintController.GetType.Name)
                       Dim PdfFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
                       Dim Before As String() = IO.Directory.GetFiles(IO.Directory.CreateDirectory(PdfFolder).FullName)
                       ClickOn(Form.SP_PrintButton)
                       Assert.Equal({"PDF x3 StandardPrintController"}, Runs)
                       Assert.Equal("|HAMMER|Steel|SUP-HAM|HAMMER", String.Join("|", ElementValues(Form)))
                       ' cups-pdf writes the job's file a few seconds later; the printed tag holds its text.
                       Dim Printed As String = ""
                       Dim Deadline As Date = Now.AddSeconds(60)
                       Do Until Printed.Contains("Steel") OrElse Now > Deadline
                           Threading.Thread.Sleep(500)
                           Printed = ""
                           For Each Pdf As String In IO.Directory.GetFiles(PdfFolder, "*.pdf").Except(Before)
                               Using Reader As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & Pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                                   Printed &= Reader.StandardOutput.ReadToEnd
                                   Reader.WaitForExit()
                               End Using
                           Next
                       Loop
                       Assert.Contains("Steel", Printed)
                       Form.Close()
                   End Sub)
    End Sub

End Class
