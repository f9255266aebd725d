' Shows a stored result file for a health book or a water-analysis record inside an embedded
' WebBrowser. It copies a MySQL blob to a temp file and navigates to that file. The constructor
' that is used sets the source and the ids; the Load handler then fills the viewer and the
' cmbResults list, and selecting a list entry loads that entry's file. Every loader records its
' temp path in LoadedPdfPath, which Export and Print share, so both act on whichever file was
' written last. Each query opens its own connection to health_book_results, health_books or
' water_analysis.
Imports System.IO
Imports MySql.Data.MySqlClient
Public Class frmResultViewer

    ''' <summary>
    ''' Only the value "water_analysis" has an effect: it makes Load also call
    ''' LoadFromWaterAnalysisById. The other constructors leave it empty.
    ''' </summary>
    Private _mode As String = ""

    ''' <summary>
    ''' Selects which tables Load reads. HealthBook is the zero value, so a constructor that never
    ''' assigns _source leaves the form on HealthBook.
    ''' </summary>
    Public Enum ViewerSource
        HealthBook
        WaterAnalysis
    End Enum

    ''' <summary>
    ''' Sets both _recordId and the WaterAnalysisId property to the same id. The file loader is
    ''' keyed by _recordId, and the list and mode loaders are keyed by WaterAnalysisId, so all three
    ''' read the same water_analysis row.
    ''' </summary>
    Public Sub New(waterAnalysisId As Integer, mode As String)
        InitializeComponent()
        ' This writes the backing field of WaterAnalysisId; _hbId stays 0. Every caller passes
        ' "water_analysis", so the record is shown, not a health book's results.
        _WaterAnalysisId = waterAnalysisId
        _mode = mode
        _recordId = waterAnalysisId
        _source = ViewerSource.WaterAnalysis
    End Sub

    ''' <summary>
    ''' LoadFromWaterAnalysisById reads this through its backing field _WaterAnalysisId. Only the
    ''' mode constructor assigns it, so it stays 0 after the other two constructors.
    ''' </summary>
    Public Property WaterAnalysisId As Integer

    ''' <summary>
    ''' _recordId keys LoadWaterAnalysisFile, and _source picks the branch in Load.
    ''' </summary>
    Private _recordId As Integer
    Private _source As ViewerSource
    ''' <summary>
    ''' The temp file last shown. Export and print treat an empty string as nothing
    ''' loaded.
    ''' </summary>
    Private LoadedPdfPath As String = ""
    ''' <summary>
    ''' Keys every health-book query and the suggested export file name. It is 0 unless the
    ''' single-argument constructor ran.
    ''' </summary>
    Private _hbId As Integer

    ''' <summary>
    ''' Leaves _source at its default of HealthBook, so Load shows this health book's latest result
    ''' and its result list.
    ''' </summary>
    Public Sub New(hbId As Integer)
        InitializeComponent()
        _hbId = hbId
    End Sub

    ''' <summary>
    ''' Sets _recordId but not WaterAnalysisId. In the WaterAnalysis branch the file therefore loads
    ''' by _recordId while the list query runs with id 0.
    ''' </summary>
    Public Sub New(waterAnalysisId As Integer, source As ViewerSource)
        InitializeComponent()
        _recordId = waterAnalysisId
        _source = source
    End Sub

    ''' <summary>
    ''' Order matters here. The first loader navigates the browser; the list loader then sets
    ''' SelectedIndex to 0, which raises cmbResults_SelectedIndexChanged and loads the selected
    ''' entry again, so the first list entry is what stays shown. In "water_analysis" mode one more
    ''' load follows, which leaves the haccp_ temp file on screen.
    ''' </summary>
    Private Sub frmResultViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Select Case _source
            Case ViewerSource.HealthBook
                LoadLatestResult()
                LoadResultList()

            Case ViewerSource.WaterAnalysis
                LoadWaterAnalysisFile()
                LoadResultList_WaterAnalysis(WaterAnalysisId)
        End Select

        If _mode = "water_analysis" Then
            LoadFromWaterAnalysisById()
        Else
        End If

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the single result column from health_books rather than from health_book_results, and
    ''' always gives the temp file a .pdf extension. A missing row and a NULL column both end with
    ''' the No File message and leave LoadedPdfPath unchanged.
    ''' </summary>
    Private Sub LoadPdfFromDatabase()
        Try
            Using con As New MySqlConnection(GetConnectionString)
                con.Open()

                Dim sql As String = "SELECT result FROM health_books WHERE id = @id LIMIT 1"
                Using cmd As New MySqlCommand(sql, con)
                    cmd.Parameters.AddWithValue("@id", _hbId)

                    Dim resultObj = cmd.ExecuteScalar()

                    If resultObj Is Nothing OrElse resultObj Is DBNull.Value Then
                        MessageBox.Show("No PDF document found for this user.", "No File", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    Dim pdfBytes As Byte() = CType(resultObj, Byte())

                    ' Save temp PDF
                    Dim tempPdfPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "healthbook_" & _hbId & ".pdf")
                    IO.File.WriteAllBytes(tempPdfPath, pdfBytes)

                    LoadedPdfPath = tempPdfPath

                    ' Load inside WebBrowser
                    WebBrowser1.Navigate(tempPdfPath)
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show("Error loading PDF: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the last temp file to the chosen path and overwrites any existing file there. The
    ''' suggested name always uses _hbId, so for water-analysis records, where _hbId is 0, it reads
    ''' HealthBook_0.pdf.
    ''' </summary>
    Private Sub ExportAsPDFDcomunetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportAsPDFDcomunetToolStripMenuItem.Click
        If LoadedPdfPath = "" Then
            MessageBox.Show("No file loaded.")
            Exit Sub
        End If

        Dim sfd As New SaveFileDialog
        sfd.Filter = "PDF Files (*.pdf)|*.pdf"
        sfd.FileName = "HealthBook_" & _hbId & ".pdf"

        If sfd.ShowDialog() = DialogResult.OK Then
            IO.File.Copy(LoadedPdfPath, sfd.FileName, True)
            MessageBox.Show("File downloaded successfully!", "Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Passes the temp file to Process.Start with the "print" verb instead of printing from the
    ''' WebBrowser. The outcome therefore depends on the program that handles that verb for the
    ''' file's type, and failures are reported by the catch.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        If LoadedPdfPath = "" Then
            MessageBox.Show("No file loaded.")
            Exit Sub
        End If

        Try
            Dim psi As New ProcessStartInfo()
            psi.FileName = LoadedPdfPath
            psi.Verb = "print"
            psi.CreateNoWindow = True
            psi.WindowStyle = ProcessWindowStyle.Hidden
            Process.Start(psi)

        Catch ex As Exception
            MessageBox.Show("Print error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the newest upload by highest id. The temp name is "hb_result" followed by the
    ''' lowercased file_type with nothing in between, so a stored ".PDF" becomes hb_result.pdf.
    ''' Every health book shares this name, so each call overwrites the previous file.
    ''' </summary>
    Private Sub LoadLatestResult()
        Try
            Using con As New MySqlConnection(GetConnectionString)
                con.Open()

                Dim sql As String = "SELECT file, file_name, file_type 
                 FROM health_book_results 
                 WHERE health_book_id = @hb
                 ORDER BY id DESC 
                 LIMIT 1"

                Using cmd As New MySqlCommand(sql, con)
                    cmd.Parameters.AddWithValue("@hb", _hbId)

                    Using rd As MySqlDataReader = cmd.ExecuteReader()
                        If rd.Read Then
                            Dim fileBytes() As Byte = rd("file")
                            Dim fileName As String = rd("file_name").ToString()
                            Dim fileType As String = rd("file_type").ToLower()
                            Dim tempPath As String = Path.Combine(Path.GetTempPath(), "hb_result" & fileType)

                            File.WriteAllBytes(tempPath, fileBytes)
                            LoadedPdfPath = tempPath
                            WebBrowser1.Navigate(tempPath)
                        Else
                            MessageBox.Show("No result file uploaded for this user.")
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error loading result: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lists every result for _hbId, newest upload date first, as anonymous objects that carry
    ''' FileId and Display. Setting SelectedIndex to 0 raises the selection handler, so the first
    ''' listed file replaces whatever LoadLatestResult showed. The two can differ, because one
    ''' orders by id and the other by uploaded_at.
    ''' </summary>
    Private Sub LoadResultList()
        cmbResults.Items.Clear()

        Using con As New MySqlConnection(GetConnectionString)
            con.Open()

            Dim sql As String =
            "SELECT id, file_name, file_type, uploaded_at 
             FROM health_book_results 
             WHERE health_book_id = @hb
             ORDER BY uploaded_at DESC"

            Using cmd As New MySqlCommand(sql, con)
                cmd.Parameters.AddWithValue("@hb", _hbId)

                Using rd As MySqlDataReader = cmd.ExecuteReader()

                    While rd.Read

                        Dim fileId As Integer = rd("id")
                        Dim fileName As String = rd("file_name").ToString()
                        ' A NULL uploaded_at gives an empty date, so the entry reads " – name"
                        ' with a leading space.
                        Dim dateText As String =
                        If(IsDBNull(rd("uploaded_at")), "",
                           Convert.ToDateTime(rd("uploaded_at")).ToString("yyyy-MM-dd"))

                        Dim item = New With {.FileId = fileId, .Display = $"{dateText} – {fileName}"}

                        cmbResults.Items.Add(item)
                    End While
                End Using
            End Using
        End Using

        ' These are set after the items are added; the combo then shows each object's Display text
        ' instead of its type name.
        cmbResults.DisplayMember = "Display"
        cmbResults.ValueMember = "FileId"

        If cmbResults.Items.Count > 0 Then cmbResults.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' FileId is read late-bound from the anonymous object, which compiles only with Option Strict
    ''' Off. In water-analysis mode the id goes unused and the record is reloaded by
    ''' WaterAnalysisId.
    ''' </summary>
    Private Sub cmbResults_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbResults.SelectedIndexChanged
        If cmbResults.SelectedItem Is Nothing Then Exit Sub

        Dim item As Object = cmbResults.SelectedItem
        Dim fileId As Integer = item.FileId

        ' In water-analysis mode the list holds the record itself, so it is read from water_analysis.
        If _source = ViewerSource.WaterAnalysis Then
            LoadFromWaterAnalysisById()
            Exit Sub
        End If

        LoadFileIntoBrowser(fileId)
    End Sub
    ''' <summary>
    ''' Loads one health_book_results row by the row's own id and uses file_type as stored for the
    ''' extension; for example, id 7 with ".pdf" gives hb_view_7.pdf. When no row matches, nothing
    ''' happens, and LoadedPdfPath and the browser keep their previous state.
    ''' </summary>
    Private Sub LoadFileIntoBrowser(fileId As Integer)
        Try
            Using con As New MySqlConnection(GetConnectionString)
                con.Open()

                Dim sql As String = "SELECT file, file_name, file_type 
                 FROM health_book_results 
                 WHERE id=@id"

                Using cmd As New MySqlCommand(sql, con)
                    cmd.Parameters.AddWithValue("@id", fileId)

                    Using rd As MySqlDataReader = cmd.ExecuteReader()
                        If rd.Read Then
                            Dim fileBytes() As Byte = rd("file")
                            Dim ext As String = rd("file_type").ToString()

                            Dim temp As String = Path.Combine(Path.GetTempPath(), "hb_view_" & fileId & ext)
                            File.WriteAllBytes(temp, fileBytes)
                            LoadedPdfPath = temp

                            WebBrowser1.Navigate(temp)
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error displaying file: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the record keyed by _recordId. This loader inserts a dot before file_type, so type
    ''' "pdf" with id 5 gives water_analysis_5.pdf. A NULL file_blob returns before anything is
    ''' written, so LoadedPdfPath keeps its previous value.
    ''' </summary>
    Private Sub LoadWaterAnalysisFile()

        Try
            Using con As New MySqlConnection(GetConnectionString)
                con.Open()

                Dim sql As String =
                "SELECT file_blob, file_name, file_type
                 FROM water_analysis
                 WHERE id = @id
                 LIMIT 1"

                Using cmd As New MySqlCommand(sql, con)
                    cmd.Parameters.AddWithValue("@id", _recordId)

                    Using rd As MySqlDataReader = cmd.ExecuteReader()
                        If rd.Read() Then

                            If IsDBNull(rd("file_blob")) Then
                                MessageBox.Show("No file attached to this record.")
                                Return
                            End If

                            Dim fileBytes As Byte() = CType(rd("file_blob"), Byte())
                            Dim fileType As String = rd("file_type").ToString()

                            Dim tempPath As String =
                            Path.Combine(Path.GetTempPath(),
                                         "water_analysis_" & _recordId & "." & fileType)
                            File.WriteAllBytes(tempPath, fileBytes)
                            LoadedPdfPath = tempPath

                            WebBrowser1.Navigate(tempPath)
                        Else
                            MessageBox.Show("Record not found.")
                        End If
                    End Using
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show("Error loading water analysis file: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds at most one entry, because only the first row is read, and adds none when file_blob is
    ''' NULL. In that case the combo stays empty and no selection event fires. An entry displays as,
    ''' for example, "report.pdf (pdf)".
    ''' </summary>
    Private Sub LoadResultList_WaterAnalysis(waterAnalysisId As Integer)

        cmbResults.Items.Clear()

        Using con As New MySqlConnection(GetConnectionString)
            con.Open()

            Dim sql As String =
            "SELECT id, file_name, file_type
         FROM water_analysis
         WHERE id = @id
           AND file_blob IS NOT NULL"


            Using cmd As New MySqlCommand(sql, con)
                cmd.Parameters.AddWithValue("@id", waterAnalysisId)

                Using rd As MySqlDataReader = cmd.ExecuteReader()
                    If rd.Read() Then

                        Dim id As Integer = Convert.ToInt32(rd("id"))
                        Dim name As String = rd("file_name").ToString()
                        Dim type As String = rd("file_type").ToString()

                        Dim item = New With {
                        .FileId = id,
                        .Display = name & " (" & type & ")"
                    }

                        cmbResults.Items.Add(item)
                    End If
                End Using
            End Using
        End Using

        cmbResults.DisplayMember = "Display"
        cmbResults.ValueMember = "FileId"

        If cmbResults.Items.Count > 0 Then
            cmbResults.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Reads the record through WaterAnalysisId's backing field, not _recordId. file_type gets a
    ''' leading dot only when it lacks one, so "pdf" and ".pdf" both give haccp_5.pdf for id 5. When
    ''' no row matches, nothing is shown, and Exit Sub inside the Using blocks still disposes the
    ''' reader, the command and the connection.
    ''' </summary>
    Private Sub LoadFromWaterAnalysisById()
        Using con As New MySqlConnection(GetConnectionString)
            con.Open()
            Dim sql As String = "SELECT file_blob, file_name, file_type
 FROM water_analysis
 WHERE id=@id
 LIMIT 1"
            Using cmd As New MySqlCommand(sql, con)
                cmd.Parameters.AddWithValue("@id", _WaterAnalysisId)
                Using rd = cmd.ExecuteReader
                    If rd.Read Then
                        If IsDBNull(rd("file_blob")) Then
                            MessageBox.Show("No file attached.")
                            Exit Sub
                        End If

                        Dim fileBytes As Byte() = rd("file_blob")
                        Dim fileType As String = rd("file_type").ToString()

                        If Not fileType.StartsWith(".") Then
                            fileType = "." & fileType
                        End If

                        Dim tempPath As String =
                    Path.Combine(Path.GetTempPath(), "haccp_" & _WaterAnalysisId & fileType)

                        File.WriteAllBytes(tempPath, fileBytes)
                        LoadedPdfPath = tempPath

                        ' Navigate inside the same WebBrowser
                        WebBrowser1.Navigate(tempPath)
                    End If

                End Using
            End Using

        End Using
    End Sub

End Class
