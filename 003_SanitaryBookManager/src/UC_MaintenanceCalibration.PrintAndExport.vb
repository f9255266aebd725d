' Adds the viewing, printing and PDF export paths to the maintenance and calibration control. A
' record is read from MySQL into the record panel, and the panel is then locked into view-only
' mode. A second mode opens the same panel for entry. Changing any filter or the search box
' reloads the record list. Print and PDF export both take whichever grid is visible, records or
' plans, and write it out in landscape with only its visible columns. Printing keeps the grid,
' title and row cursor in fields so that each page event carries on where the last page stopped.
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports MySql.Data.MySqlClient

Partial Public Class UC_MaintenanceCalibration
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Loads one record by id, fills the record panel, then shows the panel locked and in front. If
    ''' the record is missing or not accessible, a warning is shown and the panel is left as it was.
    ''' Any failure, including connection errors, ends in an error box rather than an exception.
    ''' </summary>
    Private Sub LoadMaintenanceRecordForView(recordId As Integer)

        Try

            Using c As New MySqlConnection(GetConnectionString())

                c.Open()

                Dim sql As String

                ' A local database keeps only rows with user_id 0 and skips the user check.
                ' Otherwise a record is returned only if the logged-in user owns it or the owner
                ' is in the same group, so an id from another group reads as not found.
                If IsLocalDatabase Then
                    sql =
                        "SELECT
                        r.id,
                        r.maintenance_plan_id,
                        r.maintenance_date,
                        r.equipment_device,
                        r.performed_by_service,
                        r.work_performed,
                        r.result,
                        r.next_maintenance_date,
                        r.verified_by,
                        r.status,
                        r.notes,

                        p.equipment_device AS plan_equipment,
                        p.frequency AS plan_frequency

                     FROM haccp_maintenance_records r

                     LEFT JOIN haccp_maintenance_plan p
                        ON p.id = r.maintenance_plan_id

                     WHERE r.id = @id
                       AND r.user_id = 0

                     LIMIT 1"

                Else
                    sql =
                        "SELECT
                        r.id,
                        r.maintenance_plan_id,
                        r.maintenance_date,
                        r.equipment_device,
                        r.performed_by_service,
                        r.work_performed,
                        r.result,
                        r.next_maintenance_date,
                        r.verified_by,
                        r.status,
                        r.notes,

                        p.equipment_device AS plan_equipment,
                        p.frequency AS plan_frequency

                     FROM haccp_maintenance_records r

                     INNER JOIN users u
                        ON u.id = r.user_id

                     LEFT JOIN haccp_maintenance_plan p
                        ON p.id = r.maintenance_plan_id

                     WHERE r.id = @id

                       AND (
                            r.user_id = @uid
                            OR u.group_id = @gid
                       )

                     LIMIT 1"
                End If

                Using cmd As New MySqlCommand(sql, c)

                    cmd.Parameters.AddWithValue("@id", recordId)

                    ' Only the non-local query contains @uid and @gid, so these parameters are
                    ' added only in that case.
                    If Not IsLocalDatabase Then
                        cmd.Parameters.AddWithValue("@uid", LoggedInUserID)
                        cmd.Parameters.AddWithValue("@gid", LoggedInGroupID)
                    End If

                    Using rd = cmd.ExecuteReader()

                        ' Returns before the view id is stored and before the read-only mode and
                        ' the panel are applied, so a failed lookup changes no state.
                        If Not rd.Read() Then
                            MessageBox.Show(
                                "Maintenance record was not found.",
                                "Maintenance Record",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)

                            Return
                        End If

                        ' The id is stored only after a row is found, so the field points to the
                        ' record now displayed.
                        _maintenanceRecordViewId = recordId

                        ' =========================
                        ' BASIC FIELDS
                        ' =========================

                        If Not IsDBNull(rd("maintenance_date")) Then
                            dtpMaintenanceDate.Value =
                                Convert.ToDateTime(rd("maintenance_date"))
                        End If

                        ' The plan label joins equipment and frequency, for example "Fridge" and
                        ' "Monthly" give "Fridge - Monthly". When the LEFT JOIN finds no plan row,
                        ' or the plan's equipment is NULL, the label is the fixed historical text.
                        Dim planText As String = ""

                        If Not IsDBNull(rd("plan_equipment")) Then
                            planText = rd("plan_equipment").ToString()

                            If Not IsDBNull(rd("plan_frequency")) Then
                                planText &= " - " &
                                            rd("plan_frequency").ToString()
                            End If

                        Else
                            planText = "Historical Maintenance Plan"
                        End If

                        ' The data source is cleared before Items is changed, because WinForms
                        ' does not allow Items to be edited while a combo box is bound. The single
                        ' item then shows the label of this record only.
                        cmbMaintenancePlan.DataSource = Nothing
                        cmbMaintenancePlan.Items.Clear()

                        cmbMaintenancePlan.Items.Add(planText)
                        cmbMaintenancePlan.SelectedIndex = 0

                        ' NULL columns become empty strings, so no text from an earlier record
                        ' stays in the field.
                        txtMaintenanceEquipmentRecord.Text =
                            If(IsDBNull(rd("equipment_device")),
                               "",
                               rd("equipment_device").ToString())

                        txtMaintenancePerformedBy.Text =
                            If(IsDBNull(rd("performed_by_service")),
                               "",
                               rd("performed_by_service").ToString())

                        txtMaintenanceWorkPerformed.Text =
                            If(IsDBNull(rd("work_performed")),
                               "",
                               rd("work_performed").ToString())

                        cmbMaintenanceResult.Text =
                            If(IsDBNull(rd("result")),
                               "",
                               rd("result").ToString())

                        If Not IsDBNull(rd("next_maintenance_date")) Then
                            dtpNextMaintenance.Value =
                                Convert.ToDateTime(rd("next_maintenance_date"))
                        End If

                        txtMaintenanceVerifiedBy.Text =
                            If(IsDBNull(rd("verified_by")),
                               "",
                               rd("verified_by").ToString())

                        txtMaintenanceRecordNotes.Text =
                            If(IsDBNull(rd("notes")),
                               "",
                               rd("notes").ToString())

                        cmbMaintenanceRecordStatus.Text =
                            If(IsDBNull(rd("status")),
                               "",
                               rd("status").ToString())

                    End Using

                End Using

            End Using

            ' Runs after the reader and connection are closed, so the panel is locked only once
            ' every field is filled.
            SetMaintenanceRecordReadOnly()

            maintenance_record_panel.Visible = True
            maintenance_record_panel.BringToFront()

        Catch ex As Exception

            MessageBox.Show(
                "Error loading maintenance record:" & Environment.NewLine &
                ex.Message,
                "Maintenance Record",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Puts the record panel into view-only mode: date pickers and combo boxes are disabled, text
    ''' boxes become read-only, and the save button is hidden. Insert mode undoes these settings.
    ''' </summary>
    Private Sub SetMaintenanceRecordReadOnly()

        dtpMaintenanceDate.Enabled = False
        cmbMaintenancePlan.Enabled = False

        txtMaintenanceEquipmentRecord.ReadOnly = True

        txtMaintenancePerformedBy.ReadOnly = True
        txtMaintenanceWorkPerformed.ReadOnly = True
        cmbMaintenanceResult.Enabled = False

        dtpNextMaintenance.Enabled = False
        txtMaintenanceVerifiedBy.ReadOnly = True
        txtMaintenanceRecordNotes.ReadOnly = True

        cmbMaintenanceRecordStatus.Enabled = False

        ' Insert mode makes the button visible again, so the two modes depend on each other to
        ' restore the button state.
        btnSaveMaintenanceRecord.Visible = False

    End Sub

    ''' <summary>
    ''' Resetting the view id to 0 marks the panel as a new entry, not an open record. The fields
    ''' are not cleared here, so values from an earlier view stay until something else replaces
    ''' them.
    ''' </summary>
    Private Sub SetMaintenanceRecordInsertMode()

        _maintenanceRecordViewId = 0

        ' Insert mode can only select plan and change executor data
        dtpMaintenanceDate.Enabled = True
        cmbMaintenancePlan.Enabled = True

        ' Equipment stays read-only even in insert mode, so its value can come only from code.
        txtMaintenanceEquipmentRecord.ReadOnly = True

        txtMaintenancePerformedBy.ReadOnly = False
        txtMaintenanceWorkPerformed.ReadOnly = False
        cmbMaintenanceResult.Enabled = True

        dtpNextMaintenance.Enabled = True
        txtMaintenanceVerifiedBy.ReadOnly = False
        txtMaintenanceRecordNotes.ReadOnly = False

        ' Status cannot be chosen by hand when inserting.
        cmbMaintenanceRecordStatus.Enabled = False

        ' Visible is restored because view mode hides the button. The text is set because the same
        ' button is used for other actions.
        btnSaveMaintenanceRecord.Visible = True
        btnSaveMaintenanceRecord.Enabled = True
        btnSaveMaintenanceRecord.Text = "Insert data"

    End Sub

    ''' <summary>
    ''' Each filter control reloads the record list as soon as its value changes. The date range
    ''' bounds, the result and status filters, and the search box all take this same path.
    ''' </summary>
    Private Sub dtMaintenanceRecordFrom_ValueChanged(
        sender As Object,
        e As EventArgs) _
        Handles dtMaintenanceRecordFrom.ValueChanged

        LoadMaintenanceRecords()

    End Sub

    Private Sub dtMaintenanceRecordTo_ValueChanged(
        sender As Object,
        e As EventArgs) _
        Handles dtMaintenanceRecordTo.ValueChanged

        LoadMaintenanceRecords()

    End Sub

    Private Sub cmbMaintenanceRecordResultFilter_SelectedIndexChanged(
        sender As Object,
        e As EventArgs) _
        Handles cmbMaintenanceRecordResultFilter.SelectedIndexChanged

        LoadMaintenanceRecords()

    End Sub

    Private Sub cmbMaintenanceRecordStatusFilter_SelectedIndexChanged(
        sender As Object,
        e As EventArgs) _
        Handles cmbMaintenanceRecordStatusFilter.SelectedIndexChanged

        LoadMaintenanceRecords()

    End Sub

    Private Sub txtMaintenanceRecordSearch_TextChanged(
        sender As Object,
        e As EventArgs) _
        Handles txtMaintenanceRecordSearch.TextChanged

        ' TextChanged fires on every keystroke, so the list reloads once for each character typed.
        LoadMaintenanceRecords()

    End Sub

