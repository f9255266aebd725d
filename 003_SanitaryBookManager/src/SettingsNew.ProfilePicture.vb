' Lets the user pick an image file, shows it in the profile picture box and writes its bytes to
' the users table. The click handler refuses files over 5 MB, copies the image into a new Bitmap,
' swaps it into the picture box, then awaits the save. The save converts the image with
' ImageToBytes, updates the row for the current user id, and only after a successful update caches
' a copy of the bytes in LoggedInProfilePicture. Failures at every stage end in a message box.
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
Imports System.Drawing.Imaging
Imports System.DirectoryServices.AccountManagement
Imports System.IO
Imports System.IO.Compression
Imports System.Net.Http
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Text.Json
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Guna.UI2.WinForms
Imports System.Security
Imports System.Net.Http.Headers

Partial Public Class SettingsNew
    Inherits Form

    Private Async Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' ----- Allow the user to choose a profile picture, validate it, and save it.
        Using openFileDialog As New OpenFileDialog()
            openFileDialog.Title = "Select profile picture"
            openFileDialog.Filter = "Image files (*.jpg;*.jpeg;*.png;*.bmp)|*.jpg;*.jpeg;*.png;*.bmp"

            If openFileDialog.ShowDialog() <> DialogResult.OK Then
                Return
            End If

            Try
                Dim imageInfo As New FileInfo(openFileDialog.FileName)

                ' The limit is 5,242,880 bytes; a file of exactly that size passes, one byte more
                ' is refused.
                If imageInfo.Length > 5 * 1024 * 1024 Then
                    MessageBox.Show("The selected image cannot be larger than 5 MB.", "Image too large", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return
                End If

                Dim processedImage As Image
                ' Image.FromFile keeps the file locked while the image lives, so the image is
                ' copied into a new Bitmap and the source is disposed, releasing the file.
                Using sourceImage As Image = Image.FromFile(openFileDialog.FileName)
                    processedImage = New Bitmap(sourceImage)
                End Using

                ' The previous image is disposed before it is replaced so its GDI+ resources are
                ' freed.
                If pictureBoxProfile.Image IsNot Nothing Then
                    pictureBoxProfile.Image.Dispose()
                End If

                pictureBoxProfile.Image = processedImage
                Await SaveProfilePictureAsync(processedImage)
            Catch ex As Exception
                MessageBox.Show("The image could not be loaded." & Environment.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using
    End Sub

    Private Async Function SaveProfilePictureAsync(profileImage As Image) As Task
        If profileImage Is Nothing Then
            MessageBox.Show("No image has been selected.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' This call sits outside the Try, so an exception from ImageToBytes reaches the click
        ' handler's Catch instead.
        Dim imageBytes = ImageToBytes(profileImage)
        If imageBytes Is Nothing OrElse imageBytes.Length = 0 Then
            MessageBox.Show("The selected image could not be processed.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' With a local database the update always targets id 0 rather than the logged-in user's
        ' id.
        Dim userId As Integer = If(IsLocalDatabase, 0, LoggedInUserID)

        Try
            Dim connectionString As String = GetConnectionString()
            Using connection As New MySqlConnection(connectionString)
                Await connection.OpenAsync()

                Dim updateQuery = "UPDATE users SET profile_picture = @pic WHERE id = @id"
                Using command As New MySqlCommand(updateQuery, connection)
                    Dim picParameter = command.Parameters.Add("@pic", MySqlDbType.LongBlob)
                    picParameter.Value = imageBytes
                    command.Parameters.Add("@id", MySqlDbType.Int32).Value = userId

                    Dim rowsUpdated = Await command.ExecuteNonQueryAsync()
                    ' Zero updated rows means no user has that id; the exception goes to the
                    ' general Catch, so LoggedInProfilePicture keeps its old value.
                    If rowsUpdated = 0 Then
                        Throw New Exception("The profile picture was not saved because the user was not found.")
                    End If
                End Using
            End Using

            ' Clone stores a separate array rather than the local one.
            LoggedInProfilePicture = CType(imageBytes.Clone(), Byte())
            MessageBox.Show("Profile picture has been successfully updated.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As MySqlException
            MessageBox.Show("Database error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
End Class
