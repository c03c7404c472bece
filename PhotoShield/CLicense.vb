Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Public Class CLicense

    Public Enum PribeRoProducts
        ThumbPrint = 1
        PhotoShield = 2
    End Enum


    'Rijndael is a symmetric key block cipher (128/0192/0256 bit symmetric key)
    'Rijndael was designed by Brussels cryptographer Joan Daemen
    'and Leuven cryptographer Vincent Rijmen.
    'Output is a string padded to a multiple of 16 characters

    Private Const LIC1 As String = "d2\"
    Private Const LIC2 As String = "xR."
    Private Const LIC3 As String = "3D@"

    '================================================================
    ' Creates a license key.  License keys are Rijndael encrypted
    ' strings that contain startup information about what libraries
    ' and options are licensed at startup.
    '================================================================
    Function GetLicenseKey(ByVal serialNumber As String, ByVal productCode As PribeRoProducts) As String

        ' Note: This process is a security precaution to avoid hard coding an encryption key in the class
        Dim strKey As String = LIC2 & LIC1 & ";~" & LIC3

        For i As Long = 0 To 7
            strKey = i & strKey
        Next


        strKey = Right(serialNumber, 2) & strKey & Mid(serialNumber, 3, 4)

        Dim strRawLicense As String = serialNumber & "*" & CInt(productCode)
        Dim strLicense As String = serialNumber & EncryptString128Bit(strRawLicense, strKey)

        GetLicenseKey = strLicense

    End Function

    Function DecodeLicenseKey(ByVal licenseKey As String, ByRef serialNumber As String, ByRef productCode As PribeRoProducts) As Boolean

        On Error GoTo DecodeLicenseKey_err

        Dim strLicense As String
        Dim strKey As String
        Dim prodKey As String
        Dim raw As String

        Dim verifySerial As String = Left(licenseKey, 8)

        ' Note: This process is a security precaution to avoid hard coding an encryption key in the class
        strKey = LIC2 & LIC1 & ";~" & LIC3

        For i As Long = 0 To 7
            strKey = i & strKey
        Next

        strKey = Right(verifySerial, 2) & strKey & Mid(verifySerial, 3, 4)

        strLicense = Mid(licenseKey, verifySerial.Length + 1)

        raw = DecryptString128Bit(strLicense, strKey)
        serialNumber = Left(raw, 8)
        prodKey = Mid(raw, 10, 1)

        If Not IsNumeric(serialNumber) Then
            Return False
        End If

        If prodKey = "1" Then
            productCode = PribeRoProducts.ThumbPrint
        ElseIf prodKey = "2" Then
            productCode = PribeRoProducts.PhotoShield
        Else
            Return False
        End If

        ' Verify the serialnumber stored inside the license matches what it begins with
        If Not (serialNumber = verifySerial) Then
            Return False
        End If


        Return True

DecodeLicenseKey_err:
        Return False

    End Function

    '================================================================
    ' Returns a random serial number made of the days since
    ' Jan 1, 2000 for the first 4 characters followed by 4 random
    ' numbers.
    '================================================================
    Function GetRandomSerialNumber() As String

        ' Note: Intial 4 digits is an obfuscation measure.  Basically it
        '       adds the number of days since Jan 1, 2000.  This is to
        '       make reverse engineering slightly more difficult.
        Randomize()

        Dim strSerial As String
        strSerial = Format(DateDiff(DateInterval.Day, DateSerial(2000, 1, 1), Now()), "0000")

        Dim i As Integer
        For i = 1 To 4
            'Make 4 random digits
            strSerial = strSerial & CInt(Int(10 * Rnd() + 0)).ToString()
        Next i

        GetRandomSerialNumber = strSerial

    End Function


    Private Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String

        Dim bytIV() As Byte = New Byte() {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim bytEncrypted() As Byte
        Dim bytKey() As Byte
        Dim bytIn() As Byte
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim ms As MemoryStream
        Dim cs As CryptoStream

        ms = New MemoryStream()

        vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
        bytIn = System.Text.Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)


        'Ensure key is 256 bit
        intLength = Len(vstrEncryptionKey)
        If intLength >= 32 Then
            vstrEncryptionKey = Left(vstrEncryptionKey, 32)
        Else
            intLength = Len(vstrEncryptionKey)
            intRemaining = 32 - intLength
            vstrEncryptionKey = vstrEncryptionKey & StrDup(intRemaining, "X")
        End If
        bytKey = System.Text.Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray)

        Dim rm As New RijndaelManaged

        Try
            cs = New CryptoStream(ms, rm.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)

            cs.Write(bytIn, 0, bytIn.Length)
            cs.FlushFinalBlock()

            bytEncrypted = ms.ToArray
            ms.Close()
            cs.Close()
        Catch

        End Try

        'Convert encrypted string to base 64 string
        EncryptString128Bit = Convert.ToBase64String(bytEncrypted)

    End Function

    Private Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String

        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte
        Dim bytIV() As Byte = New Byte() {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim bytKey() As Byte
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim ms As MemoryStream
        Dim cs As CryptoStream
        Dim rm As New RijndaelManaged
        Dim strReturnString As String = String.Empty

        'Convert base 64 string to byte array
        bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

        'Ensure key is 256 bit
        intLength = Len(vstrDecryptionKey)
        If intLength >= 32 Then
            vstrDecryptionKey = Left(vstrDecryptionKey, 32)
        Else
            intLength = Len(vstrDecryptionKey)
            intRemaining = 32 - intLength
            vstrDecryptionKey = vstrDecryptionKey & StrDup(intRemaining, "X")
        End If
        bytKey = System.Text.Encoding.ASCII.GetBytes(vstrDecryptionKey.ToCharArray)

        ReDim bytTemp(bytDataToBeDecrypted.Length)

        ms = New MemoryStream(bytDataToBeDecrypted)

        Try
            cs = New CryptoStream(ms, rm.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Read)

            cs.Read(bytTemp, 0, bytTemp.Length)
            cs.FlushFinalBlock()

            ms.Close()
            cs.Close()
        Catch

        End Try

        DecryptString128Bit = StripNullCharacters(System.Text.Encoding.ASCII.GetString(bytTemp))

    End Function

    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String

        'find Null
        Dim intPosition As Integer
        intPosition = 1
        StripNullCharacters = vstrStringWithNulls
        Do While intPosition > 0
            intPosition = InStr(intPosition, vstrStringWithNulls, vbNullChar)
            If intPosition > 0 Then
                StripNullCharacters = Left$(StripNullCharacters, intPosition - 1) _
                    & Right$(StripNullCharacters, Len(StripNullCharacters) - intPosition)
            End If
            If intPosition > StripNullCharacters.Length Then
                Exit Do
            End If
        Loop

    End Function

End Class
