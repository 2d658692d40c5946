Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.IO

''' <summary>
''' Module-level fields are shared state: EnterProductKey, CheckProductKey and CalcCheckSum each
''' fill them, and SetRegistryLicenseKeys encrypts whatever EnterProductKey last put in them, so it
''' must run only after EnterProductKey has read the dialog.
''' </summary>
Module ModuleLicense
    Dim strCompanyName As String
    Dim strCompanyNameTrim As String
    Dim strTextBoxKey1 As String
    Dim strTextBoxKey2 As String
    Dim strTextBoxKey3 As String
    Dim strTextBoxKeyD As String
    ''' <summary>
    ''' Holds the fourth key field after its letters have been turned back into digits and parsed;
    ''' this numeric form, not the typed letter form, is what gets stored as "Dif".
    ''' </summary>
    Dim intTextBoxKeyD As Integer
    ''' <summary>
    ''' Set to "PRO" or "SE" only when a key matches; a failed check leaves the previous value
    ''' unchanged.
    ''' </summary>
    Public LicensedVersion As String
    ''' <summary>
    ''' True once the unlicensed install is more than 60 days old, as computed by
    ''' intInstallTimeSpan.
    ''' </summary>
    Public InstallTimeOut As Boolean = False
    ''' <summary>
    ''' Validates the dialog entries against the same checksum that CalcCheckSum produces. A
    ''' difference of -2 between the checksum and the decoded fourth field means PRO and -6 means
    ''' SE, matching the +2 and +6 that CalcCheckSum adds.
    ''' </summary>
    Sub EnterProductKey()
        strCompanyName = DialogLicense.TextBoxCompany.Text.ToString
        ' Spaces are removed and case is folded, so "ab c" and "ABC" give the same sum; the three
        ' key parts are only trimmed here and upper-cased when summed.
        strCompanyNameTrim = strCompanyName.Replace(" ", "").ToUpper
        strTextBoxKey1 = Trim(DialogLicense.TextBoxKey1.Text.ToString)
        strTextBoxKey2 = Trim(DialogLicense.TextBoxKey2.Text.ToString)
        strTextBoxKey3 = Trim(DialogLicense.TextBoxKey3.Text.ToString)
        strTextBoxKeyD = Trim(DialogLicense.TextBoxKey4.Text.ToString)


        Dim intCompanyName As Integer = 0
        Dim intSeca As Integer = 0
        Dim intSecv As Integer = 0
        Dim intSecz As Integer = 0
        Dim intAdd As Integer = 0
        Dim charDez1 As Char
        Dim charDez2 As Char
        Dim strDez1 As String
        Dim strDez2 As String
        intCompanyName = CalculateIntegerValue(strCompanyNameTrim)
        intSeca = CalculateIntegerValue(strTextBoxKey1.ToUpper)
        intSecv = CalculateIntegerValue(strTextBoxKey2.ToUpper)
        intSecz = CalculateIntegerValue(strTextBoxKey3.ToUpper)
        ' The fourth field needs at least four characters, because positions 1 and 3 (zero-based)
        ' are read next.
        If strTextBoxKeyD.Length < 4 Then
            FORM_MAIN.NotLicensed()
            NoValidKeyMessage()
            Exit Sub
        End If
        ' Positions 1 and 3 carry letters A to J that stand for digits, which reverses the
        ' encoding done in CalcCheckSum.
        charDez1 = strTextBoxKeyD(1)
        charDez2 = strTextBoxKeyD(3)
        strDez1 = ConvertCharDifToZahl(charDez1)
        strDez2 = ConvertCharDifToZahl(charDez2)
        ' Replace changes every occurrence of that character, not only the one at this position.
        ' For example "1B3D5" becomes "123D5" and then "12345". A character outside A to J maps to
        ' "" and is removed.
        strTextBoxKeyD = strTextBoxKeyD.Replace(strTextBoxKeyD(1), strDez1)
        strTextBoxKeyD = strTextBoxKeyD.Replace(strTextBoxKeyD(3), strDez2)
        intTextBoxKeyD = 0
        Try
            ' Implicit string-to-Integer conversion; text that is not numeric, or that overflows,
            ' throws, and the field is left at 0. The difference then equals the checksum itself.
            intTextBoxKeyD = strTextBoxKeyD
        Catch ex As Exception
            intTextBoxKeyD = 0
        End Try

        ' Checksum: the company-name sum plus ten times the sum of each of the three key parts.
        intAdd = intCompanyName + intSeca * 10 + intSecv * 10 + intSecz * 10

        Select Case (intAdd - intTextBoxKeyD)
            Case -2
                'its AccountServer [PRO]
                SetRegistryLicenseKeys()
                LicensedVersion = "PRO"
                FORM_MAIN.Licensed()
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MsgBox("Thank you for choosing AccountServer Professional!", vbInformation, "AccountServer Professional")
                    Case "de", "de-DE"
                        MsgBox("Vielen Dank, dass Sie sich für AccountServer Professional entschieden haben!", vbInformation, "AccountServer Professional")
                    Case Else
                        MsgBox("Thank you for choosing AccountServer Professional!", vbInformation, "AccountServer Professional")
                End Select
                ' Clears any trial expiry set earlier and re-enables the description box on
                ' FormTransactions.
                InstallTimeOut = False
                FormTransactions.DescriptionTextBox.Enabled = True
                DialogLicense.Close()
            Case -6
                'its AccountServer [SE]
                SetRegistryLicenseKeys()
                LicensedVersion = "SE"
                FORM_MAIN.Licensed()
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MsgBox("Thank you for choosing AccountServer SE!", vbInformation, "AccountServer Home and Student Edition")
                    Case "de", "de-DE"
                        MsgBox("Vielen Dank, dass Sie sich für AccountServer SE entschieden haben!", vbInformation, "AccountServer Home und Student Edition")
                    Case Else
                        MsgBox("Thank you for choosing AccountServer SE!", vbInformation, "AccountServer Home and Student Edition")
                End Select
                InstallTimeOut = False
                FormTransactions.DescriptionTextBox.Enabled = True
                DialogLicense.Close()
            ' Any other difference, including the 0 left by a failed parse, is rejected, and the
            ' main form stays unlicensed.
            Case Else
                FORM_MAIN.NotLicensed()
                NoValidKeyMessage()
        End Select
    End Sub
    ''' <summary>
    ''' Stores the company name and the status marker in one subkey and the three key parts plus the
    ''' numeric fourth value in another, each Base64-encrypted by Encrypt. CreateSubKey opens a
    ''' subkey that already exists, so repeated activation overwrites the values.
    ''' </summary>
    Private Sub SetRegistryLicenseKeys()
        'ASCorp-Schlüssel verschlüsselt in die Registry schreiben
        Dim RegistryParentKey As Microsoft.Win32.RegistryKey
        Dim RegistryKey As Microsoft.Win32.RegistryKey
        Dim RegistryKey2 As Microsoft.Win32.RegistryKey

        RegistryParentKey = Registry.CurrentUser.OpenSubKey("Software", True)
        RegistryKey = RegistryParentKey.CreateSubKey("BeltaVik\AccountServer")

        RegistryKey2 = RegistryParentKey.CreateSubKey("Pelnorix\Security")
        RegistryKey2.SetValue("ASCorp", Encrypt(strCompanyName))

        RegistryKey.SetValue("Seca", Encrypt(strTextBoxKey1))
        RegistryKey.SetValue("Secv", Encrypt(strTextBoxKey2))
        RegistryKey.SetValue("Secz", Encrypt(strTextBoxKey3))
        ' Stored as plain digits, so CheckProductKey can convert it directly without decoding any
        ' letters.
        RegistryKey.SetValue("Dif", Encrypt(intTextBoxKeyD.ToString))
        RegistryKey2.SetValue("Stat", Encrypt("AccountServerLicensed"))


    End Sub
    ''' <summary>
    ''' Unknown languages fall back to the English text.
    ''' </summary>
    Sub NoValidKeyMessage()
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                MsgBox("Thiy is no valid product key!", vbExclamation, "AccountServer")
            Case "de", "de-DE"
                MsgBox("Das ist kein gültiger Lizenzschlüssel!", vbExclamation, "AccountServer")
            Case Else
                MsgBox("Thiy is no valid product key!", vbExclamation, "AccountServer")
        End Select
    End Sub
    ''' <summary>
    ''' Re-runs the license check from the registry, presumably at start-up. Each value is read in
    ''' its own Try, so a missing subkey, a missing value or undecryptable text leaves only that
    ''' part at 0. The trial-period logic runs whenever the stored values do not give a difference
    ''' of -2 or -6.
    ''' </summary>
    Sub CheckProductKey()
        Dim intAdd As Integer
        Dim intCompanyName, intSeca, intSecv, intSecz, intDif As Integer


        Dim ASRegistry As Microsoft.Win32.RegistryKey
        Dim ASRegistryA As Microsoft.Win32.RegistryKey
        Dim RegistryStringFromString As Object
        Dim RegistryStringFromStringA As Object
        Dim RegistryStringFromStringB As Object
        Dim RegistryStringFromStringC As Object
        Dim RegistryStringFromStringx As Object

        ' OpenSubKey returns Nothing when the subkey does not exist; the GetValue calls below then
        ' throw, and the empty Catch blocks keep the sums at 0.
        ASRegistry = Registry.CurrentUser.OpenSubKey("Software\BeltaVik\AccountServer", False)
        ASRegistryA = Registry.CurrentUser.OpenSubKey("Software\Pelnorix\Security", False)

        Try
            'AS-Unternehmensname aus Registry lesen
            RegistryStringFromString = ASRegistryA.GetValue("ASCorp")
            ' The Object is passed to Decrypt's String parameter through late binding.
            RegistryStringFromString = Decrypt(RegistryStringFromString)
            strCompanyName = RegistryStringFromString.ToString
            strCompanyNameTrim = strCompanyName.Replace(" ", "").ToUpper
            intCompanyName = CalculateIntegerValue(strCompanyNameTrim)
        Catch ex As Exception
        End Try

        Try
            'AS-Key aus Registry lesen
            RegistryStringFromStringA = ASRegistry.GetValue("Seca")
            RegistryStringFromStringA = Decrypt(RegistryStringFromStringA)
            strTextBoxKey1 = RegistryStringFromStringA.ToString
            intSeca = CalculateIntegerValue(strTextBoxKey1.ToUpper)
        Catch ex As Exception
        End Try

        Try
            'AS-Key aus Registry lesen
            RegistryStringFromStringB = ASRegistry.GetValue("Secv")
            RegistryStringFromStringB = Decrypt(RegistryStringFromStringB)
            strTextBoxKey2 = RegistryStringFromStringB.ToString
            intSecv = CalculateIntegerValue(strTextBoxKey2.ToUpper)
        Catch ex As Exception
        End Try

        Try
            'AS-Key aus Registry lesen
            RegistryStringFromStringC = ASRegistry.GetValue("Secz")
            RegistryStringFromStringC = Decrypt(RegistryStringFromStringC)
            strTextBoxKey3 = RegistryStringFromStringC.ToString
            intSecz = CalculateIntegerValue(strTextBoxKey3.ToUpper)
        Catch ex As Exception
        End Try

        Try
            'intDif-Key aus Registry lesen
            RegistryStringFromStringx = ASRegistry.GetValue("Dif")
            RegistryStringFromStringx = Decrypt(RegistryStringFromStringx)
            Try
                ' The decrypted text is converted implicitly to Integer; non-numeric text leaves
                ' intDif at 0, which sends control to the trial branch below.
                intDif = RegistryStringFromStringx
            Catch exx As Exception
                intDif = 0
            End Try
        Catch ex As Exception
        End Try

        'Berechnung
        intAdd = intCompanyName + intSeca * 10 + intSecv * 10 + intSecz * 10

        ' Either part being 0 means no usable license data, so the trial period is checked
        ' instead. Or evaluates both sides, which is harmless here.
        If intAdd = 0 Or intDif = 0 Then
            'nicht lizensierte Vollversion
            FORM_MAIN.NotLicensed()
            ' Counts whole days since the stored install date: up to 60 days the trial stays open;
            ' past 60 the timeout flag is set and the expired marker is written.
            Dim timeSpan As Integer = intInstallTimeSpan()
            Select Case timeSpan
                ' Negative spans, from an install date after today, also fall into this case.
                Case Is <= 60
                    InstallTimeOut = False
                Case Is > 60
                    InstallTimeOut = True
                    SetPeriodExpired()
            End Select
        Else
            ' Same difference rule as EnterProductKey, recomputed from the stored values.
            Select Case (intAdd - intDif)
                Case -2
                    'its AccountServer [PRO]
                    FORM_MAIN.Licensed()
                    LicensedVersion = "PRO"
                Case -6
                    'its AccountServer [SE]
                    FORM_MAIN.Licensed()
                    LicensedVersion = "SE"
                Case Else
                    'nicht lizensierte Vollversion
                    FORM_MAIN.NotLicensed()
                    Dim timeSpan As Integer = intInstallTimeSpan()
                    Select Case timeSpan
                        Case Is <= 60
                            InstallTimeOut = False
                        Case Is > 60
                            InstallTimeOut = True
                            SetPeriodExpired()
                    End Select
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Overwrites the encrypted "Stat" value with the expired marker. Any registry failure is
    ''' swallowed, so the caller's InstallTimeOut flag is the only reliable result.
    ''' </summary>
    Private Sub SetPeriodExpired()
        'Wenn die Testphase bereits abgelaufen ist, muss das obige Intervall nicht mehr aus der Registry eingelesen und gecheckt werden
        'Schreibe "AccountServerTestPeriodExpired" in Registry
        Try

            Dim RegistryParentKey As Microsoft.Win32.RegistryKey
            Dim RegistryKey2 As Microsoft.Win32.RegistryKey
            RegistryParentKey = Registry.CurrentUser.OpenSubKey("Software", True)
            RegistryKey2 = RegistryParentKey.CreateSubKey("Pelnorix\Security")
            RegistryKey2.SetValue("Stat", Encrypt("AccountServerTestPeriodExpired"))
            RegistryParentKey.Close()
            RegistryKey2.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the number of days between the decrypted "Ind" install date and today. If that read
    ''' or conversion fails, dateFirstInstall keeps DateTime's default (year 1), which yields a very
    ''' large day count and so counts as expired.
    ''' </summary>
    Private Function intInstallTimeSpan() As Integer
        'Errechnet die Anzahl der Tage zwischen Installationsdatum und heute
        Dim dateToday As DateTime = Today
        Dim dateFirstInstall As DateTime
        Dim intTimeSpan As Integer
        Dim varIndate As Object
        Dim rkey As Microsoft.Win32.RegistryKey
        Try

            'Installationsdatum aus Registry lesen
            rkey = Registry.CurrentUser.OpenSubKey("Software\Pelnorix\Security", False)
            varIndate = rkey.GetValue("Ind")
            varIndate = Decrypt(varIndate)
            dateFirstInstall = Convert.ToDateTime(varIndate)
        Catch ex As Exception

        End Try

        Dim TimeBetween As TimeSpan
        Dim TimeStringExt As String
        Dim TimeString As Integer

        Try

            'denn die Testphase ist ja begrenzt - lizensierte Vollversionen getesten nicht mit
            'Dauer der Installation in Tagen zu heute ermitteln
            TimeBetween = New TimeSpan(dateToday.Ticks - dateFirstInstall.Ticks)
            ' Today is midnight, while the install date may carry a time, so the span is
            ' fractional. Format "0" rounds it: an install at 10:00 three days ago gives about
            ' 2.58 days, which becomes 3.
            TimeStringExt = TimeBetween.TotalDays.ToString("0")
            TimeString = CInt(TimeStringExt)
            intTimeSpan = TimeString
        Catch ex As Exception

        End Try
        Return intTimeSpan
    End Function
    ''' <summary>
    ''' Produces the fourth key field for the entered company name and key parts. It adds 6 for "SE"
    ''' or 2 for "PRO" from DialogMaintenance.Version to the checksum, then hides the digits at
    ''' positions 1 and 3 as letters. Any other version adds nothing, and EnterProductKey will
    ''' reject the result.
    ''' </summary>
    Sub CalcCheckSum()
        strCompanyName = ""
        strTextBoxKey1 = ""
        strTextBoxKey2 = ""
        strTextBoxKey3 = ""
        strCompanyName = DialogLicense.TextBoxCompany.Text.ToString
        strCompanyNameTrim = strCompanyName.Replace(" ", "").ToUpper
        strTextBoxKey1 = Trim(DialogLicense.TextBoxKey1.Text.ToString)
        strTextBoxKey2 = Trim(DialogLicense.TextBoxKey2.Text.ToString)
        strTextBoxKey3 = Trim(DialogLicense.TextBoxKey3.Text.ToString)

        Dim intCompanyName As Integer = 0
        Dim intSeca As Integer = 0
        Dim intSecv As Integer = 0
        Dim intSecz As Integer = 0
        Dim intAdd As Integer = 0
        intCompanyName = CalculateIntegerValue(strCompanyNameTrim)
        intSeca = CalculateIntegerValue(strTextBoxKey1.ToUpper)
        intSecv = CalculateIntegerValue(strTextBoxKey2.ToUpper)
        intSecz = CalculateIntegerValue(strTextBoxKey3.ToUpper)
        intAdd = 0
        intAdd = intCompanyName + intSeca * 10 + intSecv * 10 + intSecz * 10

        Dim strAdd As String
        Dim charDif1, charDif2 As Char

        Select Case DialogMaintenance.Version
            Case "SE"
                intAdd = intAdd + 6
            Case "PRO"
                intAdd = intAdd + 2
        End Select

        ' The checksum needs at least four digits for the indexing below; for example 12345 gives
        ' "12345", and '2' and '4' become "B" and "D", producing "1B3D5".
        strAdd = intAdd.ToString

        charDif1 = strAdd(1)
        charDif2 = strAdd(3)
        Dim strDif1 As String = ""
        Dim strDif2 As String = ""
        strDif1 = ConvertIntDifToChar(charDif1)
        strDif2 = ConvertIntDifToChar(charDif2)
        ' Replace encodes every occurrence of the digit, and EnterProductKey decodes every
        ' occurrence of the letter. Because digits and letters never overlap, the round trip
        ' restores the original number even when a digit repeats.
        strAdd = strAdd.Replace(strAdd(1), strDif1)
        strAdd = strAdd.Replace(strAdd(3), strDif2)
        DialogLicense.TextBoxKey4.Text = strAdd
    End Sub

    ''' <summary>
    ''' Sums ConvertCharToInteger over every character; an empty string gives 0. The declared return
    ''' type is omitted, so it returns Object, which callers convert to Integer; an exception stops
    ''' the loop and returns the partial sum.
    ''' </summary>
    Private Function CalculateIntegerValue(ByVal strText As String)
        Dim intCompanyName As Integer = 0
        Dim charCompanyName As Char
        Dim intLauf As Integer
        Try
            For intLauf = 0 To strText.Length - 1
                charCompanyName = strText(intLauf)
                intCompanyName = intCompanyName + ConvertCharToInteger(charCompanyName)
            Next
        Catch ex As Exception

        End Try
        Return intCompanyName
    End Function
    ''' <summary>
    ''' A fixed table, case-sensitive, which is why callers upper-case first. Characters not listed,
    ''' such as spaces or lower-case letters, reach no Return and yield Integer's default of 0.
    ''' Changing any entry changes every checksum, so keys already issued and stored would stop
    ''' matching.
    ''' </summary>
    Private Function ConvertCharToInteger(ByVal strChar As String) As Integer
        Select Case strChar
            Case "A", "-"
                Return 123
            Case "B"
                Return 117
            Case "C"
                Return 115
            Case "D"
                Return 932
            Case "E"
                Return 102
            Case "F"
                Return 123
            Case "G", "+"
                Return 438
            Case "H"
                Return 136
            Case "I"
                Return 513
            Case "J"
                Return 827
            Case "K"
                Return 101
            Case "L"
                Return 324
            Case "M"
                Return 283
            Case "N"
                Return 276
            Case "O", "&"
                Return 268
            Case "P"
                Return 343
            Case "Q"
                Return 279
            Case "R", "."
                Return 141
            Case "S"
                Return 346
            Case "T"
                Return 252
            Case "U"
                Return 308
            Case "V"
                Return 134
            Case "W"
                Return 352
            Case "X"
                Return 293
            Case "Y"
                Return 147
            Case "Z"
                Return 313
            Case "1"
                Return 229
            Case "2"
                Return 242
            Case "3"
                Return 181
            Case "4"
                Return 213
            Case "5"
                Return 152
            Case "6"
                Return 237
            Case "7"
                Return 192
            Case "8"
                Return 737
            Case "9"
                Return 203
            Case "0"
                Return 628
        End Select
    End Function
    Private Function ConvertCharDifToZahl(ByVal strDif As String) As String
        Select Case strDif
            Case "A"
                Return "1"
            Case "B"
                Return "2"
            Case "C"
                Return "3"
            Case "D"
                Return "4"
            Case "E"
                Return "5"
            Case "F"
                Return "6"
            Case "G"
                Return "7"
            Case "H"
                Return "8"
            Case "I"
                Return "9"
            Case "J"
                Return "0"
        End Select
        Return ""
    End Function
    Private Function ConvertIntDifToChar(ByVal intDif As String) As String
        Select Case intDif
            Case "1"
                Return "A"
            Case "2"
                Return "B"
            Case "3"
                Return "C"
            Case "4"
                Return "D"
            Case "5"
                Return "E"
            Case "6"
                Return "F"
            Case "7"
                Return "G"
            Case "8"
                Return "H"
            Case "9"
                Return "I"
            Case "0"
                Return "J"
        End Select
        Return ""
    End Function


    ''' <summary>
    ''' Encrypt and Decrypt also write EncryptedText and DecryptedText as a side effect. Encrypt's
    ''' parameter shadows the TextToEncrypt field, so clearing it inside Encrypt leaves this field
    ''' untouched.
    ''' </summary>
    Public TextToEncrypt As String
    Public EncryptedText As String
    Public DecryptedText As String
    ''' <summary>
    ''' Rijndael with the MD5 hash of a fixed passphrase as its 16-byte key and a fresh random IV on
    ''' each call. It returns Base64 of the IV followed by the ciphertext, so the same text encrypts
    ''' differently each time and stored values can be compared only after Decrypt.
    ''' </summary>
    Public Function Encrypt(ByVal TextToEncrypt As String) As String
        'Declare the stream used to encrypt to an in memory array of bytes and the byte array to hold the encrypted bytes.
        Dim encStream As System.Security.Cryptography.CryptoStream
        'Create variables to hold the plaintext (data to be encrypted), the encrypted data and the encryption key.
        Dim PlainTextBuffer() As Byte, EncryptedBuffer() As Byte, TempKey() As Byte, KeyHash() As Byte
        'Declare an instance of a hash class.
        Dim md5 As MD5CryptoServiceProvider
        Dim msEncrypt As MemoryStream
        ' Create a new instance of the Rijndael class.
        Dim MyRijndael As New RijndaelManaged

        md5 = New MD5CryptoServiceProvider
        KeyHash = md5.ComputeHash(System.Text.UTF8Encoding.UTF8.GetBytes("strCodeKey"))
        md5.Clear()

        'The symetric encryption object used to encrypt the data must use a key that is the same as the one used to decrypt the data.
        MyRijndael.Key = KeyHash

        'Generate the initialization vector.  This is just an arbitrary series of bytes used to encrypt the data.
        MyRijndael.GenerateIV()

        'Save the initialization vector created by the symetric encryption object in a new byte array that will be passed to a
        'Memory stream.
        TempKey = MyRijndael.IV

        ' Open a new memorystream to write encrypted data to.
        msEncrypt = New MemoryStream
        ' The IV goes at the front of the stream so Decrypt can read it back before the
        ' ciphertext.
        msEncrypt.Write(TempKey, 0, TempKey.Length)

        ' Create a CryptoStream using the MemoryStream and the keys defined above to write data to the MemoryStream and encrypt it.
        encStream = New CryptoStream(msEncrypt, MyRijndael.CreateEncryptor(), CryptoStreamMode.Write)

        ' Convert the plaintext from a string to an array of bytes.
        PlainTextBuffer = System.Text.UTF8Encoding.UTF8.GetBytes(TextToEncrypt)

        ' Encrypt the bytes.
        encStream.Write(PlainTextBuffer, 0, PlainTextBuffer.Length)

        ' Complete the encryption process by adding final block of data to the memory stream.
        encStream.FlushFinalBlock()

        ' Read only after FlushFinalBlock, so the padded last block is included in the output.
        EncryptedBuffer = msEncrypt.ToArray()
        ' Convert the encrypted buffer to a string.
        EncryptedText = Convert.ToBase64String(EncryptedBuffer)

        ' Close the crypto stream freeing the underlying crypto service provider resources.
        encStream.Close()
        MyRijndael.Clear()
        TextToEncrypt = String.Empty
        Return EncryptedText
    End Function

    ''' <summary>
    ''' Reverses Encrypt: it decodes the Base64 text, takes the leading IV, rebuilds the same
    ''' MD5-derived key and decrypts the rest. Text not produced by Encrypt throws, and
    ''' CheckProductKey and intInstallTimeSpan catch that.
    ''' </summary>
    Public Function Decrypt(ByVal EncryptedText As String) As String
        ' Declare the stream used to decrypt to an in memory array of bytes.
        Dim decStream As System.Security.Cryptography.CryptoStream
        Dim PlainTextBuffer() As Byte, TempCiphertext() As Byte
        Dim count As Int32
        Dim IV() As Byte, KeyHash() As Byte
        Dim md5 As MD5CryptoServiceProvider
        Dim msDecrypt As MemoryStream
        ' Create a new instance of the Rijndael class.
        Dim MyRijndael As New RijndaelManaged
        ' Must equal the IV length Encrypt writes; 16 bytes matches RijndaelManaged's default
        ' 128-bit block size.
        Dim sizeIV As Integer = 16

        md5 = New MD5CryptoServiceProvider
        KeyHash = md5.ComputeHash(System.Text.UTF8Encoding.UTF8.GetBytes("strCodeKey"))
        md5.Clear()

        'Convert the ciphertext string into a byte array.
        TempCiphertext = Convert.FromBase64String(EncryptedText)

        ' Create the stream used for decryption.
        msDecrypt = New MemoryStream(TempCiphertext)

        ' Read the initialization vector from the encrypted stream.
        ReDim IV(15)
        msDecrypt.Read(IV, 0, sizeIV)
        MyRijndael.IV = IV
        MyRijndael.Key = KeyHash
        ' Create a decrytor to perform the stream transform.
        decStream = New CryptoStream(msDecrypt, MyRijndael.CreateDecryptor(), CryptoStreamMode.Read)
        ' Use the decryptor to read the stream.
        ReDim PlainTextBuffer(CInt(msDecrypt.Length - sizeIV))
        count = decStream.Read(PlainTextBuffer, 0, PlainTextBuffer.Length)
        ' Convert the byte array back into a string.
        DecryptedText = System.Text.UTF8Encoding.UTF8.GetString(PlainTextBuffer, 0, count)

        ' Dispose of objects.
        decStream.Close()
        MyRijndael.Clear()
        Return DecryptedText
    End Function
End Module