#Region "Print"

    ''' <summary>
    ''' Picks the visible grid and stores it and its title in the fields read by the PrintPage
    ''' handler. Then it opens a maximized print preview. Printing from the preview goes through the
    ''' same handlers.
    ''' </summary>
    Private Sub btnPrint_Click(
        sender As Object,
        e As EventArgs) _
        Handles btnPrint.Click

        Try

            ' When the records grid is hidden, the plans grid is printed. The same rule is used
            ' for PDF export.
            If Guna2DataGridViewMaintenanceRecords.Visible Then

                _printGrid = Guna2DataGridViewMaintenanceRecords
                _printTitle = "Maintenance Records"

            Else

                _printGrid = Guna2DataGridViewMaintenancePlan
                _printTitle = "Maintenance Plans"

            End If

            If _printGrid Is Nothing OrElse _printGrid.Rows.Count = 0 Then

                MessageBox.Show(
                    "There is no data to print.",
                    "Print",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Information)

                Return

            End If

            ' Rows are counted from the start for the first preview pass. BeginPrint resets the
            ' counter again for every later pass.
            _printRowIndex = 0

            ' The margins are left, right, top and bottom, in hundredths of an inch.
            pdMaintenance.DefaultPageSettings.Landscape = True
            pdMaintenance.DefaultPageSettings.Margins =
            New Printing.Margins(35, 35, 40, 40)

            Using preview As New PrintPreviewDialog()

                preview.Document = pdMaintenance
                preview.WindowState = FormWindowState.Maximized

                preview.ShowDialog()

            End Using

        Catch ex As Exception

            MessageBox.Show(
            "Print error:" & Environment.NewLine & ex.Message,
            "Print",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' The preview renders the document once, and printing from it starts a new pass. Without this
    ''' reset, the second pass would begin at the last row index and produce no rows.
    ''' </summary>
    Private Sub pdMaintenance_BeginPrint(
        sender As Object,
        e As Printing.PrintEventArgs) _
        Handles pdMaintenance.BeginPrint

        _printRowIndex = 0

    End Sub

    ''' <summary>
    ''' Draws one page: title, print time, a header row of visible columns, and then as many data
    ''' rows as fit. The row index carries over between calls, and HasMorePages asks for another
    ''' page.
    ''' </summary>
    Private Sub pdMaintenance_PrintPage(
        sender As Object,
        e As Printing.PrintPageEventArgs) _
        Handles pdMaintenance.PrintPage

        ' Without a stored grid there is nothing to lay out, so printing ends at once.
        If _printGrid Is Nothing Then

            e.HasMorePages = False
            Return

        End If

        Dim g As Graphics = e.Graphics

        ' The fonts and the format are made again for every page and released in Finally,
        ' including on early returns.
        Dim titleFont As New System.Drawing.Font(
            "Arial",
            16,
            FontStyle.Bold)

        Dim headerFont As New System.Drawing.Font(
            "Arial",
            8,
            FontStyle.Bold)

        Dim cellFont As New System.Drawing.Font(
            "Arial",
            7,
            FontStyle.Regular)

        Dim normalFont As New System.Drawing.Font(
            "Arial",
            8,
            FontStyle.Regular)

        ' EllipsisWord cuts text that overflows its cell at a word and adds an ellipsis.
        Dim sf As New StringFormat() With {
        .Alignment = StringAlignment.Near,
        .LineAlignment = StringAlignment.Near,
        .Trimming = StringTrimming.EllipsisWord
    }

        Try

            Dim leftMargin As Single = e.MarginBounds.Left
            Dim topMargin As Single = e.MarginBounds.Top
            Dim printableWidth As Single = e.MarginBounds.Width
            Dim bottom As Single = e.MarginBounds.Bottom

            g.DrawString(
            _printTitle,
            titleFont,
            Brushes.Black,
            leftMargin,
            topMargin)

            ' The fixed 30 and 25 steps leave room for the title and for the timestamp line below
            ' it.
            topMargin += 30

            g.DrawString(
            "Printed: " &
            Date.Now.ToString("dd.MM.yyyy HH:mm"),
            normalFont,
            Brushes.Black,
            leftMargin,
            topMargin)

            topMargin += 25

            Dim visibleColumns As New List(Of DataGridViewColumn)

            For Each c As DataGridViewColumn In _printGrid.Columns

                If c.Visible Then
                    visibleColumns.Add(c)
                End If

            Next

            If visibleColumns.Count = 0 Then

                e.HasMorePages = False
                Return

            End If

            ' Each column gets a share of the page width in proportion to its on-screen width. For
            ' example, grid widths 100, 200 and 100 on a 1000-wide printable area give 250, 500
            ' and 250.
            Dim totalGridWidth As Single = 0

            For Each c In visibleColumns
                totalGridWidth += c.Width
            Next

            ' The widths are keyed by the grid column Index, so the header and cell loops look
            ' them up with the same key.
            Dim columnWidths As New Dictionary(Of Integer, Single)

            For Each c In visibleColumns
                Dim percent As Single =
                c.Width / totalGridWidth

                columnWidths(c.Index) =
                printableWidth * percent
            Next

            ' The header is redrawn at the top of every page, because each page call runs this
            ' whole method.
            Dim headerHeight As Single = 35
            Dim x As Single = leftMargin

            For Each c In visibleColumns

                Dim w As Single =
                columnWidths(c.Index)

                Dim rect As New RectangleF(
                x,
                topMargin,
                w,
                headerHeight)

                g.FillRectangle(
                Brushes.LightGray,
                rect)

                g.DrawRectangle(
                Pens.Black,
                rect.X,
                rect.Y,
                rect.Width,
                rect.Height)

                g.DrawString(
                c.HeaderText,
                headerFont,
                Brushes.Black,
                rect,
                sf)

                x += w

            Next

            topMargin += headerHeight

            ' Remembers where the first data row of this page begins, so the split rule can tell
            ' whether a row is the first on the page.
            Dim firstRowTop As Single = topMargin

            While _printRowIndex < _printGrid.Rows.Count

                Dim row As DataGridViewRow =
                _printGrid.Rows(_printRowIndex)

                ' Only the new-row placeholder is skipped. Rows hidden in the grid are still
                ' printed.
                If row.IsNewRow Then

                    _printRowIndex += 1
                    Continue While

                End If

                ' The row height starts at a minimum of 22. It grows to the tallest wrapped cell
                ' plus 8. For example, text that measures 30 high gives a row 38 high.
                Dim rowHeight As Single = 22

                For Each c In visibleColumns

                    Dim txt As String = ""

                    If row.Cells(c.Index).Value IsNot Nothing AndAlso
                       Not row.Cells(c.Index).Value Is DBNull.Value Then

                        txt =
                        row.Cells(c.Index).Value.ToString()

                    End If

                    Dim cw As Single =
                    columnWidths(c.Index)

                    ' The measuring width matches the 3-unit inset on each side used when drawing.
                    ' The floor of 10 keeps very narrow columns from being measured with zero or
                    ' negative width.
                    Dim stringSize As SizeF =
                    g.MeasureString(
                    txt,
                    cellFont,
                    Math.Max(10, cw - 6))

                    rowHeight = Math.Max(rowHeight,
                                     stringSize.Height + 8)

                Next

                ' When the row does not fit, the method returns without advancing _printRowIndex, so
                ' the same row opens the next page. The header is drawn again there. A row that does
                ' not fit even as the first row of a page is cut to the remaining height.
                If topMargin + rowHeight > bottom Then

                    If topMargin > firstRowTop Then
                        e.HasMorePages = True
                        Return
                    End If

                    ' A first row taller than the page is cut to the space left, so it is drawn on
                    ' this page and the loop still moves forward.
                    rowHeight = bottom - topMargin

                End If

                x = leftMargin

                For Each c In visibleColumns

                    Dim cw As Single =
                    columnWidths(c.Index)

                    Dim rect As New RectangleF(
                    x,
                    topMargin,
                    cw,
                    rowHeight)

                    g.DrawRectangle(
                    Pens.Black,
                    rect.X,
                    rect.Y,
                    rect.Width,
                    rect.Height)

                    Dim txt As String = ""
                    Dim v = row.Cells(c.Index).Value

                    If v IsNot Nothing AndAlso
                       Not v Is DBNull.Value Then

                        ' Dates print in day.month.year format without a time. Other values use
                        ' their default ToString form.
                        If TypeOf v Is DateTime Then

                            txt =
                            Convert.ToDateTime(
                            v).ToString(
                            "dd.MM.yyyy")

                        Else

                            txt = v.ToString()

                        End If

                    End If

                    ' The text is inset 3 units on every side, so it does not touch the cell
                    ' border.
                    Dim innerRect As New RectangleF(
                    rect.X + 3,
                    rect.Y + 3,
                    rect.Width - 6,
                    rect.Height - 6)

                    g.DrawString(
                    txt,
                    cellFont,
                    Brushes.Black,
                    innerRect,
                    sf)

                    x += cw

                Next

                topMargin += rowHeight

                _printRowIndex += 1

            End While

            ' Reached only when every row has been drawn, which ends the print job.
            e.HasMorePages = False

        Finally
            titleFont.Dispose()
            headerFont.Dispose()
            cellFont.Dispose()
            normalFont.Dispose()
            sf.Dispose()
        End Try

    End Sub

