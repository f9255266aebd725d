Imports System.Reflection.Emit
''' <summary>
''' Controls and layout are built in the Designer partial of this class.
''' </summary>
Public Class My_Document


    ''' <summary>
    ''' Shared by seven labels; a change here affects every caption.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label7.Click, Label6.Click, Label5.Click, Label4.Click, Label2.Click, Label1.Click, Label8.Click

    End Sub

    ''' <summary>
    ''' Shared by the three text boxes, including the path box that addfilerbtn_Click fills; it is
    ''' empty, so typing or picking a file runs no check.
    ''' </summary>
    Private Sub Guna2TextBox1_TextChanged(sender As Object, e As EventArgs) Handles Guna2TextBox1.TextChanged, Guna2TextBox2.TextChanged, Guna2TextBox3.TextChanged

    End Sub

    ''' <summary>
    ''' The document_type stored for each file type, the one its list in the Documents tree loads.
    ''' </summary>
    Private Shared ReadOnly DocumentTypes As New Dictionary(Of String, String) From {
        {"Water Analysis", "water"}, {"Food Safety Analysis", "food"}, {"Sanitary Inspection Report", "SanitaryInsp"},
        {"Pest Control Report", "Pest"}, {"Waste Disposal Contract", "WasteDC"}, {"Hygiene Training Certificate", "HygieneTC"},
        {"Operating License", "operating_licence"}, {"Health Permit", "health_permit"}, {"Environmental Permit", "environment_permit"},
        {"Fire Safety Certificate", "fire_safety_certificate"}, {"Risk Assessment", "risk_assessment"}}

    ''' <summary>
    ''' Only the chosen file's full path is stored, in Guna2TextBox3, which btnupload_Click passes
    ''' to the save; cancelling leaves the earlier text in place.
    ''' </summary>
    Private Sub addfilerbtn_Click(sender As Object, e As EventArgs) Handles addfilerbtn.Click
        Using ofd As New OpenFileDialog()
            ofd.Filter = "PDF or Images|*.pdf;*.jpg;*.jpeg;*.png"
            If ofd.ShowDialog() = DialogResult.OK Then Guna2TextBox3.Text = ofd.FileName
        End Using
    End Sub

    Private Sub btnupload_Click(sender As Object, e As EventArgs) Handles btnupload.Click
        ' The combo text must match a DocumentTypes key exactly, case included, since the
        ' dictionary uses the default comparer; empty or typed-in text stops here.
        If Not DocumentTypes.ContainsKey(Guna2ComboBox1.Text) Then
            MessageBox.Show("File type is required.")
            Exit Sub
        End If

        Try
            ' Every file type goes through SaveWaterAnalysis and only the mapped document_type
            ' differs, e.g. "Pest Control Report" sends "Pest"; today's date and the picker's date
            ' part are passed, with fixed True, extension list, 30 and False.
            SaveWaterAnalysis(DocumentTypes(Guna2ComboBox1.Text), Guna2TextBox1.Text, Date.Today, Guna2DateTimePicker1.Value.Date,
                              Guna2ComboBox2.Text, Guna2TextBox2.Text, LoggedInDisplayName, Guna2TextBox3.Text,
                              True, {"pdf", "jpg", "jpeg", "png"}, 30, False)
            MessageBox.Show("Document uploaded.")
            ' Reached only when the save returned without throwing.
            Me.Close()
        Catch ex As Exception
            ' The form stays open with its entries after any exception, so the upload can be
            ' retried.
            MessageBox.Show("Upload error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes without calling the save.
    ''' </summary>
    Private Sub cnclbtn_Click(sender As Object, e As EventArgs) Handles cnclbtn.Click
        Me.Close()
    End Sub
End Class
