Imports MySql.Data.MySqlClient

Public Class UC_ClinicalFindingRow
    Public Event DeleteRequested(sender As Object, e As EventArgs)
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cmbClinicalFinding.Items.Clear()
        cmbClinicalFinding.Items.Add("Not established")
        cmbClinicalFinding.Items.Add("Established")
        cmbClinicalFinding.Items.Add("Pending")

        ' A new row starts at "Not established", so ClinicalFinding is never empty before the user
        ' picks.
        cmbClinicalFinding.SelectedIndex = 0
    End Sub

    ' Property to get/set disease name
    Public Property DiseaseName As String
        Get
            ' Getters trim, so a value read back can differ from the one set.
            Return txtDisease.Text.Trim()
        End Get
        Set(value As String)
            txtDisease.Text = value
        End Set
    End Property

    ' Property to get/set clinical finding
    Public Property ClinicalFinding As String
        Get
            Return cmbClinicalFinding.Text.Trim()
        End Get
        Set(value As String)
            ' FindStringExact ignores case, so "established" still selects the "Established" item.
            Dim index As Integer = cmbClinicalFinding.FindStringExact(value)
            If index >= 0 Then
                cmbClinicalFinding.SelectedIndex = index
            ElseIf Not String.IsNullOrEmpty(value) Then
                ' Value is not in the list: add it as an item and select it
                cmbClinicalFinding.SelectedIndex = cmbClinicalFinding.Items.Add(value)
            Else
                cmbClinicalFinding.Text = value
            End If
        End Set
    End Property

    ' Property to get/set notes
    Public Property NotesValue As String
        Get
            Return txtClinicalNotes.Text.Trim()
        End Get
        Set(value As String)
            txtClinicalNotes.Text = value
        End Set
    End Property

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' The row does not remove itself; the parent must handle this and remove the sender.
        RaiseEvent DeleteRequested(Me, EventArgs.Empty)
    End Sub

    Private Sub Guna2Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Guna2Panel3.Paint

    End Sub

    Private Sub UC_ClinicalFindingRow_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Delete handler for a saved row (Tag holds sanitary_clinical_findings.id): after a Yes the
    ''' record is deleted and the row removes itself. A row without Tag is only removed.
    ''' </summary>
    Public Sub ClickedItem(sender As Object, e As EventArgs)
        If MessageBox.Show("Are you sure you want to delete this clinical finding?", "Confirm delete",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> DialogResult.Yes Then Exit Sub

        Try
            If Tag IsNot Nothing Then
                Using conn As New MySqlConnection(GetConnectionString())
                    conn.Open()
                    Using cmd As New MySqlCommand("DELETE FROM sanitary_clinical_findings WHERE id = @id", conn)
                        cmd.Parameters.AddWithValue("@id", CInt(Tag))
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            End If

            Me.Parent.Controls.Remove(Me)
            Me.Dispose()
        Catch ex As Exception
            MessageBox.Show("Delete error: " & ex.Message)
        End Try
    End Sub

    Public Sub SetReadOnlyMode()
        ' Disable editing but keep the same appearance
        txtDisease.ReadOnly = True
        txtClinicalNotes.ReadOnly = True

        ' Disable combo box
        cmbClinicalFinding.Enabled = False
        ' Hiding the button stops DeleteRequested from being raised; nothing here undoes read-only
        ' mode.
        btnDelete.Visible = False
    End Sub


End Class