#End Region

#Region "Export PDF"

    ''' <summary>
    ''' Writes the visible grid to a landscape A4 PDF at a path the user picks. It uses the same
    ''' grid choice as printing, but keeps the grid and title in local variables. Hidden rows are
    ''' left out, and a header row repeats on each page.
    ''' </summary>
    Private Sub btnExportPDF_Click(
    sender As Object,
    e As EventArgs) _
    Handles btnExportPDF.Click

        Try

            Dim targetGrid As DataGridView
            Dim titleShown As String

            If Guna2DataGridViewMaintenanceRecords.Visible Then

                targetGrid = Guna2DataGridViewMaintenanceRecords
                titleShown = "Maintenance Records"

            Else

                targetGrid = Guna2DataGridViewMaintenancePlan
                titleShown = "Maintenance Plans"

            End If

            If targetGrid Is Nothing OrElse
               targetGrid.Rows.Count = 0 Then

                MessageBox.Show(
                    "There is no data to export.",
                    "Export PDF",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Information)

                Return

            End If

            Using sfd As New SaveFileDialog()

                sfd.Filter = "PDF files (*.pdf)|*.pdf"
                ' The default file name is the title with spaces turned into underscores, followed
                ' by a timestamp in the pattern yyyy-MM-dd_HH-mm.
                sfd.FileName =
                titleShown.Replace(" ", "_") & "_" &
                Date.Now.ToString("yyyy-MM-dd_HH-mm") &
                ".pdf"

                If sfd.ShowDialog() <>
               DialogResult.OK Then Exit Sub

                ' The four margins are in PDF points.
                Dim doc As New Document(
                PageSize.A4.Rotate(),
                25,
                25,
                25,
                25)

                ' FileMode.Create replaces an existing file at the same path. FileShare.None locks
                ' the file while it is written.
                Using fs As New System.IO.FileStream(
                sfd.FileName,
                System.IO.FileMode.Create,
                System.IO.FileAccess.Write,
                System.IO.FileShare.None)

                    ' The writer must be attached before Open, so that the document content goes
                    ' to this stream.
                    PdfWriter.GetInstance(doc, fs)
                    doc.Open()

                    Dim titleFont As New iTextSharp.text.Font(
                    iTextSharp.text.Font.HELVETICA,
                    16,
                    iTextSharp.text.Font.BOLD)

                    Dim subFont As New iTextSharp.text.Font(
                    iTextSharp.text.Font.HELVETICA,
                    8,
                    iTextSharp.text.Font.NORMAL)

                    Dim headerFont As New iTextSharp.text.Font(
                    iTextSharp.text.Font.HELVETICA,
                    8,
                    iTextSharp.text.Font.BOLD)

                    Dim cellFont As New iTextSharp.text.Font(
                    iTextSharp.text.Font.HELVETICA,
                    7,
                    iTextSharp.text.Font.NORMAL)

                    Dim title As New Paragraph(
                    titleShown,
                    titleFont)

                    title.Alignment =
                    Element.ALIGN_CENTER

                    title.SpacingAfter = 8
                    doc.Add(title)

                    Dim sub1 As New Paragraph(
                    "Exported: " &
                    Date.Now.ToString("dd.MM.yyyy HH:mm"),
                    subFont)

                    sub1.Alignment =
                    Element.ALIGN_LEFT

                    sub1.SpacingAfter = 10
                    doc.Add(sub1)

                    Dim visibleColumns As New List(Of DataGridViewColumn)

                    For Each c As DataGridViewColumn In targetGrid.Columns

                        If c.Visible Then
                            visibleColumns.Add(c)
                        End If

                    Next

                    ' By this point the file has already been created and the title added. Closing
                    ' the document finishes that file before the method returns.
                    If visibleColumns.Count = 0 Then

                        doc.Close()

                        MessageBox.Show(
                        "There are no visible columns to export.",
                        "Export PDF",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)

                        Return

                    End If

                    Dim pdfTable As New PdfPTable(visibleColumns.Count)

                    pdfTable.WidthPercentage = 100
                    ' HeaderRows = 1 makes the first row a header that iTextSharp repeats on every
                    ' page the table spans.
                    pdfTable.HeaderRows = 1

                    ' Widths are relative, so only their ratios matter. The floor of 20 keeps very
                    ' narrow grid columns readable: widths 10 and 150 become 20 and 150.
                    Dim widths(visibleColumns.Count - 1) As Single

                    For i As Integer = 0 To visibleColumns.Count - 1
                        widths(i) =
                        Math.Max(20,
                        visibleColumns(i).Width)
                    Next

                    pdfTable.SetWidths(widths)

                    For Each c As DataGridViewColumn In visibleColumns

                        Dim cell As New PdfPCell(
                        New Phrase(
                        c.HeaderText,
                        headerFont))

                        cell.HorizontalAlignment =
                        Element.ALIGN_LEFT

                        cell.VerticalAlignment =
                        Element.ALIGN_MIDDLE

                        cell.BackgroundColor =
                        New BaseColor(
                        230,
                        230,
                        230)

                        cell.Padding = 5
                        pdfTable.AddCell(cell)

                    Next

                    ' Cells fill the table left to right, and each new row starts after as many
                    ' cells as there are visible columns. Adding one cell per visible column for
                    ' each row keeps the rows aligned.
                    For Each row As DataGridViewRow In targetGrid.Rows

                        If row.IsNewRow Then
                            Continue For
                        End If

                        ' Unlike printing, export leaves out rows hidden in the grid, such as rows
                        ' removed by a filter.
                        If Not row.Visible Then
                            Continue For
                        End If

                        For Each c As DataGridViewColumn In visibleColumns

                            Dim txt As String = ""
                            Dim v = row.Cells(
                            c.Index).Value

                            If v IsNot Nothing AndAlso
                               Not v Is DBNull.Value Then

                                ' Dates use the same day.month.year format as the printed page.
                                If TypeOf v Is DateTime Then

                                    txt =
                                    Convert.ToDateTime(
                                    v).ToString(
                                    "dd.MM.yyyy")

                                Else

                                    txt =
                                    v.ToString()

                                End If

                            End If

                            Dim cell As New PdfPCell(
                            New Phrase(
                            txt,
                            cellFont))

                            cell.HorizontalAlignment =
                            Element.ALIGN_LEFT

                            cell.VerticalAlignment =
                            Element.ALIGN_TOP

                            cell.Padding = 4
                            pdfTable.AddCell(cell)

                        Next

                    Next

                    doc.Add(pdfTable)
                    ' Close writes out the remaining content while the stream is still open,
                    ' inside its Using block.
                    doc.Close()

                End Using

                ' The success message comes only after the stream is disposed, so the file is
                ' complete when the path is shown.
                MessageBox.Show(
                "PDF exported successfully." &
                Environment.NewLine &
                Environment.NewLine &
                sfd.FileName,
                "Export PDF",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)

            End Using

        Catch ex As Exception

            MessageBox.Show(
            "Error exporting PDF:" &
            Environment.NewLine &
            ex.Message,
            "Export PDF",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        End Try

    End Sub

#End Region

End Class
