Module modActivation

    Public gActivationOK As Boolean = False
    Public gResponseKey As String = ""
    Public gSecuritySleep As Integer = 0
    Public gValidDate As Date

    Const RegistryPath As String = "Software\CoinListener"

    ' The vendor's public key; a response key is signed with its private half, which is not part of the program.
    Const VendorKey As String = "<RSAKeyValue><Modulus>5oJucHuDtk3htbXPqjY7Ze+SDO74f3Zt21Ms6MHqirdyzRshcWxt4WHvJWUbC823YOhvAkjRotmdqkuJk/NzQFIzw4GUIJTMtCXGbn8ozUyy7OQMl3+Y/WKSn/Qph/1YFVLpvt3MAqdxtK5BeuNJnB7Ab+KuQknsckyjUmL3w5c=</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>"

    Public Function ReadLicenceValue(ByVal Name As String) As String
        Using Key As RegistryKey = Registry.CurrentUser.OpenSubKey(RegistryPath)
            If Key Is Nothing Then Return ""
            Return CStr(Key.GetValue(Name, ""))
        End Using
    End Function

    Private Sub WriteLicenceValue(ByVal Name As String, ByVal Value As String)
        Using Key As RegistryKey = Registry.CurrentUser.CreateSubKey(RegistryPath)
            Key.SetValue(Name, Value)
        End Using
    End Sub

    ''' <summary>
    ''' This machine's code, made once and kept; the vendor signs it into the response key.
    ''' </summary>
    Public Function GetChallengeCode() As String
        Dim Code As String = ReadLicenceValue("ChallengeCode")
        If Code = "" Then
            Code = Guid.NewGuid.ToString().ToUpper()
            WriteLicenceValue("ChallengeCode", Code)
        End If
        Return Code
    End Function

    ''' <summary>
    ''' A response key is the expiry date (yyyyMMdd) followed by the Base64 of the vendor's RSA
    ''' signature (SHA-1) over the challenge code and that date. Returns the date when the
    ''' signature verifies, else "".
    ''' </summary>
    Public Function GetValidDate(ByVal ResponseKey As String) As String
        Try
            Dim ValidDate As String = Left(ResponseKey, 8)
            ConvertDate(ValidDate) ' throws, and so gives "", unless the key starts with a date
            Dim Signature() As Byte = Convert.FromBase64String(Mid(ResponseKey, 9))
            Using RSA As New RSACryptoServiceProvider()
                RSA.FromXmlString(VendorKey)
                If RSA.VerifyData(Encoding.ASCII.GetBytes(GetChallengeCode() & ValidDate), "SHA1", Signature) Then Return ValidDate
            End Using
        Catch
        End Try
        Return ""
    End Function

    Public Function ConvertDate(ByVal ValidDate As String) As Date
        Return Date.ParseExact(ValidDate, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub SetExpirationDate(ByVal ValidDate As String)
        WriteLicenceValue("ExpirationDate", ValidDate)
    End Sub

    ''' <summary>
    ''' True when no expiry date is stored, or today is on or after it.
    ''' </summary>
    Public Function HasExpired() As Boolean
        Dim ValidDate As String = ReadLicenceValue("ExpirationDate")
        If ValidDate = "" Then Return True
        Return Today >= ConvertDate(ValidDate)
    End Function

    Public Sub SaveResponseKey(ByVal ResponseKey As String)
        WriteLicenceValue("ResponseKey", ResponseKey)
    End Sub

    Public Sub KillResponseKey()
        Using Key As RegistryKey = Registry.CurrentUser.CreateSubKey(RegistryPath)
            Key.DeleteValue("ResponseKey", False)
            Key.DeleteValue("ExpirationDate", False)
        End Using
    End Sub

    ''' <summary>
    ''' The penalty after a rejected key: holds the caller for the given time when Wait is True.
    ''' </summary>
    Public Sub SecuritySleep(ByVal Milliseconds As Integer, ByVal Wait As Boolean)
        If Wait Then Threading.Thread.Sleep(Milliseconds)
    End Sub

End Module
