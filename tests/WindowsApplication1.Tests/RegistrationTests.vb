''' <summary>
''' Shows that a registration code that does not validate, here ABCDEFGH, adds no RC= line to the
''' settings text and leaves the registration label in evaluation mode. It also shows that with
''' DebugMode=1 the first print still runs while the second closes the form with the
''' evaluation-exceeded message.
''' </summary>
Public Class RegistrationTests

    <Fact>
    Public Sub AnInvalidCodeIsNotStoredAndTheProgramStaysInEvaluationMode()
        OnUiThread(Sub()
                       ' The code is set before the form opens so that it is in place at startup;
                       ' the Finally clears it back to "" so later tests start unregistered.
                       RegistrationCode = "ABCDEFGH"
                       Try
                           Dim Form As Form1 = OpenForm1()
                           Assert.DoesNotContain("RC=", IniText())
                           Assert.Equal("Status: - Evaluation Mode", Form.RegistrationLabel.Text)
                           Form.Close()
                       Finally
                           RegistrationCode = ""
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub EvaluationModeClosesTheProgramAfterTwoSteps()
        OnUiThread(Sub()
                       ' DebugMode=1 makes a print announce its label in a message instead of
                       ' printing, so the first step can be seen in Messages.
                       Dim Form As Form1 = OpenForm1("[General]", "DebugMode=1", "LabelName=Continuous Tag")
                       ClickOn(Form.SP_PrintButton)
                       Assert.Contains(Messages, Function(m) m.StartsWith("Printing Debug Message: Label for:"))
                       Assert.False(Form.IsDisposed)
                       ClickOn(Form.SP_PrintButton)
                       ' Processes pending window messages so that a close requested during the
                       ' second click has taken effect before IsDisposed is checked.
                       Application.DoEvents()
                       Assert.True(Form.IsDisposed)
                       Assert.Contains(Messages, Function(m) m.Contains("evaluation steps has been exceeded"))
                   End Sub)
    End Sub

End Class
