''' <summary>
''' Dialog that collects an organization name and licence key, prefilled from its public properties
''' on load, and checks them online through LicenseService. Only a valid result is stored in
''' ResultStatus and closes the dialog with OK. An invalid result or a thrown exception shows a
''' message and leaves the dialog open. Cancel closes it without setting ResultStatus.
''' </summary>
Public Class FormLicenseActivation

    Public Property Organization As String
    Public Property LicenseKey As String
    ''' <summary>
    ''' License check result, set on successful activation.
    ''' </summary>
    Friend Property ResultStatus As LicenseService.LicenseStatus

    Private Sub FormLicenseActivation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtOrg.Text = Organization
        txtKey.Text = LicenseKey


    End Sub

    Private Sub activate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The empty check runs on untrimmed text, so whitespace-only input passes here and then
        ' exits without a message below.
        If txtOrg.Text = "" Or txtKey.Text = "" Then
            MsgBox("Please fill in all the boxes.", MsgBoxStyle.Exclamation, "Licence")
            Exit Sub
        End If

        Dim org As String = txtOrg.Text.Trim()
        Dim key As String = txtKey.Text.Trim()

        If String.IsNullOrWhiteSpace(org) OrElse String.IsNullOrWhiteSpace(key) Then
            Exit Sub
        End If

        Try
            Dim status = LicenseService.ValidateLicenseOnline(org, key)
            If Not status.IsValid Then

                MsgBox("License invalid or expired. Contact support.", MsgBoxStyle.Exclamation, "Licence")
                Exit Sub
            End If


            ' Set before DialogResult so a caller reading ResultStatus after an OK result gets
            ' this status.
            ResultStatus = status

            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MsgBox("Validation failed:  " & ex.Message)
        End Try

    End Sub


    Private Sub btnCance_Click(sender As Object, e As EventArgs) Handles btnCance.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' The label text gets an https scheme prepended, so it must hold a host and path without a
        ' scheme.
        Process.Start(New ProcessStartInfo With {.FileName = "https://" & LinkLabel3.Text, .UseShellExecute = True})
    End Sub
End Class
