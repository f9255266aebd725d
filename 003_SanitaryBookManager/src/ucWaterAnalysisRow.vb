' Shows one water analysis record as a list row. On load it colours its status panel from the
' status and days-left label text. Its buttons delete the record from the water_analysis table,
' open it in a result viewer, or open it for editing. Clicking the document name raises
' OpenArchive with the row's group key and document type. Delete and view need RecordID above
' zero.
Imports MySql.Data.MySqlClient

Public Class ucWaterAnalysisRow

    Public Property RecordID As Integer

    Public Property WaterAnalysisId As Integer

    Public Property GroupKey As String
    Public Property DocumentType As String

    Public Event OpenArchive(groupKey As String, docType As String)

    Private Sub ucWaterAnalysisRow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These checks read label text set before Load. "Expiring soon" is shortened to "Soon". A
        ' "-" days-left value only counts when the status is neither of the two matched texts.
        If lblStatus.Text = "Expiring soon" Then
            statuspanel.FillColor = Color.Khaki
            lblStatus.ForeColor = Color.DarkRed
            lblStatus.Text = "Soon"
        ElseIf lblStatus.Text = "Expired" Then
            statuspanel.FillColor = Color.PeachPuff
            lblStatus.ForeColor = Color.DarkOrange
        ElseIf lblDaysLeft.Text = "-" Then
            lblValidUntil.Text = "Not Expire"
            statuspanel.FillColor = Color.Honeydew
            lblStatus.ForeColor = Color.Green
        Else
            statuspanel.FillColor = Color.Honeydew
            lblStatus.ForeColor = Color.Green
        End If
    End Sub

    Private Sub Guna2Button2_Click(sender As Object, e As EventArgs) Handles Guna2Button2.Click
        If RecordID <= 0 Then
            MessageBox.Show("Invalid record ID.")
            Exit Sub
        End If

        Dim result = MessageBox.Show(
        "Are you sure you want to delete this document ?",
        "Confirm delete",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.Warning
    )

        ' Any answer other than Yes, including closing the box, leaves the record in place.
        If result <> DialogResult.Yes Then Exit Sub

        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()

                Using cmd As New MySqlCommand(
                "DELETE FROM water_analysis WHERE id=@id", conn)
                    cmd.Parameters.AddWithValue("@id", RecordID)
                    cmd.ExecuteNonQuery()
                End Using

            End Using

            ' The row removes itself from its parent and is disposed only after the delete runs
            ' without throwing. On an exception the catch shows the message and the row stays
            ' visible.
            Me.Parent.Controls.Remove(Me)
            Me.Dispose()

        Catch ex As Exception
            MessageBox.Show("Delete error: " & ex.Message)
        End Try
    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        If RecordID <= 0 Then Exit Sub

        ' The same RecordID is passed both to the constructor and as WaterAnalysisId.
        Dim viewer As New frmResultViewer(RecordID, frmResultViewer.ViewerSource.WaterAnalysis) With {.WaterAnalysisId = RecordID}
        viewer.ShowDialog()
    End Sub

    Private Sub lblDocName_Click(sender As Object, e As EventArgs) Handles lblDocName.Click
        RaiseEvent OpenArchive(GroupKey, DocumentType)
    End Sub

    Private Sub Row_OpenArchive(groupKey As String, docType As String)
        Dim archiveForm As New Archive(groupKey, docType)
        archiveForm.ShowDialog()
    End Sub
    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        Dim wa As New WaterAnalisisNew()
        wa.EditMode = True
        wa.EditId = Me.RecordID ' <<< Вземи ID-то на записа
        wa.CurrentDocumentType = Me.DocumentType
        ' ShowDialog blocks, so the reload below runs only once the edit form is closed.
        wa.ShowDialog()
        ' The list shows the edited values.
        Dim list = TryCast(Parent?.Parent, UC_WaterAnalysis)
        ' Nothing reloads unless the row's grandparent is a UC_WaterAnalysis. The reload uses that
        ' list's own CurrentDocumentType, not this row's.
        list?.LoadData(list.CurrentDocumentType)
    End Sub

    Private Sub Guna2Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Guna2Panel3.Paint

    End Sub
End Class
