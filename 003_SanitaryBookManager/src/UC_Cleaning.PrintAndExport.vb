' Prints or exports whichever grid is on screen, and starts a cleaning record from a selected
' plan. The records grid is used when it is visible, and the plans grid otherwise. Printing is
' split across calls: btnPrint_Click sets _printGrid, _printTitle and _printRowIndex before
' opening the preview, and pdCleaning_PrintPage reads them on each page. _printRowIndex carries
' the next row from one page to the next. The PDF export reads the grid in a single pass and lets
' iTextSharp handle page breaks, repeating the table header on each page.
Imports Guna.UI2.WinForms
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports Sanitary_Book_Manager.UC_Cleaning
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Http
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class UC_Cleaning
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Opens the cleaning record panel pre-filled from the plan row selected in Guna2DataGridView1.
    ''' Only a plan whose status matches "Active", compared case-insensitively, gets through. A bad
    ''' or missing id or status value ends in the catch block's message box, and no panel is shown.
    ''' </summary>
    Private Sub Guna2Button4_Click(sender As Object, e As EventArgs) Handles Guna2Button4.Click

        If Guna2DataGridView1.CurrentRow Is Nothing Then
            MessageBox.Show(
            "Please select a Cleaning Plan.",
            "Cleaning Records",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information
        )
            Return
        End If

        Try

            Dim row As DataGridViewRow = Guna2DataGridView1.CurrentRow

            Dim planId As Integer = Convert.ToInt32(row.Cells("id").Value)
            Dim status As String = row.Cells("status").Value.ToString()

            If Not status.Equals("Active", StringComparison.OrdinalIgnoreCase) Then

                MessageBox.Show(
                "Only active Cleaning Plans can be used.",
                "Cleaning Records",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
                Return

            End If

            ' The form is first cleared and put in insert mode so nothing from an earlier record
            ' stays. The plan list is loaded before SelectedValue is set, because the plan id can
            ' only be selected once it is in the combo's items.
            insert_panel.Visible = False

            ClearCleaningRecordForm()

            SetCleaningRecordInsertMode()

            LoadCleaningPlansForRecord()

            cmbCleaningPlan.SelectedValue = planId

            txtAreaEquipmentRecord.Text = row.Cells("area_equipment").Value.ToString()

            ' A null or DBNull agent clears the box; otherwise calling ToString on DBNull would
            ' put an empty value there without saying so.
            If row.Cells("cleaning_agent").Value IsNot Nothing AndAlso
           Not row.Cells("cleaning_agent").Value Is DBNull.Value Then

                txtCleaningAgentUsed.Text = row.Cells("cleaning_agent").Value.ToString()

            Else
                txtCleaningAgentUsed.Clear()
            End If

            ' A new record defaults to now, a result of "OK" and a status of "Completed". The user
            ' can change these before saving.
            dtpCleaningDate.Value = DateTime.Now

            cmbCleaningResult.Text = "OK"
            cmbCleaningRecordStatus.Text = "Completed"

            cleaning_records_panel.Visible = True
            cleaning_records_panel.BringToFront()

        Catch ex As Exception

            MessageBox.Show(
            "Error creating cleaning record:" & Environment.NewLine &
            ex.Message,
            "Cleaning Records",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try

    End Sub

    ''' <summary>
    ''' Called once per page by pdCleaning. The title, print timestamp and column header row are
    ''' drawn again on every page, and then data rows are drawn from _printRowIndex until the page
    ''' is full. The fields set in btnPrint_Click must be in place first. When _printGrid is
    ''' Nothing, the run ends with an empty page.
    ''' </summary>
    Private Sub pdCleaning_PrintPage(sender As Object, e As PrintPageEventArgs) Handles pdCleaning.PrintPage
        If _printGrid Is Nothing Then
            e.HasMorePages = False
            Return
        End If

        Dim g = e.Graphics

        Using titleFont As New System.Drawing.Font("Arial", 16, FontStyle.Bold),
              headerFont As New System.Drawing.Font("Arial", 8, FontStyle.Regular),
              bodyFont As New System.Drawing.Font("Arial", 8, FontStyle.Bold),
              cellFont As New System.Drawing.Font("Arial", 7, FontStyle.Regular),
              sf As StringFormat = New StringFormat() With {.Alignment = StringAlignment.Near, .LineAlignment = StringAlignment.Near,
                                                          .Trimming = StringTrimming.EllipsisWord
                                                         }

            ' All positions come from MarginBounds, so the margins set in btnPrint_Click also set
            ' the area used for drawing.
            Dim leftMargin As Single = e.MarginBounds.Left
            Dim yPos As Single = e.MarginBounds.Top
            Dim pageWidth As Single = e.MarginBounds.Width
            Dim bottomLimit As Single = e.MarginBounds.Bottom

            g.DrawString(_printTitle, titleFont, Brushes.Black, leftMargin, yPos)
            yPos += 30

            g.DrawString("Printed: " & DateTime.Now.ToString("dd.MM.yyyy HH:mm"), headerFont, Brushes.Black, leftMargin,
                         yPos
                        )
            yPos += 25

            ' Hidden grid columns are left out, and the remaining columns share the full page
            ' width.
            Dim visibleColumns As New List(Of DataGridViewColumn)

            For Each col As DataGridViewColumn In _printGrid.Columns
                If col.Visible Then visibleColumns.Add(col)
            Next

            If visibleColumns.Count = 0 Then
                e.HasMorePages = False
                Return
            End If

            Dim totalWidth As Single = 0

            For Each col In visibleColumns
                totalWidth += col.Width
            Next

            If totalWidth <= 0 Then
                e.HasMorePages = False
                Return
            End If

            ' Each visible column keeps its share of the on-screen grid width. For example, widths
            ' of 100 and 300 on an 800-unit page become 200 and 600. The dictionary is keyed by
            ' column Index because the cells are looked up by that index later.
            Dim columnWidths As New Dictionary(Of Integer, Single)

            For Each col In visibleColumns
                Dim colRatio = col.Width / totalWidth
                columnWidths(col.Index) = pageWidth * colRatio
            Next

            Dim rowHeight As Single = 35
            Dim x As Single = leftMargin

            For Each col In visibleColumns
                Dim w = columnWidths(col.Index)

                Dim rect = New RectangleF(x, yPos, w, rowHeight)
                g.FillRectangle(Brushes.LightGray, rect)
                g.DrawRectangle(Pens.Black, rect.X, rect.Y, rect.Width, rect.Height)

                Dim headerText = col.HeaderText.Replace("_", " ")

                g.DrawString(headerText, bodyFont, Brushes.Black,
                             New RectangleF(rect.X + 3, rect.Y + 3, rect.Width - 6, rect.Height - 6), sf
                            )

                x += w
            Next

            yPos += rowHeight

            Dim firstRowTop As Single = yPos

            ' _printRowIndex is a field, not a local. When the method returns with HasMorePages =
            ' True, the next call goes on from the same row.
            While _printRowIndex < _printGrid.Rows.Count

                Dim row As DataGridViewRow = _printGrid.Rows(_printRowIndex)

                If row.IsNewRow Then
                    _printRowIndex += 1
                    Continue While
                End If

                ' A row is at least 24 units tall. It grows to the tallest wrapped cell plus 8
                ' units of padding. For example, a cell that measures 30 units high makes the row
                ' 38.
                Dim currentRowHeight As Single = 24

                For Each col In visibleColumns

                    Dim value As String = ""
                    Dim cellValue = row.Cells(col.Index).Value

                    ' Null and DBNull cells print as empty text. DateTime values show only the
                    ' date, as dd.MM.yyyy. This formatting is repeated below when the cell is
                    ' drawn, so the measured text and the drawn text match.
                    If cellValue IsNot Nothing AndAlso cellValue IsNot DBNull.Value Then
                        If TypeOf cellValue Is DateTime Then
                            value = Convert.ToDateTime(cellValue).ToString("dd.MM.yyyy")
                        Else
                            value = cellValue.ToString()
                        End If
                    End If

                    Dim colWidth = columnWidths(col.Index)
                    ' Width is held to at least 20 so a very narrow column still gets a positive
                    ' wrapping width.
                    Dim measured = g.MeasureString(value, cellFont, CInt(Math.Max(20, colWidth - 8)))

                    If measured.Height + 8 > currentRowHeight Then _
                        currentRowHeight = measured.Height + 8

                Next

                ' When the row does not fit, the page ends before anything of the row is drawn. The
                ' index is not advanced, so the same row starts the next page. A row that does not fit
                ' even as the first row of a page is cut to the remaining height.
                If yPos + currentRowHeight > bottomLimit Then
                    If yPos > firstRowTop Then
                        e.HasMorePages = True
                        Return
                    End If

                    currentRowHeight = bottomLimit - yPos
                End If

                x = leftMargin

                For Each col In visibleColumns

                    Dim w = columnWidths(col.Index)
                    Dim rect = New RectangleF(x, yPos, w, currentRowHeight)
                    g.DrawRectangle(Pens.Black, rect.X, rect.Y, rect.Width, rect.Height)
                    Dim value = ""
                    Dim cellValue = row.Cells(col.Index).Value

                    If cellValue IsNot Nothing AndAlso cellValue IsNot DBNull.Value Then
                        If TypeOf cellValue Is DateTime Then
                            value = Convert.ToDateTime(cellValue).ToString("dd.MM.yyyy")
                        Else
                            value = cellValue.ToString()
                        End If
                    End If

                    ' The text rectangle is inset 3 units on each side so the text does not touch
                    ' the cell border. The trimming set in sf ends text that runs past the cell
                    ' with an ellipsis.
                    Dim r = New RectangleF(rect.X + 3, rect.Y + 3, rect.Width - 6, rect.Height - 6)

                    g.DrawString(value, cellFont, Brushes.Black, r, sf)
                    x += w

                Next

                yPos += currentRowHeight
                _printRowIndex += 1

            End While

            ' The index is set back to zero after the last row, so a second pass over the document
            ' starts from the top. The preview's own print button makes such a pass.
            _printRowIndex = 0
            e.HasMorePages = False

        End Using

    End Sub

    ''' <summary>
    ''' Chooses the visible grid and title, then shows a maximized print preview. Printing itself
    ''' happens in pdCleaning_PrintPage, which the preview drives.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnprint.Click

        Try

            If Guna2DataGridViewRecords.Visible Then

                _printGrid = Guna2DataGridViewRecords
                _printTitle = "Cleaning Records"

            Else

                _printGrid = Guna2DataGridView1
                _printTitle = "Cleaning Plans"

            End If

            ' An empty grid stops here with a message, so no blank document is made.
            If _printGrid Is Nothing OrElse _printGrid.Rows.Count = 0 Then
                MessageBox.Show(
                    "There is no data to print.", "Print", MessageBoxButtons.OK, MessageBoxIcon.Information
                )

                Return
            End If

            ' The index is set back before each preview. A run that ended part-way, for example
            ' through an exception, then cannot start the next print in the middle of the grid.
            _printRowIndex = 0

            pdCleaning.DefaultPageSettings.Landscape = True

            ' Margins are in hundredths of an inch: 0.35 inch on the left and right, and 0.4 inch
            ' on the top and bottom, on a landscape page.
            pdCleaning.DefaultPageSettings.Margins = New Margins(35, 35, 40, 40)

            Using ppd As New PrintPreviewDialog With {.Document = pdCleaning, .WindowState = FormWindowState.Maximized}

                ppd.ShowDialog()

            End Using

        Catch ex As Exception

            MessageBox.Show(
                "Print error:" & Environment.NewLine & ex.Message, "Print", MessageBoxButtons.OK, MessageBoxIcon.Error
            )
        End Try

    End Sub

    ''' <summary>
    ''' Writes the visible grid to a landscape A4 PDF file that the user picks. It uses the same
    ''' grid choice, hidden-column rule and cell formatting as printing. Unlike printing, it also
    ''' skips rows that are hidden in the grid.
    ''' </summary>
    Private Sub btnpdf_Click(sender As Object, e As EventArgs) Handles btnpdf.Click

        Try

            Dim grid As DataGridView
            Dim title As String

            If Guna2DataGridViewRecords.Visible Then
                grid = Guna2DataGridViewRecords
                title = "Cleaning Records"
            Else
                grid = Guna2DataGridView1
                title = "Cleaning Plans"
            End If

            If grid Is Nothing OrElse grid.Rows.Count = 0 Then
                MessageBox.Show(
                    "There is no data to export.", "Export PDF", MessageBoxButtons.OK, MessageBoxIcon.Information
                )
                Return
            End If

            Using dialog As New SaveFileDialog()
                dialog.Filter = "PDF files (*.pdf)|*.pdf"
                ' The suggested name is the title with underscores in place of spaces, followed by
                ' a yyyy-MM-dd_HH-mm timestamp, for example "Cleaning_Records_" plus the time.
                ' Cancelling the dialog returns and no file is created.
                dialog.FileName = title.Replace(" ", "_") & "_" & DateTime.Now.ToString("yyyy-MM-dd_HH-mm") & ".pdf"

                If dialog.ShowDialog() <> DialogResult.OK Then Return

                Dim doc As New Document(PageSize.A4.Rotate(), 25, 25, 25, 25)

                ' FileMode.Create replaces an existing file of the same name. FileShare.None keeps
                ' other programs from opening the file while it is being written.
                Using pdfStream As New FileStream(dialog.FileName, FileMode.Create, FileAccess.Write, FileShare.None)

                    ' The writer has to be attached to the document before Open, or the content
                    ' would not be written to the stream.
                    PdfWriter.GetInstance(doc, pdfStream)
                    doc.Open()

                    Dim titleFont = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD)
                    Dim headerFont = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 8, iTextSharp.text.Font.NORMAL)
                    Dim headerBold = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 8, iTextSharp.text.Font.BOLD)
                    Dim cellFont = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 7, iTextSharp.text.Font.NORMAL)

                    Dim titleParagraph As New Paragraph(title, titleFont) With {.Alignment = Element.ALIGN_CENTER,
                                                                                .SpacingAfter = 8
                                                                               }
                    doc.Add(titleParagraph)

                    Dim exportDate As New Paragraph(
                        "Exported: " & DateTime.Now.ToString("dd.MM.yyyy HH:mm"), headerFont
                    ) With {.SpacingAfter = 10}
                    doc.Add(exportDate)

                    Dim visibleColumns As New List(Of DataGridViewColumn)

                    For Each col As DataGridViewColumn In grid.Columns
                        If col.Visible Then visibleColumns.Add(col)
                    Next

                    ' If no column is visible, the document is closed with only the title and the
                    ' export date, and the success message is not shown.
                    If visibleColumns.Count = 0 Then
                        doc.Close()
                        Return
                    End If

                    ' HeaderRows = 1 makes iTextSharp repeat the first row, the column names, at
                    ' the top of each PDF page.
                    Dim table As New PdfPTable(visibleColumns.Count) With {.WidthPercentage = 100, .HeaderRows = 1}

                    ' SetWidths takes relative values, so the on-screen pixel widths give the
                    ' proportions. Any width below 20 is raised to 20 so that narrow columns stay
                    ' readable.
                    Dim widths(visibleColumns.Count - 1) As Single
                    For i As Integer = 0 To visibleColumns.Count - 1
                        widths(i) = Math.Max(20, visibleColumns(i).Width)
                    Next

                    table.SetWidths(widths)

                    For Each col In visibleColumns

                        Dim cell As New PdfPCell(New Phrase(col.HeaderText.Replace("_", " "), headerBold)) With {
                            .BackgroundColor = New BaseColor(230, 230, 230), .Padding = 5
                        }

                        table.AddCell(cell)

                    Next

                    ' Cells are added row by row, one per visible column. A PdfPTable starts a new
                    ' row after each full set of cells, so the count must match the column count
                    ' given above.
                    For Each row As DataGridViewRow In grid.Rows

                        If row.IsNewRow Then Continue For
                        If Not row.Visible Then Continue For

                        For Each col In visibleColumns

                            Dim value As String = ""
                            Dim cellValue = row.Cells(col.Index).Value

                            If cellValue IsNot Nothing AndAlso cellValue IsNot DBNull.Value Then
                                If TypeOf cellValue Is DateTime Then
                                    value = Convert.ToDateTime(cellValue).ToString("dd.MM.yyyy")
                                Else
                                    value = cellValue.ToString()
                                End If
                            End If

                            Dim cell As New PdfPCell(New Phrase(value, cellFont)) With {.Padding = 4}
                            table.AddCell(cell)

                        Next
                    Next

                    doc.Add(table)
                    ' Closing the document finishes the PDF while the stream is still open. The
                    ' stream is closed when the Using block ends.
                    doc.Close()

                End Using

                ' The success message comes after the file stream is closed, so the file is
                ' complete when its path is shown.
                MessageBox.Show(
                    "PDF exported successfully." & Environment.NewLine & Environment.NewLine & dialog.FileName,
                    "Export PDF", MessageBoxButtons.OK, MessageBoxIcon.Information
                )

            End Using

        Catch ex As Exception

            MessageBox.Show(
                "Error exporting PDF:" & Environment.NewLine & ex.Message, "Export PDF", MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )

        End Try

    End Sub

End Class
