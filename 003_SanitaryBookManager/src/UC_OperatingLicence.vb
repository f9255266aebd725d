' Displays one operating licence as a card. On load it colours a status panel from the status
' label's text. The PDF button raises OpenArchive with GroupKey and DocumentType, then opens a
' modal result viewer for RecordId. Hovering the card or any of its labels shades the card.
Imports System.Drawing.Drawing2D

Public Class UC_OperatingLicence

    Public Event OpenArchive(groupKey As String, docType As String)
    Public Property RecordId As Integer
    Public Property WaterAnalysisId As Integer
    Public Property GroupKey As String
    Public Property DocumentType As String


    Private Sub UC_OperatingLicence_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Colours are chosen once, at load, so the status text must already be set by then; any
        ' other text keeps the designer colours.
        If lblstatus.Text = "Expired" Then
            statuspanel.FillColor = Color.PeachPuff
            lblstatus.ForeColor = Color.DarkOrange
        ElseIf lblstatus.Text = "Active" Then
            statuspanel.FillColor = Color.Honeydew
            lblstatus.ForeColor = Color.Green
        ElseIf lblstatus.Text = "Expiring soon" Then
            statuspanel.FillColor = Color.Yellow
            lblstatus.ForeColor = Color.Green

        End If


    End Sub


    Private Sub btnOpenPdf_Click(sender As Object, e As EventArgs) Handles btnOpenPdf.Click
        ' The event is raised outside the Try, so an exception from a handler is not caught or
        ' shown here.
        RaiseEvent OpenArchive(GroupKey, DocumentType)
        Try
            Dim viewer As New frmResultViewer(RecordId, frmResultViewer.ViewerSource.WaterAnalysis) With {.WaterAnalysisId = RecordId}
            viewer.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("Open PDF error: " & ex.Message)
        End Try
    End Sub

    Private Sub lblstatus_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub lblRecordDate_MouseHover(sender As Object, e As EventArgs) Handles lblRecordDate.MouseHover, btnOpenPdf.MouseHover, ofileattach.MouseHover, lblLicenceNo.MouseHover, lblDocName.MouseHover, daylefts.MouseHover, validto.MouseHover, lblstatus.MouseHover, Guna2Panel3.MouseHover
        Guna2Panel3.FillColor = Color.WhiteSmoke

    End Sub

    ''' <summary>
    ''' Moving between child controls fires this before the next control's hover, so the card
    ''' briefly returns to white.
    ''' </summary>
    Private Sub btnOpenPdf_MouseLeave(sender As Object, e As EventArgs) Handles btnOpenPdf.MouseLeave, lblRecordDate.MouseLeave, ofileattach.MouseLeave, lblLicenceNo.MouseLeave, lblDocName.MouseLeave, daylefts.MouseLeave, validto.MouseLeave, lblstatus.MouseLeave, Guna2Panel3.MouseLeave
        Guna2Panel3.FillColor = Color.White

    End Sub

    Private Sub Guna2Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Guna2Panel3.Paint

    End Sub

End Class
