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

    ' Runs a test body on its own STA thread, as the program's UI thread.
    Public Sub OnUiThread(ByVal Body As Action)
        Dim Failure As Exception = Nothing
        Dim UiThread As New Thread(Sub()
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
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, AddressOf AnswerDialogs
        Closer.Start()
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

    Public Function IniText() As String
        Return File.ReadAllText(IniPath)
    End Function

End Module
