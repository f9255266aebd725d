' Exports the dashboard's sanitary book list to PDF with iTextSharp, and the current value of meni
' picks the layout when the export button is clicked. For "all", ExportModernPdfReport collects
' the visible sqldatabaselist entries into PdfSanitaryBookRow items. It then writes the header,
' summary cards, section title, records table, information box and signatures, in that order, into
' one Document. Each helper appends its own tables or paragraphs to that open document, so they
' must run between Open and Close and in the order the page should read. The "Expired",
' "soonexpired" and "Invalid" values instead build a plain table inside the click handler,
' straight from the list controls' text.
Option Strict On
Option Explicit On

Imports System.Drawing.Printing
Imports System.IO
Imports System.Windows
Imports System.Windows.Forms.ComboBox
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Guna.UI2.WinForms
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json

Partial Public Class DashboardNew
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the export that matches the current meni value. The comparisons use VB's default binary
    ''' string comparison, so the case must match exactly, and any value other than the four handled
    ''' ones does nothing.
    ''' </summary>
    Private Sub Guna2Button3_Click(sender As Object, e As EventArgs) Handles Guna2Button3.Click
        If meni = "all" Then
            ' The Using block disposes the dialog when the branch ends, including on the early
            ' Return paths.
            Using pdfJob As New SaveFileDialog()
                pdfJob.Title = "Save sanitary book report"
                pdfJob.Filter = "PDF document (*.pdf)|*.pdf"
                pdfJob.DefaultExt = "pdf"
                pdfJob.AddExtension = True
                pdfJob.RestoreDirectory = True
                ' The suggested name stamps the current local time down to the minute, so two
                ' exports within the same minute suggest the same name.
                pdfJob.FileName = "Sanitary_Book_Report_" & DateTime.Now.ToString("yyyy-MM-dd_HH-mm") & ".pdf"

                ' Cancelling or closing the dialog leaves without writing anything.
                If pdfJob.ShowDialog() <> DialogResult.OK Then
                    Return
                End If

                ' If the chosen name is blank, the user is warned and no file is created.
                If String.IsNullOrWhiteSpace(pdfJob.FileName) Then
                    MessageBox.Show("PDF location was not selected.",
                                "Export PDF",
                                 MessageBoxButtons.OK,
                                 MessageBoxIcon.Exclamation)
                    Return
                End If

                Try
                    ' Any exception while building the document lands in the Catch below, so the
                    ' success message and the file opening run only after the whole PDF has been
                    ' written and closed.
                    ExportModernPdfReport(pdfJob.FileName)


                    MessageBox.Show("PDF report was successfully created.",
                                "Export completed",
                                 MessageBoxButtons.OK,
                                  MessageBoxIcon.Information)


                    ' UseShellExecute True hands the path to the shell, so the PDF opens in the
                    ' program associated with .pdf; MessageBox.Show blocks first, so this happens
                    ' after the user dismisses the message.
                    Process.Start(New ProcessStartInfo With {
                            .FileName = pdfJob.FileName,
                             .UseShellExecute = True
                            })

                Catch ex As Exception
                    MessageBox.Show("PDF could not be created:" & Environment.NewLine &
                                    ex.Message,
                                    "Export error",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Error)
                End Try
            End Using
        ElseIf meni = "Expired" Then
            ' This branch suggests a fixed file name and sets only a PDF filter, and the chosen
            ' path is written as it is.
            Dim pdfJob As New SaveFileDialog()
            pdfJob.Filter = "PDF files (*.pdf)|*.pdf"
            pdfJob.FileName = "Filtered_List.pdf"
            If pdfJob.ShowDialog() <> DialogResult.OK Then Exit Sub

            Dim filePath As String = pdfJob.FileName

            Try
                ' A4 with 40-point margins on all four sides.
                Dim pdfDoc As New Document(iTextSharp.text.PageSize.A4, 40, 40, 40, 40)
                ' FileMode.Create creates the file, or truncates an existing one at the chosen
                ' path, and the writer streams the document's content into it.
                Dim writer = PdfWriter.GetInstance(pdfDoc, New FileStream(filePath, FileMode.Create))
                ' The document must be open before any Add call.
                pdfDoc.Open()

                Dim titleFont = FontFactory.GetFont("Helvetica-Bold", 16)
                Dim normalFont = FontFactory.GetFont("Helvetica", 10)
                Dim headFont = FontFactory.GetFont("Helvetica-Bold", 12)

                pdfDoc.Add(New Paragraph("Filtered sanitary books", titleFont))
                pdfDoc.Add(Chunk.NEWLINE)

                ' Relative widths 3:2:2:4 split the full width into 11 shares, so the email column
                ' gets 4/11, about 36 percent, and each date column about 18 percent.
                Dim table As New PdfPTable(4) With {.WidthPercentage = 100}
                table.SetWidths(New Single() {3, 2, 2, 4})


                Dim headers As String() = {"Full name", "Start date", "End date", "Email"}
                ' The header cells are added first so they fill the first row, because PdfPTable
                ' places cells left to right and starts a new row after every four cells.
                For Each h In headers
                    Dim cell As New PdfPCell(New Phrase(h, headFont)) With {
                        .BackgroundColor = BaseColor.LightGray,
                        .HorizontalAlignment = Element.ALIGN_CENTER,
                        .Padding = 5
                    }
                    table.AddCell(cell)
                Next


                Dim visibleCount As Integer = 0
                ' OfType skips any child control that is not a sqldatabaselist, and the rows
                ' follow the order of the Controls collection.
                For Each ctrl As sqldatabaselist In database_load.Controls.OfType(Of sqldatabaselist)()
                    ' Only entries currently shown in the list are exported, so whatever hid the
                    ' others decides the content; four cells per entry keep each record on one
                    ' table row.
                    If ctrl.Visible Then
                        table.AddCell(New Phrase(ctrl.fullname.Text, normalFont))
                        table.AddCell(New Phrase(ctrl.startdata.Text, normalFont))
                        table.AddCell(New Phrase(ctrl.enddata.Text, normalFont))
                        table.AddCell(New Phrase(ctrl.email.Text, normalFont))
                        visibleCount += 1
                    End If
                Next

                ' With nothing visible, the header-only table is dropped and a single notice
                ' paragraph is written in its place.
                If visibleCount = 0 Then
                    pdfDoc.Add(New Paragraph("No records to display.", normalFont))
                Else
                    pdfDoc.Add(table)
                End If

                ' Close finalizes the document and ends output to the file; without it the saved
                ' PDF would be incomplete.
                pdfDoc.Close()
                MessageBox.Show("PDF exported successfully!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                MessageBox.Show("Error exporting PDF: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        ElseIf meni = "soonexpired" Then
            ' Produces the same four-column layout, title and suggested file name as the Expired
            ' branch; only the meni value that selects it differs.
            Dim pdfJob As New SaveFileDialog()
            pdfJob.Filter = "PDF files (*.pdf)|*.pdf"
            pdfJob.FileName = "Filtered_List.pdf"
            If pdfJob.ShowDialog() <> DialogResult.OK Then Exit Sub

            Dim filePath As String = pdfJob.FileName

            Try
                Dim pdfDoc As New Document(iTextSharp.text.PageSize.A4, 40, 40, 40, 40)
                Dim writer = PdfWriter.GetInstance(pdfDoc, New FileStream(filePath, FileMode.Create))
                pdfDoc.Open()

                Dim titleFont = FontFactory.GetFont("Helvetica-Bold", 16)
                Dim normalFont = FontFactory.GetFont("Helvetica", 10)
                Dim headFont = FontFactory.GetFont("Helvetica-Bold", 12)

                pdfDoc.Add(New Paragraph("Filtered sanitary books", titleFont))
                pdfDoc.Add(Chunk.NEWLINE)

                Dim table As New PdfPTable(4) With {.WidthPercentage = 100}
                table.SetWidths(New Single() {3, 2, 2, 4})


                Dim headers As String() = {"Full name", "Start date", "End date", "Email"}
                For Each h In headers
                    Dim cell As New PdfPCell(New Phrase(h, headFont)) With {
                        .BackgroundColor = BaseColor.LightGray,
                        .HorizontalAlignment = Element.ALIGN_CENTER,
                        .Padding = 5
                    }
                    table.AddCell(cell)
                Next


                ' Rows are again chosen by Visible, so the list's current filtering alone decides
                ' which records appear.
                Dim visibleCount As Integer = 0
                For Each ctrl As sqldatabaselist In database_load.Controls.OfType(Of sqldatabaselist)()
                    If ctrl.Visible Then
                        table.AddCell(New Phrase(ctrl.fullname.Text, normalFont))
                        table.AddCell(New Phrase(ctrl.startdata.Text, normalFont))
                        table.AddCell(New Phrase(ctrl.enddata.Text, normalFont))
                        table.AddCell(New Phrase(ctrl.email.Text, normalFont))
                        visibleCount += 1
                    End If
                Next

                If visibleCount = 0 Then
                    pdfDoc.Add(New Paragraph("No records to display.", normalFont))
                Else
                    pdfDoc.Add(table)
                End If

                pdfDoc.Close()
                MessageBox.Show("PDF exported successfully!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                MessageBox.Show("Error exporting PDF: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        ElseIf meni = "Invalid" Then
            Dim pdfJob As New SaveFileDialog()
            pdfJob.Filter = "PDF files (*.pdf)|*.pdf"
            ' The suggested name carries a minute-level timestamp, as in the "all" export.
            pdfJob.FileName = "Invalid_Sanitary_Books_" & DateTime.Now.ToString("yyyy-MM-dd_HH-mm") & ".pdf"
            If pdfJob.ShowDialog() <> DialogResult.OK Then Exit Sub

            Dim filePath As String = pdfJob.FileName

            Try
                Dim pdfDoc As New Document(iTextSharp.text.PageSize.A4, 40, 40, 40, 40)
                Dim writer = PdfWriter.GetInstance(pdfDoc, New FileStream(filePath, FileMode.Create))
                pdfDoc.Open()

                Dim titleFont = FontFactory.GetFont("Helvetica-Bold", 16)
                Dim normalFont = FontFactory.GetFont("Helvetica", 10)
                Dim headFont = FontFactory.GetFont("Helvetica-Bold", 12)

                pdfDoc.Add(New Paragraph("Invalid sanitary books", titleFont))
                pdfDoc.Add(Chunk.NEWLINE)

                ' Five columns with relative widths 3:2:2:2:4, 13 shares in all, so the email
                ' column takes about 31 percent of the width.
                Dim table As New PdfPTable(5) With {
                .WidthPercentage = 100
            }
                table.SetWidths(New Single() {3, 2, 2, 2, 4})

                Dim headers As String() = {"Full name", "Start date", "End date", "Status", "Email"}
                For Each h In headers
                    Dim cell As New PdfPCell(New Phrase(h, headFont)) With {
                    .BackgroundColor = BaseColor.LightGray,
                    .HorizontalAlignment = Element.ALIGN_CENTER,
                    .Padding = 5
                }
                    table.AddCell(cell)
                Next

                Dim positiveCount As Integer = 0

                ' Unlike the two branches above, rows are chosen by the control's status value and
                ' not by Visible, so entries hidden in the list are included when their status
                ' matches.
                For Each ctrl As sqldatabaselist In database_load.Controls.OfType(Of sqldatabaselist)()
                    ' The IsNot Nothing check comes first because AndAlso short-circuits, which
                    ' keeps Equals from being called on a null status. The match ignores case, so
                    ' "invalid" and "INVALID" both qualify.
                    If ctrl.status IsNot Nothing AndAlso ctrl.status.Equals("Invalid", StringComparison.OrdinalIgnoreCase) Then
                        table.AddCell(New Phrase(ctrl.fullname.Text, normalFont))
                        table.AddCell(New Phrase(ctrl.startdata.Text, normalFont))
                        table.AddCell(New Phrase(ctrl.enddata.Text, normalFont))
                        table.AddCell(New Phrase("Positive", normalFont))
                        table.AddCell(New Phrase(ctrl.email.Text, normalFont))
                        positiveCount += 1
                    End If
                Next

                ' With no match, only a notice paragraph follows the title; otherwise a count line
                ' follows the table.
                If positiveCount = 0 Then
                    pdfDoc.Add(New Paragraph("No invalid sanitary books found.", normalFont))
                Else
                    pdfDoc.Add(table)
                    pdfDoc.Add(Chunk.NEWLINE)
                    pdfDoc.Add(New Paragraph("Total positive results: " & positiveCount.ToString(), normalFont))
                End If

                pdfDoc.Close()
                MessageBox.Show("Invalid sanitary books exported successfully.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Opens the saved file through the shell once the document is closed and the
                ' success message has been dismissed.
                Process.Start(New ProcessStartInfo With {
      .FileName = filePath,
      .UseShellExecute = True
  })

            Catch ex As Exception
                MessageBox.Show("Error exporting PDF: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The styled report of the rows the list currently shows, in their order: header, summary
    ''' cards, records table, information box and signatures, on pages drawn by ModernPdfPageEvent.
    ''' </summary>
    Private Sub ExportModernPdfReport(path As String)
        ' Each visible list entry becomes one PdfSanitaryBookRow, so rows.Count drives the total
        ' card, the section count and the table's row numbers alike.
        Dim rows As New List(Of PdfSanitaryBookRow)
        For Each ctrl As sqldatabaselist In database_load.Controls.OfType(Of sqldatabaselist)().Where(Function(item) item.Visible)
            ' Both outputs start empty and are passed to ResolveStatus together with the end date
            ' text and the control's status; whatever they hold afterwards becomes the row's
            ' StatusKey and StatusText.
            Dim statusKey As String = ""
            Dim statusText As String = ""
            ResolveStatus(ctrl.enddata.Text, ctrl.status, statusKey, statusText)
            rows.Add(New PdfSanitaryBookRow With {.FullName = ctrl.fullname.Text, .StartDate = ctrl.startdata.Text, .EndDate = ctrl.enddata.Text,
                                                  .Email = ctrl.email.Text, .StatusKey = statusKey, .StatusText = statusText})
        Next

        ' A blank or whitespace-only CompanyName setting falls back to a fixed name, which then
        ' appears in the header and is passed to the page event.
        Dim organizationName As String = If(String.IsNullOrWhiteSpace(My.Settings.CompanyName), "Sanitary Book Manager", My.Settings.CompanyName)
        ' The bottom margin leaves room for the footer the page event draws.
        Dim document As New Document(iTextSharp.text.PageSize.A4, 36, 36, 36, 50)
        ' FileMode.Create replaces any existing file at the path.
        Dim writer As PdfWriter = PdfWriter.GetInstance(document, New FileStream(path, FileMode.Create))
        ' The page event is attached before Open so its per-page drawing also covers the first
        ' page. It receives the organization name, a 7.5-point regular muted font, the border
        ' color and the page background color.
        writer.PageEvent = New ModernPdfPageEvent(organizationName, PdfFont(7.5F, False, PdfMuted), PdfBorder, PdfPageBackground)
        document.Open()

        ' The report ID is "SBR-" followed by the current local time as yyyyMMdd-HHmm; the logo
        ' path comes from settings and may be empty.
        AddModernHeader(document, organizationName, "SBR-" & DateTime.Now.ToString("yyyyMMdd-HHmm"), My.Settings.CompanyLogoPath)
        ' These calls run in the order their content appears on the page, since each one appends
        ' to the end of the document flow.
        AddSummaryCards(document, rows)
        AddRecordsSectionHeader(document, rows.Count)
        AddSanitaryBookTable(document, rows)
        AddInformationBox(document)
        AddSignatureSection(document)

        ' Close writes the final pages; an exception anywhere above propagates to the click
        ' handler's Catch.
        document.Close()
    End Sub

    Private Sub AddModernHeader(document As Document, organizationName As String, reportId As String, logoPath As String)

        ' Two columns weighted 1.15:8.85 give the logo about 11.5 percent of the width and the
        ' text block the rest.
        Dim headerTable As New PdfPTable(2)
        headerTable.WidthPercentage = 100
        headerTable.SetWidths(New Single() {1.15F, 8.85F})
        headerTable.SpacingAfter = 8.0F

        ' The logo is used only when a path is set and the file exists; otherwise the "SB" badge
        ' below is drawn, so the header always gets its two cells.
        If Not String.IsNullOrWhiteSpace(logoPath) AndAlso IO.File.Exists(logoPath) Then
            Dim logoImage As Image = Image.GetInstance(logoPath)
            ' ScaleToFit keeps the image's aspect ratio while fitting it inside 72 by 46 points,
            ' and passing False to the cell keeps that size instead of fitting the image to the
            ' cell.
            logoImage.ScaleToFit(72.0F, 46.0F)

            Dim logoCell As New PdfPCell(logoImage, False)
            logoCell.BackgroundColor = PdfWhite
            logoCell.Border = Rectangle.NO_BORDER
            logoCell.FixedHeight = 60.0F
            logoCell.Padding = 8.0F
            logoCell.HorizontalAlignment = Element.ALIGN_CENTER
            logoCell.VerticalAlignment = Element.ALIGN_MIDDLE
            headerTable.AddCell(logoCell)
        Else
            ' The fallback badge is white bold 21-point text on the primary color, with the same
            ' height, padding and alignment as the image cell.
            Dim logoCell As New PdfPCell(New Phrase("SB", PdfFont(21, True, PdfWhite)))
            logoCell.BackgroundColor = PdfPrimary
            logoCell.Border = Rectangle.NO_BORDER
            logoCell.FixedHeight = 60.0F
            logoCell.Padding = 8.0F
            logoCell.HorizontalAlignment = Element.ALIGN_CENTER
            logoCell.VerticalAlignment = Element.ALIGN_MIDDLE
            headerTable.AddCell(logoCell)
        End If

        ' One cell holds four stacked paragraphs. AddElement puts the cell in composite mode,
        ' where each paragraph's own font, spacing and alignment control the layout.
        Dim orgCell As New PdfPCell()
        orgCell.Border = Rectangle.NO_BORDER
        orgCell.BackgroundColor = PdfWhite
        orgCell.PaddingLeft = 16.0F
        orgCell.PaddingRight = 12.0F
        orgCell.PaddingTop = 6.0F
        orgCell.PaddingBottom = 6.0F
        orgCell.VerticalAlignment = Element.ALIGN_MIDDLE

        ' The name is uppercased with the invariant culture, so the result does not depend on the
        ' machine's locale.
        Dim organizationParagraph As New Paragraph(organizationName.ToUpperInvariant(), PdfFont(8.5F, True, PdfPrimary))
        organizationParagraph.SpacingAfter = 2.0F

        Dim titleParagraph As New Paragraph("Sanitary Book Register", PdfFont(20, True, PdfDark))
        titleParagraph.SpacingAfter = 3.0F

        Dim descriptionParagraph As New Paragraph("Complete overview of sanitary book records and expiration status.", PdfFont(9, False, PdfMuted))
        descriptionParagraph.SpacingAfter = 3.0F

        ' The generated time uses dd.MM.yyyy HH:mm. It and the report ID come from separate
        ' DateTime.Now reads, so they can differ if the minute changes between the two calls.
        Dim metadataText As String = "Report ID: " & reportId & "    |    Generated: " & DateTime.Now.ToString("dd.MM.yyyy HH:mm")
        Dim metadataParagraph As New Paragraph(metadataText, PdfFont(8, False, PdfMuted))

        orgCell.AddElement(organizationParagraph)
        orgCell.AddElement(titleParagraph)
        orgCell.AddElement(descriptionParagraph)
        orgCell.AddElement(metadataParagraph)

        headerTable.AddCell(orgCell)
        document.Add(headerTable)

        ' A one-cell table with a fixed 3-point height and the primary background draws a
        ' full-width colored rule under the header, followed by 16 points of space.
        Dim accentTable As New PdfPTable(1)
        accentTable.WidthPercentage = 100
        accentTable.SpacingAfter = 16.0F

        Dim accentCell As New PdfPCell()
        accentCell.BackgroundColor = PdfPrimary
        accentCell.Border = Rectangle.NO_BORDER
        accentCell.FixedHeight = 3.0F

        accentTable.AddCell(accentCell)
        document.Add(accentTable)

    End Sub

    Private Sub AddSummaryCards(document As Document, rows As List(Of PdfSanitaryBookRow))

        ' Status keys are counted case-insensitively, and rows whose key is none of Valid,
        ' Expiring or Expired count only toward the total. For example, the keys Valid, Valid,
        ' Expired, Expiring and an empty key give 5 total, 2 valid, 1 expiring and 1 expired.
        Dim totalRecords As Integer = rows.Count
        Dim validRecords As Integer = rows.Where(Function(row) String.Equals(row.StatusKey, "Valid", StringComparison.OrdinalIgnoreCase)).Count()
        Dim expiringRecords As Integer = rows.Where(Function(row) String.Equals(row.StatusKey, "Expiring", StringComparison.OrdinalIgnoreCase)).Count()
        Dim expiredRecords As Integer = rows.Where(Function(row) String.Equals(row.StatusKey, "Expired", StringComparison.OrdinalIgnoreCase)).Count()

        Dim cardsTable As New PdfPTable(7)
        cardsTable.WidthPercentage = 100
        ' Four card columns of weight 1 and three spacer columns of 0.08 add up to 4.24, so each
        ' card gets about 23.6 percent of the width and each gap about 1.9 percent.
        cardsTable.SetWidths(New Single() {1.0F, 0.08F, 1.0F, 0.08F, 1.0F, 0.08F, 1.0F})
        cardsTable.SpacingAfter = 18.0F

        cardsTable.AddCell(CreateSummaryCard(totalRecords.ToString(), "TOTAL RECORDS", PdfLightBlue, PdfPrimary))
        ' Spacers take the page background color, so the gaps read as empty space between separate
        ' cards.
        cardsTable.AddCell(CreateSpacerCell())
        cardsTable.AddCell(CreateSummaryCard(validRecords.ToString(), "VALID", PdfLightGreen, PdfGreen))
        cardsTable.AddCell(CreateSpacerCell())
        ' The label text is fixed; the number shown is simply the count of rows whose StatusKey is
        ' Expiring.
        cardsTable.AddCell(CreateSummaryCard(expiringRecords.ToString(), "EXPIRING IN 30 DAYS", PdfLightOrange, PdfOrange))
        cardsTable.AddCell(CreateSpacerCell())
        cardsTable.AddCell(CreateSummaryCard(expiredRecords.ToString(), "EXPIRED", PdfLightRed, PdfRed))

        document.Add(cardsTable)

    End Sub

    ''' <summary>
    ''' Builds one borderless colored card with the value large and bold in valueColor above a small
    ''' muted label, both centered. The caller supplies both colors so each status keeps its own
    ''' scheme.
    ''' </summary>
    Private Function CreateSummaryCard(value As String, label As String, backgroundColor As BaseColor, valueColor As BaseColor) As PdfPCell

        Dim card As New PdfPCell()
        card.BackgroundColor = backgroundColor
        card.Border = Rectangle.NO_BORDER
        card.PaddingTop = 11.0F
        card.PaddingBottom = 10.0F
        card.PaddingLeft = 8.0F
        card.PaddingRight = 8.0F
        card.VerticalAlignment = Element.ALIGN_MIDDLE

        Dim valueParagraph As New Paragraph(value, PdfFont(19, True, valueColor))
        valueParagraph.Alignment = Element.ALIGN_CENTER
        valueParagraph.SpacingAfter = 2.0F

        Dim labelParagraph As New Paragraph(label, PdfFont(7.5F, True, PdfMuted))
        labelParagraph.Alignment = Element.ALIGN_CENTER

        card.AddElement(valueParagraph)
        card.AddElement(labelParagraph)

        Return card

    End Function

    ''' <summary>
    ''' An empty borderless cell. Having no content, it takes its height from the tallest card in
    ''' the row.
    ''' </summary>
    Private Function CreateSpacerCell() As PdfPCell

        Dim spacerCell As New PdfPCell()
        spacerCell.Border = Rectangle.NO_BORDER
        spacerCell.BackgroundColor = PdfPageBackground
        Return spacerCell

    End Function

    ''' <summary>
    ''' Weights 8.6:1.4 put the title in the left 86 percent and the count badge in the right 14
    ''' percent. recordCount is the number of visible rows, so it matches the table and the total
    ''' card.
    ''' </summary>
    Private Sub AddRecordsSectionHeader(document As Document, recordCount As Integer)

        Dim sectionTable As New PdfPTable(2)
        sectionTable.WidthPercentage = 100
        sectionTable.SetWidths(New Single() {8.6F, 1.4F})
        sectionTable.SpacingAfter = 8.0F

        Dim titleCell As New PdfPCell(New Phrase("SANITARY BOOK RECORDS", PdfFont(10, True, PdfDark)))
        titleCell.Border = Rectangle.NO_BORDER
        titleCell.PaddingTop = 5.0F
        titleCell.PaddingBottom = 5.0F
        titleCell.VerticalAlignment = Element.ALIGN_MIDDLE
        sectionTable.AddCell(titleCell)

        ' The count is written as "N records" even when N is 1 or 0.
        Dim countCell As New PdfPCell(New Phrase(recordCount.ToString() & " records", PdfFont(8, True, PdfPrimary)))
        countCell.Border = Rectangle.NO_BORDER
        countCell.BackgroundColor = PdfLightBlue
        countCell.Padding = 6.0F
        countCell.HorizontalAlignment = Element.ALIGN_CENTER
        countCell.VerticalAlignment = Element.ALIGN_MIDDLE
        sectionTable.AddCell(countCell)

        document.Add(sectionTable)

    End Sub

    Private Sub AddSanitaryBookTable(document As Document, rows As List(Of PdfSanitaryBookRow))

        ' Six columns whose weights add up to 9.8; the email column, at 2.9, gets about 30 percent
        ' of the width.
        Dim tableData As New PdfPTable(6)
        tableData.WidthPercentage = 100
        ' HeaderRows = 1 makes the first row a header that iTextSharp repeats at the top of each
        ' page the table spans, so the header cells must be added before any data cell.
        tableData.HeaderRows = 1
        ' SplitLate False with SplitRows True lets a row that does not fit be split on the current
        ' page instead of first moving to the next one.
        tableData.SplitLate = False
        tableData.SplitRows = True
        tableData.SpacingAfter = 12.0F
        tableData.SetWidths(New Single() {0.55F, 2.3F, 1.35F, 1.35F, 2.9F, 1.35F})

        AddTableHeaderCell(tableData, "#", Element.ALIGN_CENTER)
        AddTableHeaderCell(tableData, "FULL NAME", Element.ALIGN_LEFT)
        AddTableHeaderCell(tableData, "START DATE", Element.ALIGN_CENTER)
        AddTableHeaderCell(tableData, "END DATE", Element.ALIGN_CENTER)
        AddTableHeaderCell(tableData, "EMAIL ADDRESS", Element.ALIGN_LEFT)
        AddTableHeaderCell(tableData, "STATUS", Element.ALIGN_CENTER)

        ' An empty list still produces the header row plus one merged cell spanning all six
        ' columns, so the section never ends with a bare header.
        If rows.Count = 0 Then
            Dim emptyCell As New PdfPCell(New Phrase("No sanitary book records are currently displayed.", PdfFont(10, False, PdfMuted)))
            emptyCell.Colspan = 6
            emptyCell.MinimumHeight = 54.0F
            emptyCell.BackgroundColor = PdfWhite
            emptyCell.Border = Rectangle.BOX
            emptyCell.BorderColor = PdfBorder
            emptyCell.HorizontalAlignment = Element.ALIGN_CENTER
            emptyCell.VerticalAlignment = Element.ALIGN_MIDDLE
            emptyCell.Padding = 16.0F
            tableData.AddCell(emptyCell)
        Else
            For rowIndex As Integer = 0 To rows.Count - 1
                Dim currentRecord As PdfSanitaryBookRow = rows(rowIndex)
                ' Even indexes get white and odd ones the page background, so the first record is
                ' white. The # column shows rowIndex + 1, numbering from 1 to N.
                Dim rowBackground As BaseColor = If(rowIndex Mod 2 = 0, PdfWhite, PdfPageBackground)

                AddTableDataCell(tableData, (rowIndex + 1).ToString(), rowBackground, Element.ALIGN_CENTER, False, 8.5F)
                AddTableDataCell(tableData, currentRecord.FullName, rowBackground, Element.ALIGN_LEFT, True, 9.0F)
                AddTableDataCell(tableData, currentRecord.StartDate, rowBackground, Element.ALIGN_CENTER, False, 8.5F)
                AddTableDataCell(tableData, currentRecord.EndDate, rowBackground, Element.ALIGN_CENTER, False, 8.5F)
                AddTableDataCell(tableData, currentRecord.Email, rowBackground, Element.ALIGN_LEFT, False, 8.5F)
                ' The status cell is built by AddStatusCell from both the key and the display
                ' text, not through AddTableDataCell.
                AddStatusCell(tableData, currentRecord.StatusKey, currentRecord.StatusText)
            Next
        End If

        document.Add(tableData)

    End Sub

    ''' <summary>
    ''' Header cells use white bold 8-point text on the dark color with no border. The alignment is
    ''' passed in so that text columns align left and short columns are centered.
    ''' </summary>
    Private Sub AddTableHeaderCell(table As PdfPTable, text As String, alignment As Integer)

        Dim headerCell As New PdfPCell(New Phrase(text, PdfFont(8, True, PdfWhite)))
        headerCell.BackgroundColor = PdfDark
        headerCell.Border = Rectangle.NO_BORDER
        headerCell.PaddingTop = 9.0F
        headerCell.PaddingBottom = 9.0F
        headerCell.PaddingLeft = 8.0F
        headerCell.PaddingRight = 8.0F
        headerCell.HorizontalAlignment = alignment
        headerCell.VerticalAlignment = Element.ALIGN_MIDDLE
        table.AddCell(headerCell)

    End Sub

    ''' <summary>
    ''' Every data cell passes its text through SafePdfText before building the phrase and uses the
    ''' dark text color at the given size and weight. It draws only a 0.6-point bottom border in the
    ''' border color, so rows are separated by thin lines.
    ''' </summary>
    Private Sub AddTableDataCell(table As PdfPTable, text As String, backgroundColor As BaseColor, alignment As Integer, bold As Boolean, fontSize As Single)

        Dim dataCell As New PdfPCell(New Phrase(SafePdfText(text), PdfFont(fontSize, bold, PdfDark)))
        dataCell.BackgroundColor = backgroundColor
        dataCell.Border = Rectangle.BOTTOM_BORDER
        dataCell.BorderColor = PdfBorder
        dataCell.BorderWidthBottom = 0.6F
        dataCell.PaddingTop = 8.0F
        dataCell.PaddingBottom = 8.0F
        dataCell.PaddingLeft = 8.0F
        dataCell.PaddingRight = 8.0F
        ' A minimum height of 31 points keeps rows even when the text is short; longer text still
        ' makes the row taller.
        dataCell.MinimumHeight = 31.0F
        dataCell.HorizontalAlignment = alignment
        dataCell.VerticalAlignment = Element.ALIGN_MIDDLE
        table.AddCell(dataCell)

    End Sub

End Class
