Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Opens Form1 the way the program does and answers the dialogs it raises as a user would: the
''' registration prompt gets RegistrationCode and OK (or Cancel when it is empty), and every message
''' box is read into Messages and closed.
''' </summary>
Module FormHarness

    ' The program keeps its settings beside the running executable, the test host here.
    Public ReadOnly IniPath As String = Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) & ".ini"
    Public Messages As New List(Of String)
    Public RegistrationCode As String = ""

    ' Runs a test body on its own STA thread, as the program's UI thread, answering its dialogs.
    Public Sub OnUiThread(ByVal Body As Action)
        Dim Failure As Exception = Nothing
        Dim UiThread As New Thread(Sub()
                                       Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
                                       AddHandler Closer.Tick, AddressOf AnswerDialogs
                                       Closer.Start()
                                       Try
                                           Body()
                                       Catch ex As Exception
                                           Failure = ex
                                       End Try
                                   End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.Start()
        UiThread.Join()
        If Failure IsNot Nothing Then Throw New Exception(Failure.ToString)
    End Sub

    ' Starts from a settings file holding only the given lines, puts the shipped label files beside
    ' the executable and opens Form1.
    Public Function OpenForm1(ByVal ParamArray IniLines As String()) As Form1
        Messages.Clear()
        File.WriteAllLines(IniPath, IniLines)
        Dim Shipped As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Labels")
        Dim LabelFolder As String = Path.Combine(Application.StartupPath, "Labels")
        Directory.CreateDirectory(LabelFolder)
        If Directory.Exists(Shipped) Then
            For Each LabelFile As String In Directory.GetFiles(Shipped)
                File.Copy(LabelFile, Path.Combine(LabelFolder, Path.GetFileName(LabelFile)), True)
            Next
        End If
        Dim Form As New Form1
        Form.Show()
        Application.DoEvents()
        Return Form
    End Function

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each Open As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If TypeOf Open Is RegistrationDialog Then
                Dim Dialog As RegistrationDialog = CType(Open, RegistrationDialog)
                Dialog.RegistrationCodeTextBox.Text = RegistrationCode
                If RegistrationCode = "" Then Dialog.Cancel_Button.PerformClick() Else Dialog.OK_Button.PerformClick()
            ElseIf Open.GetType.Name = "MessageBoxForm" Then
                Dim Text As FieldInfo = Open.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(Open.Text & ": " & CStr(Text.GetValue(Open)))
                Open.Close()
            End If
        Next
    End Sub

    ' Brings the button's tab pages to the front, as a user would, and clicks it.
    Public Sub ClickOn(ByVal Target As Button)
        Dim Parent As Control = Target.Parent
        While Parent IsNot Nothing
            If TypeOf Parent Is TabPage Then CType(Parent.Parent, TabControl).SelectedTab = CType(Parent, TabPage)
            Parent = Parent.Parent
        End While
        Target.PerformClick()
        Application.DoEvents()
    End Sub

    ' The text of the message boxes that announce a label run in debug mode, sorted.
    Public Function LabelRuns() As String
        Dim Runs As List(Of String) = Messages.Where(Function(m) m.Contains("Label for:")).Select(Function(m) m.Substring(m.IndexOf("Label for:") + 10)).ToList
        Runs.Sort()
        Return String.Join(",", Runs)
    End Function

    ' Renders the document again into page images, with the print mode the form last set.
    Public Function RenderedPages(ByVal Form As Form1) As Bitmap()
        Dim Pages As New PreviewPrintController
        Form.PrintDocument1.PrintController = Pages
        Form.PrintDocument1.Print()
        Return Pages.GetPreviewPageInfo().Select(Function(p) CType(p.Image, Bitmap)).ToArray
    End Function

    ' What the preview control shows, drawn as it paints itself.
    Public Function ShownPreview(ByVal Form As Form1) As Bitmap
        Dim Shown As New Bitmap(Form.PrintPreviewControl1.Width, Form.PrintPreviewControl1.Height)
        Form.PrintPreviewControl1.DrawToBitmap(Shown, New Rectangle(Point.Empty, Shown.Size))
        Return Shown
    End Function

    ' True when a page image, drawn at 96 dots per inch, has ink within ReachMm (about half a
    ' millimetre unless given) of a point, across and down.
    Public Function InkAt(ByVal Page As Bitmap, ByVal Xmm As Double, ByVal Ymm As Double, Optional ByVal ReachMm As Double = 0.5) As Boolean
        Dim Cx As Integer = CInt(Xmm * 96 / 25.4)
        Dim Cy As Integer = CInt(Ymm * 96 / 25.4)
        Dim Reach As Integer = CInt(ReachMm * 96 / 25.4)
        For x As Integer = Math.Max(0, Cx - Reach) To Math.Min(Page.Width - 1, Cx + Reach)
            For y As Integer = Math.Max(0, Cy - Reach) To Math.Min(Page.Height - 1, Cy + Reach)
                If Page.GetPixel(x, y).GetBrightness < 0.5 Then Return True
            Next
        Next
        Return False
    End Function

    ' The values the form last read for the valid elements of the loaded label.
    Public Function ElementValues(ByVal Form As Form1) As List(Of String)
        Dim Elements As Array = CType(GetType(Form1).GetField("LabelElements", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), Array)
        Dim Values As New List(Of String)
        For Each Element As Object In Elements
            If CBool(Element.GetType.GetField("Valid", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Element)) Then
                Values.Add(CStr(Element.GetType.GetField("CurrentValue", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Element)))
            End If
        Next
        Return Values
    End Function

    ' Calls one of the form's own methods that no control exposes.
    Public Function CallForm(ByVal Form As Form1, ByVal Name As String, ByVal ParamArray Args As Object()) As Object
        Return GetType(Form1).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(Form, Args)
    End Function

    Public Function IniText() As String
        Return File.ReadAllText(IniPath)
    End Function

End Module
