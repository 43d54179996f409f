''' <summary>
''' Activation form that shows the value from GetSerial when it loads. Clicking activate decrypts
''' the entered code and splits it on "###". The code is accepted only when it has four parts and
''' the decrypted second part equals today's date. For an accepted code, the registry key named by
''' the decrypted RegCU and RegKey is deleted, recreated and written with the first, third and
''' fourth parts. Either way, GetLicensed(False) runs again and the main form's title, demo label
''' and Activate menu are refreshed before the form closes.
''' </summary>
Public Class frmAktivasi
    Private Sub cmdAktivasi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAktivasi.Click
        Dim pcKdAktivasi As String = ""
        Dim pcTglInstall As String = ""
        Dim pcTabDate As String = ""
        Dim pcSerial As String = ""
        Dim pcTanggalString As String = ""
        Dim i As Boolean = True
        Dim pcTempStr() As String
        If txtKd_aktivasi.Text <> "" Then
            pcTempStr = Split(Decrypt(Trim(txtKd_aktivasi.Text)), "###")
            ' A UBound of 3 means exactly four parts, and any other count is rejected.
            If UBound(pcTempStr) = 3 Then
                pcKdAktivasi = pcTempStr(0)
                ' Trim removes the leading space that Str puts before a positive number, so the
                ' year is appended without a gap.
                pcTglInstall = NolDigit(Now.Day, 2) & NolDigit(Now.Month, 2) & Trim(Str(Now.Year))
                ' The second part is decrypted a second time before it is compared with today's
                ' date.
                pcTabDate = Decrypt(pcTempStr(1))
                pcSerial = pcTempStr(2)
                pcTanggalString = pcTempStr(3)
                If pcTglInstall <> pcTabDate Then
                    i = False
                End If
            Else
                i = False
            End If
        Else
            i = False
        End If
        If i = True Then
            DelAppReg_CU(Decrypt(RegCU), Decrypt(RegKey))
            CreateAppReg_CU(Decrypt(RegCU), Decrypt(RegKey))
            WriteAppReg_CU(Decrypt(RegCU), Decrypt(RegKey), pcKdAktivasi)
            WriteAppReg_CU(Decrypt(RegCU), Decrypt(RegKey), pcSerial)
            WriteAppReg_CU(Decrypt(RegCU), Decrypt(RegKey), pcTanggalString)
            MsgBox("System Activated!" & vbCrLf & _
                   "Thank You For Purchasing...", MsgBoxStyle.Information, Application.ProductName)
        Else
            MsgBox("Invalid Activation Code!", MsgBoxStyle.Exclamation, Application.ProductName)
            txtKd_aktivasi.Focus()
        End If
        ' This runs on both outcomes, so the main form always matches the current license state.
        GetLicensed(False)
        frmMain.Text = Application.ProductName & " ver." & My.Application.Info.Version.ToString & pcLicensed
        frmMain.lblDemo.Text = pcDemoText
        ' The Activate menu is hidden only when pcLicended_ex holds exactly this text.
        If pcLicended_ex = "You Are My Hero" Then
            frmMain.mnuActivate.Visible = False
        Else
            frmMain.mnuActivate.Visible = True
        End If
        Me.Close()
    End Sub

    Private Sub cmdBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBatal.Click
        Me.Close()
    End Sub

    Private Sub frmAktivasi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtKd_produk.Text = GetSerial()
        txtKd_aktivasi.Text = ""
    End Sub
End Class
