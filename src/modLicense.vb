Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Keeps the licence state in three public strings that GetLicensed fills from a current-user
''' registry key, whose path comes from decrypting two constants. A licence counts only when values
''' 0 and 2 exist and value 1 equals this machine's GetSerial. The registry helpers create, delete
''' and append to that key. Because WriteAppReg_CU names each value by how many are already present,
''' values must be written in order onto a fresh key.
''' </summary>
Module modLicense
    Public pcLicensed As String = ""
    Public pcDemoText As String = ""
    Public pcLicended_ex As String = ""

    Public Const RegCU As String = "nhWJixjY5RPTnAumF776neQxyNavssl6"
    Public Const RegKey As String = "Qmi62eAqcItI31vDBrn4tg=="

    Private Const pcKunci As String = "AutoBackup-Aktivasi-2008"

    Public Function Decrypt(ByVal pcText As String) As String
        Try
            Dim des As New TripleDESCryptoServiceProvider
            ' The 16-byte MD5 of the passphrase serves as a two-key TripleDES key, and ECB mode
            ' needs no IV.
            des.Key = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(pcKunci))
            des.Mode = CipherMode.ECB
            Dim b() As Byte = Convert.FromBase64String(pcText)
            Return Encoding.UTF8.GetString(des.CreateDecryptor().TransformFinalBlock(b, 0, b.Length))
        Catch
            ' Bad Base64, a wrong length or bad padding all land here, so callers get an empty
            ' string instead of an exception.
            Return ""
        End Try
    End Function

    Public Function NolDigit(ByVal pnNumber As Integer, ByVal pnWidth As Integer) As String
        ' Wider numbers are not cut, so NolDigit(123, 2) gives "123".
        Return CStr(pnNumber).PadLeft(pnWidth, "0"c)
    End Function

    Public Function GetSerial() As String
        Dim b() As Byte = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(Environment.MachineName & Environment.ProcessorCount & Environment.OSVersion.ToString))
        ' Only the first 8 of the 16 hash bytes are kept, as hex pairs joined by hyphens, 23
        ' characters in all.
        Return BitConverter.ToString(b, 0, 8)
    End Function

    Public Sub DelAppReg_CU(ByVal pcPath As String, ByVal pcKey As String)
        ' False makes a missing key a no-op rather than an error.
        Registry.CurrentUser.DeleteSubKeyTree(pcPath & "\" & pcKey, False)
    End Sub

    Public Sub CreateAppReg_CU(ByVal pcPath As String, ByVal pcKey As String)
        Registry.CurrentUser.CreateSubKey(pcPath & "\" & pcKey).Close()
    End Sub

    ' Values are named by their place, so that they read back in the order written.
    Public Sub WriteAppReg_CU(ByVal pcPath As String, ByVal pcKey As String, ByVal pcValue As String)
        Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(pcPath & "\" & pcKey)
            ' A fresh key has ValueCount 0, so three calls write "0", "1" and "2".
            k.SetValue(CStr(k.ValueCount), pcValue)
        End Using
    End Sub

    ' Values 0, 1, 2: activation code, serial, date.
    Public Sub GetLicensed(ByVal pbShowMsg As Boolean)
        Dim v(2) As Object
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(Decrypt(RegCU) & "\" & Decrypt(RegKey))
            If k IsNot Nothing Then
                For n As Integer = 0 To 2
                    v(n) = k.GetValue(CStr(n))
                Next
            End If
        End Using
        ' The stored serial is compared as an Object, so a value of another type fails; the code
        ' and date are only checked for presence.
        If v(0) IsNot Nothing AndAlso v(2) IsNot Nothing AndAlso GetSerial().Equals(v(1)) Then
            pcLicended_ex = "You Are My Hero"
            pcLicensed = " - Licensed Version"
            pcDemoText = ""
        Else
            pcLicended_ex = ""
            pcLicensed = " - Demo Version"
            pcDemoText = "Demo version: activate it from the Activate menu."
            If pbShowMsg Then MsgBox("This copy is not licensed yet." & vbCrLf & "It runs as a demo until it is activated.", MsgBoxStyle.Information, Application.ProductName)
        End If
    End Sub
End Module
