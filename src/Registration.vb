''' <summary>
''' Checks a registration code stored Base64-encoded under General/RC in an INI file beside the
''' executable. TestRegistration shows RegistrationDialog only when IsRegistered fails, and passes
''' the typed code to SaveRegistration. Reading and saving both use ValidateRegistrationCode, so
''' only passing codes are stored.
''' </summary>
Module Registration

    Public Sub TestRegistration()
        If Not IsRegistered() Then
            If RegistrationDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SaveRegistration(RegistrationDialog.RegistrationCodeTextBox.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The INI path replaces the last four characters of the executable path, such as ".exe", with
    ''' ".ini".
    ''' </summary>
    Public Function IsRegistered() As Boolean
        'open INI file
        Dim MyINIFile As IniFile = New IniFile(Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) + ".ini")

        'get RC part
        Dim RegistrationCode As String = MyINIFile.GetString("General", "RC", "")
        Dim UncodedString As String
        ' Malformed Base64 becomes an empty string, which validation then rejects.
        Try
            UncodedString = System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(RegistrationCode))
        Catch ex As Exception
            UncodedString = ""
        End Try

        Return ValidateRegistrationCode(UncodedString)
    End Function

    Public Sub SaveRegistration(ByVal RegistrationCode As String)
        Dim EncodedString As String = ""
        'open INI file
        Dim MyINIFile As IniFile = New IniFile(Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 4) + ".ini")

        ' An invalid code is dropped silently, even after the dialog returned OK.
        If ValidateRegistrationCode(RegistrationCode) Then
            EncodedString = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(RegistrationCode))
            MyINIFile.WriteString("General", "RC", EncodedString)
        End If
    End Sub

    Private Function ValidateRegistrationCode(ByVal RegistrationCode As String) As Boolean
        Dim pass As Boolean = False
        ' A code shorter than six characters, or with a non-digit at index 3 or 5, throws here and
        ' counts as a failure.
        Try
            Dim Length As Integer = RegistrationCode.Length
            Dim Char0076 As Integer = Asc(RegistrationCode.Substring(2, 1))
            Dim Digit1 As Integer = CInt(RegistrationCode.Substring(3, 1))
            Dim Letter4 As Char = CChar(RegistrationCode.Substring(4, 1))
            Dim Digit2 As Integer = CInt(RegistrationCode.Substring(5, 1))

            ' A code passes only if it has eight characters, the digits at indexes 3 and 5 sum to
            ' 9, index 4 is a lowercase "x", and the character code at index 2 is divisible by 5.
            pass = (Length = 8 And Digit1 + Digit2 = 9 And CStr(Letter4) = "x" And Char0076 Mod 5 = 0)

        Catch ex As Exception
            pass = False
        End Try

        Return pass

    End Function

    ''' <summary>
    ''' Each call rereads the INI file and validates the code again.
    ''' </summary>
    Public Function GetRegistrationString() As Object
        Dim Result As String = ""
        If Not IsRegistered() Then
            Result = "- Evaluation Mode"
        Else
            Result = "- Registered"
        End If

        Return Result
    End Function

End Module
