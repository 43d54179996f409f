Imports Xunit

' Each test starts from a cleared licence key; a timer answers the message boxes and keeps their text.
Public Class LicenceTests
    Implements IDisposable

    Private ReadOnly Shown As New List(Of String)
    ''' <summary>
    ''' The timer ticks on the UI message loop, so it also fires while a modal MsgBox is pumping
    ''' messages.
    ''' </summary>
    Private WithEvents Closer As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New()
        ' With the key removed, GetLicensed finds no values, so each test starts in demo state
        ' whatever earlier runs stored.
        DelAppReg_CU(Decrypt(RegCU), Decrypt(RegKey))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Closer.Dispose()
        ' Clearing the default instances makes the next access build fresh forms, so no form state
        ' carries between tests.
        MyProject.Forms.frmAktivasi = Nothing
        MyProject.Forms.frmMain = Nothing
    End Sub

    Private Sub Closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Closer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                ' UIAMessage is non-public and is read by reflection to capture the box's text
                ' before closing it.
                Shown.Add(f.GetType().GetProperty("UIAMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                f.Close()
            End If
        Next
    End Sub

    Private Sub AssertDemo()
        Dim main As frmMain = MyProject.Forms.frmMain
        Assert.Equal("AutoBackup ver." & GetType(frmMain).Assembly.GetName().Version.ToString() & " - Demo Version", main.Text)
        Assert.NotEqual("", main.lblDemo.Text)
        Assert.Equal(pcDemoText, main.lblDemo.Text)
        Assert.True(main.mnuActivate.Available)
    End Sub

    <Fact>
    Public Sub StartShowsDemoStateWithoutLicence()
        MyProject.Forms.frmMain.Show()
        ' Loading frmMain calls GetLicensed(True), which in demo state shows exactly one message.
        Assert.Single(Shown)
        AssertDemo()
    End Sub

    <Fact>
    Public Sub ActivateRejectsEmptyAndInvalidCodes()
        MyProject.Forms.frmMain.Show()
        ' Drops the load-time message so that only the dialog's replies are counted.
        Shown.Clear()
        For Each code As String In {"", "not a code"}
            Dim dialog As frmAktivasi = MyProject.Forms.frmAktivasi
            dialog.Show()
            dialog.txtKd_aktivasi.Text = code
            dialog.cmdAktivasi.PerformClick()
        Next
        Assert.Equal({"Invalid Activation Code!", "Invalid Activation Code!"}, Shown)
        ' The constructor deleted the key and a rejected code must not create it, so it must still
        ' be absent.
        Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Decrypt(RegCU) & "\" & Decrypt(RegKey)))
        AssertDemo()
    End Sub

    <Fact>
    Public Sub ProductCodeIsThisMachinesSerial()
        For n As Integer = 1 To 2
            MyProject.Forms.frmAktivasi.Show()
            Assert.Equal(GetSerial(), MyProject.Forms.frmAktivasi.txtKd_produk.Text)
            ' Resetting forces a new dialog on the next pass, which checks that the serial stays
            ' stable across instances.
            MyProject.Forms.frmAktivasi = Nothing
        Next
        Assert.NotEqual("", GetSerial())
    End Sub

    <Fact>
    Public Sub CancelClosesTheDialog()
        Dim dialog As frmAktivasi = MyProject.Forms.frmAktivasi
        dialog.Show()
        dialog.cmdBatal.PerformClick()
        Assert.True(dialog.IsDisposed)
    End Sub

    <Theory>
    <InlineData("OTHER-MACHINE", "01012026")>
    <InlineData(Nothing, Nothing)>
    Public Sub StoredLicenceOfAnotherMachineOrIncompleteIsDemo(ByVal serial As String, ByVal dateText As String)
        Dim path As String = Decrypt(RegCU), key As String = Decrypt(RegKey)
        ' Values land as 0 code, 1 serial, 2 date. In the Nothing case the correct serial is
        ' written but no date, so value 2 is missing and the copy is still demo.
        CreateAppReg_CU(path, key)
        WriteAppReg_CU(path, key, "code")
        WriteAppReg_CU(path, key, If(serial, GetSerial()))
        If dateText IsNot Nothing Then WriteAppReg_CU(path, key, dateText)
        GetLicensed(False)
        Assert.Equal("", pcLicended_ex)
        Assert.Equal(" - Demo Version", pcLicensed)
        ' GetLicensed(False) must stay silent even when the result is demo.
        Assert.Empty(Shown)
    End Sub

    <Fact>
    Public Sub RulesForDigitsAndCipherText()
        Assert.Equal("05", NolDigit(5, 2))
        Assert.Equal("12", NolDigit(12, 2))
        Assert.Equal("", Decrypt(""))
        ' "garbage!" is not valid Base64, and "QUJD" is valid Base64 that still fails decryption;
        ' both must give an empty string.
        Assert.Equal("", Decrypt("garbage!"))
        Assert.Equal("", Decrypt("QUJD"))
    End Sub
End Class
