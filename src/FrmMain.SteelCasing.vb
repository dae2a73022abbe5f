' Works out and prints the service life of a jack-and-bore steel casing pipe from a galvanized
' steel estimate, and handles the cover-type inputs on the same form. Picking a diameter in
' PipeSizeCB, or typing a thickness into MtTextBox and pressing Enter, sets AnalysisCasing. Its
' setter divides the casing thickness by a pitting rate built from AnalysisGage and
' AnalysisServiceLife, then passes the result through AnalysisResult into EslTextBox.
' Print_Document applies Set_Page's settings and renders PrintDocument2's one page through a
' preview controller, then sends the captured page images to the chosen printer. The cover-type
' handlers redraw a layered sketch with CoverPicture and set hasChanged on each input change.
Option Strict On
Option Explicit On

Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Form Level Variables"


#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Maps a diameter caption, matched exactly as text, to a casing wall thickness in inches. The
    ''' thickness rises in steps with diameter, so "42 Inches" gives 0.5 and "96 Inches" gives
    ''' 0.875. Any caption not listed, empty text included, gives 0, so the casing service life then
    ''' comes out as 0.
    ''' </summary>
    Private Function returnCasing(ByVal Diameter As String) As Single

        Select Case Diameter
            Case "18 Inches"
                returnCasing = 0.25
            Case "24 Inches"
                returnCasing = 0.312
            Case "30 Inches", "36 Inches"
                returnCasing = 0.375
            Case "42 Inches"
                returnCasing = 0.5
            Case "48 Inches", "54 Inches", "60 Inches", "66 Inches"
                returnCasing = 0.625
            Case "72 Inches", "78 Inches", "84 Inches", "90 Inches"
                returnCasing = 0.75
            Case "96 Inches", "102 Inches"
                returnCasing = 0.875
            Case "108 Inches", "114 Inches", "120 Inches"
                returnCasing = 1
            Case Else
                returnCasing = 0
        End Select

    End Function

#End Region

#Region "Private Methods"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The report has no settings of its own; all layout comes from Set_Page and
        ' PrintDocument2_PrintPage.
        Print_SteelCasing()

    End Sub

    Private Sub Print_SteelCasing()
        Print_Document(PrintDocument2)
    End Sub

    ''' <summary>
    ''' Prints a report on the printer chosen in PrintDialog1. Cancel prints nothing.
    ''' </summary>
    Private Sub Print_Document(ByVal Document As PrintDocument)
        ' Page settings go on before the dialog opens, so the paper and margins the preview pass
        ' renders are Set_Page's, not whatever the document held before.
        Set_Page(Document)
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            Document.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's printer drawing puts text away from the lines and boxes, while its preview
            ' draws the page right: the pages are drawn as Print Preview draws them, then printed
            ' as images. Its own controller also keeps a previous preview's from taking the job.
            Dim Preview As New PreviewPrintController
            ' With this controller, Print() runs the PrintPage handler but keeps each page as an
            ' image instead of sending it to a device.
            Document.PrintController = Preview
            Document.Print()
            ' The page images are read only after Print() returns, when every page has been
            ' rendered.
            Dim Pages() As PreviewPageInfo = Preview.GetPreviewPageInfo()
            ' Page is captured by the lambda below, so it counts across PrintPage calls and is not
            ' reset per page.
            Dim Page As Integer = 0
            Dim Printer As New PrintDocument
            Printer.PrinterSettings = PrintDialog1.PrinterSettings
            ' Copying the document's page settings keeps the paper size and orientation of the
            ' real job the same as those used to render the images.
            Printer.DefaultPageSettings = Document.DefaultPageSettings
            AddHandler Printer.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                              ' The image is stretched over PageBounds, the whole
                                              ' sheet, because the margins are already drawn into
                                              ' the rendered image.
                                              e.Graphics.DrawImage(Pages(Page).Image, e.PageBounds)
                                              Page += 1
                                              ' With one rendered page, Page becomes 1 after the
                                              ' first call, so 1 < 1 is False and the job ends
                                              ' after that page.
                                              e.HasMorePages = Page < Pages.Length
                                          End Sub
            Printer.Print()
        End If
    End Sub

    ''' <summary>
    ''' Gives a report, printed or previewed, the saved page settings with its margins forced.
    ''' </summary>
    Friend Sub Set_Page(ByVal Document As PrintDocument)
        ' The margins are set after this assignment because it replaces the page settings, and
        ' margins set beforehand would be lost.
        Document.DefaultPageSettings = My.Settings.Page
        ' Margin values are in hundredths of an inch, so 100 is a one-inch left margin.
        Document.DefaultPageSettings.Margins.Top = 50
        ' Top, bottom and right come out at half an inch each.
        Document.DefaultPageSettings.Margins.Bottom = 50
        Document.DefaultPageSettings.Margins.Left = 100
        Document.DefaultPageSettings.Margins.Right = 50
    End Sub

    ''' <summary>
    ''' Switches back from the steel casing panel to the estimator view, and moves the menu check
    ''' marks to match.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        gb_CSLE.Enabled = True
        p_SteelCasing.Visible = False
        CulvertServiceLifeEstimatorToolStripMenuItem.Checked = True
        SteelCasingPipeToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' The gage number is stored as a Single. Callers round it with CInt, which rounds halves to
    ''' the even integer, before passing it to returnGageThickness.
    ''' </summary>
    Private Property AnalysisGage() As Single
        Get
            Return _AnalysisGage
        End Get
        Set(ByVal value As Single)

            _AnalysisGage = value

        End Set
    End Property

    ''' <summary>
    ''' The galvanized steel service life. Every formula here subtracts 10 years from it before use.
    ''' </summary>
    Private Property AnalysisServiceLife() As Single
        Get
            Return _AnalysisServiceLife
        End Get
        Set(ByVal value As Single)
            _AnalysisServiceLife = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the casing thickness recomputes the result at once. AnalysisGage and
    ''' AnalysisServiceLife must therefore be set first, because changing them later does not
    ''' recompute AnalysisResult.
    ''' </summary>
    Private Property AnalysisCasing() As Single
        Get
            Return _AnalysisCasing
        End Get
        Set(ByVal value As Single)
            _AnalysisCasing = value
            ' Writes the thickness back to MtTextBox, so a diameter pick also fills the manual
            ' thickness box with the same value.
            MtTextBox.Text = CStr(value)
            ' Casing service life = casing thickness / (gage thickness / (service life - 10)). For
            ' example, if returnGageThickness gave 0.064 and the service life were 50, the pitting
            ' rate is 0.064 / 40 = 0.0016 in/yr, and a 0.5 inch casing gives 0.5 / 0.0016 = 312.5
            ' years. A service life of exactly 10 makes the inner divisor zero, and Single
            ' division then yields infinity or NaN rather than raising an error.
            AnalysisResult = value / (returnGageThickness(CInt(AnalysisGage)) / (AnalysisServiceLife - 10))
        End Set
    End Property

    Private Property AnalysisResult() As Single
        Get
            Return _AnalysisResult
        End Get
        Set(ByVal value As Single)
            _AnalysisResult = value
            ' Only negative results are shown as "0". Zero and positive values are shown with one
            ' decimal place under the current culture, so 312.5 shows as "312.5".
            If Not value < 0 Then
                ' The "n1" format adds group separators, so 1234.56 shows as "1,234.6" in a
                ' culture that uses commas.
                EslTextBox.Text = Format$(value, "n1")
            Else
                EslTextBox.Text = "0"
            End If
        End Set
    End Property

    Private Sub PipeSizeCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PipeSizeCB.SelectedIndexChanged
        ' The combo box caption must match one of returnCasing's strings exactly, otherwise the
        ' casing becomes 0.
        AnalysisCasing = returnCasing(PipeSizeCB.Text)
    End Sub

    ''' <summary>
    ''' Nothing is computed while typing; the value is applied only on Enter, and only if the text
    ''' parses as a number.
    ''' </summary>
    Private Sub MtTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MtTextBox.KeyPress

        'Make sure the user hit enter
        'And that the textbox holds a number
        If (e.KeyChar = ControlChars.Cr And IsNumeric(MtTextBox.Text)) Then

            'Calculate the TM.
            CalculateData()
        End If
    End Sub

    ''' <summary>
    ''' The conversion relies on MtTextBox_KeyPress having checked IsNumeric first. The setter then
    ''' writes the converted value back into the same box.
    ''' </summary>
    Private Sub CalculateData()

        'Most of the work is done inside the property procedures
        'of this form. The following
        'code simply stores the data from the form into them.

        AnalysisCasing = CSng(MtTextBox.Text)

    End Sub

    ''' <summary>
    ''' Draws the whole report on one page; HasMorePages is never set, so it keeps its False
    ''' default. Coordinates are in hundredths of an inch, so with Set_Page's margins on a letter
    ''' page leftMargin is 100 and topMargin is 50.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim rightMargin As Single = e.MarginBounds.Right
        Dim topMargin As Single = e.MarginBounds.Top
        Dim bottomMargin As Single = e.MarginBounds.Bottom
        Dim pageWidth As Single = e.MarginBounds.Width
        Dim pageHeight As Single = e.MarginBounds.Height

        ' Two running positions are used: yPos for the centred title block, and yHeader for
        ' everything from the date line down.
        Dim yPos As Single = topMargin + 20
        Dim yHeader As Single = 0

        Dim FontDocumentTitle As New Font("Arial", 20, FontStyle.Bold)
        Dim FontInstructions As New Font("Arial", 14, FontStyle.Italic)
        Dim FontReportTitle As New Font("Arial", 30, FontStyle.Bold)
        Dim FontRegular As New Font("Arial", 12, FontStyle.Regular)
        Dim FontTiny As New Font("Arial", 6, FontStyle.Regular)
        Dim FontSubHeading As New Font("Arial", 12, FontStyle.Underline)
        Dim FontComment As New Font("Arial", 9, FontStyle.Regular)
        Dim FontItem As New Font("Arial", 12, FontStyle.Bold)
        Dim FontResult As New Font("Arial", 12, FontStyle.Regular)

        Dim IndentSpacing As Single = 350.0!

        Dim text As String = Nothing
        Dim headersPrinted As Boolean = False

        Dim sfCentered As New StringFormat
        sfCentered.Alignment = StringAlignment.Center
        sfCentered.LineAlignment = StringAlignment.Center

        Dim sfHeader As New StringFormat
        sfHeader.Alignment = StringAlignment.Far
        sfHeader.LineAlignment = StringAlignment.Far

        Dim sfTL As New StringFormat
        sfTL.Alignment = StringAlignment.Near
        sfTL.LineAlignment = StringAlignment.Near

#Region "Print Heading"

        ' PRINT THE HEADING
        text = "Northwind Regional"
        ' Each title box starts 130 units right of the margin. Since the logo spans leftMargin -
        ' 25 to leftMargin + 95 (x 75 to 195 with a 100 margin), the centred text stays clear of
        ' it.
        e.Graphics.DrawString(text, FontDocumentTitle, Brushes.Black, New RectangleF(leftMargin + 130, yPos, pageWidth - 125, FontDocumentTitle.Height), sfCentered)
        yPos = yPos + FontDocumentTitle.Height

        text = "Roads Authority"
        e.Graphics.DrawString(text, FontDocumentTitle, Brushes.Black, New RectangleF(leftMargin + 130, yPos, pageWidth - 125, FontDocumentTitle.Height), sfCentered)
        yPos = yPos + FontDocumentTitle.Height + 25

        text = "Service Life of Jack & Bore Steel Casing"
        ' This title is longer, so its box starts further left (+85) and is wider than the other
        ' title lines.
        e.Graphics.DrawString(text, FontDocumentTitle, Brushes.Black, New RectangleF(leftMargin + 85, yPos, pageWidth - 75, FontDocumentTitle.Height), sfCentered)
        yPos = yPos + FontDocumentTitle.Height + 5

        text = "Version " & Application.ProductVersion
        e.Graphics.DrawString(text, FontDocumentTitle, Brushes.Black, New RectangleF(leftMargin + 130, yPos, pageWidth - 125, FontDocumentTitle.Height), sfCentered)
        yPos = yPos + FontDocumentTitle.Height + 5

        ' HORIZONTAL LINE
        e.Graphics.DrawLine(Pens.Black, leftMargin - 25, topMargin + 170, rightMargin, topMargin + 170)

        ' PRINT THE DATE
        yHeader = yPos + 5
        Dim Logo As Image = My.Resources.PELTELIN_Logo_color_new
        ' The logo is squeezed into a fixed 120 by 55 box whatever its own size, at the same left
        ' offset as the rule.
        e.Graphics.DrawImage(Logo, leftMargin - 25, topMargin + 40, 120, 55)
        ' The image is released right after drawing, because a new one is taken from the resources
        ' each time a page is printed.
        Logo.Dispose()

        text = "Date"
        ' The date label and value are placed from the right margin (175 and 100 units in), not
        ' from the left.
        e.Graphics.DrawString(text, FontRegular, Brushes.Black, rightMargin - 175, yHeader)
        e.Graphics.DrawString(Format$(My.Settings.ReportDate, "MMM dd, yyyy"), FontRegular, Brushes.Black, rightMargin - 100, yHeader)

#End Region

#Region "Print Header Info"

        ' Each project field below takes one row, and only when its saved setting is not empty. A
        ' blank field leaves no gap, and the next row moves up.
        yHeader = yHeader + FontRegular.Height + 15
        If My.Settings.ProjectName <> "" Then
            text = "Project Name:"
            ' Labels sit at the margin and values at IndentSpacing (350 units, 3.5 inches) to the
            ' right of it, forming two columns.
            e.Graphics.DrawString(text, FontRegular, Brushes.Black, leftMargin, yHeader)
            e.Graphics.DrawString(My.Settings.ProjectName, FontRegular, Brushes.Black, leftMargin + IndentSpacing, yHeader)
            yHeader = yHeader + FontRegular.Height
            headersPrinted = True
        End If

        If My.Settings.FMNumber <> "" Then
            text = "FM #:"
            e.Graphics.DrawString(text, FontRegular, Brushes.Black, leftMargin, yHeader)
            e.Graphics.DrawString(My.Settings.FMNumber, FontRegular, Brushes.Black, leftMargin + IndentSpacing, yHeader)
            yHeader = yHeader + FontRegular.Height
            headersPrinted = True
        End If

        If My.Settings.SectionNumber <> "" Then
            text = "Section Number:"
            e.Graphics.DrawString(text, FontRegular, Brushes.Black, leftMargin, yHeader)
            e.Graphics.DrawString(My.Settings.SectionNumber, FontRegular, Brushes.Black, leftMargin + IndentSpacing, yHeader)
            yHeader = yHeader + FontRegular.Height
            headersPrinted = True
        End If

        If My.Settings.StructureNumber <> "" Then
            text = "Structure Number:"
            e.Graphics.DrawString(text, FontRegular, Brushes.Black, leftMargin, yHeader)
            e.Graphics.DrawString(My.Settings.StructureNumber, FontRegular, Brushes.Black, leftMargin + IndentSpacing, yHeader)
            yHeader = yHeader + FontRegular.Height
            headersPrinted = True
        End If

        If My.Settings.Station <> "" Then
            text = "Structure Station:"
            e.Graphics.DrawString(text, FontRegular, Brushes.Black, leftMargin, yHeader)
            e.Graphics.DrawString(My.Settings.Station, FontRegular, Brushes.Black, leftMargin + IndentSpacing, yHeader)
            yHeader = yHeader + FontRegular.Height
            headersPrinted = True
        End If

        If My.Settings.BoringNumberLocation <> "" Then
            text = "Boring Number/Location:"
            e.Graphics.DrawString(text, FontRegular, Brushes.Black, leftMargin, yHeader)
            e.Graphics.DrawString(My.Settings.BoringNumberLocation, FontRegular, Brushes.Black, leftMargin + IndentSpacing, yHeader)
            yHeader = yHeader + FontRegular.Height
            headersPrinted = True
        End If

        If My.Settings.County <> "" Then
            text = "County:"
            e.Graphics.DrawString(text, FontRegular, Brushes.Black, leftMargin, yHeader)
            e.Graphics.DrawString(My.Settings.County, FontRegular, Brushes.Black, leftMargin + IndentSpacing, yHeader)
            yHeader = yHeader + FontRegular.Height
            headersPrinted = True
        End If

        If My.Settings.Designer <> "" Then
            text = "Designer:"
            e.Graphics.DrawString(text, FontRegular, Brushes.Black, leftMargin, yHeader)
            e.Graphics.DrawString(My.Settings.Designer, FontRegular, Brushes.Black, leftMargin + IndentSpacing, yHeader)
            yHeader = yHeader + FontRegular.Height
            headersPrinted = True
        End If


        ' DRAW A LINE UNDER THE HEADER SECTION
        If headersPrinted Then
            ' The separator rule is drawn only if at least one field printed, so a report with no
            ' project data goes straight to section 1.
            yHeader = yHeader + 8
            e.Graphics.DrawLine(Pens.Black, leftMargin, yHeader, rightMargin, yHeader)
            yHeader = yHeader + 10
        End If

#End Region


#Region "Data from Service Life Estimator"

        ' Data from Service Life Estimator =================
        text = "1) DATA FROM SERVICE LIFE ESTIMATOR"
        ' Each section heading below is followed by rows whose values sit at +350 inside a fixed
        ' 80 by 19 outline box, whatever the length of the text.
        e.Graphics.DrawString(text, FontItem, Brushes.Black, leftMargin, yHeader)
        yHeader = yHeader + FontItem.Height + 5

        '===========================================
        'Service Life 
        text = "Galvanized Steel Service Life (years)"
        e.Graphics.DrawString(text, FontResult, Brushes.Black, leftMargin + 50, yHeader)
        ' AnalysisServiceLife and AnalysisGage are printed with plain ToString, unlike the
        ' formatted results further down.
        e.Graphics.DrawString(AnalysisServiceLife.ToString, FontResult, Brushes.Black, leftMargin + 350, yHeader)
        '   Output Box
        e.Graphics.DrawRectangle(Pens.Black, New Drawing.Rectangle(CInt(leftMargin + 349), CInt(yHeader - 1), 80, 19))
        yHeader = yHeader + FontResult.Height + 5

        '===========================================
        'Gage
        text = "Gage"
        e.Graphics.DrawString(text, FontResult, Brushes.Black, leftMargin + 50, yHeader)
        e.Graphics.DrawString(AnalysisGage.ToString, FontResult, Brushes.Black, leftMargin + 350, yHeader)
        '   Output Box
        e.Graphics.DrawRectangle(Pens.Black, New Drawing.Rectangle(CInt(leftMargin + 349), CInt(yHeader - 1), 80, 19))
        yHeader = yHeader + FontResult.Height + 25


#End Region

#Region "Calculate Pitting Rate"

        'Calculate Pitting Rate =================
        text = "2) DEDUCT 10 YEARS FROM GALVANIZED STEEL OPTION"
        e.Graphics.DrawString(text, FontItem, Brushes.Black, leftMargin, yHeader)
        yHeader = yHeader + FontItem.Height + 5

        '===========================================
        'Service Life 
        text = "Service Life (years)"
        e.Graphics.DrawString(text, FontResult, Brushes.Black, leftMargin + 50, yHeader)
        e.Graphics.DrawString(AnalysisServiceLife.ToString, FontResult, Brushes.Black, leftMargin + 350, yHeader)
        '   Output Box
        e.Graphics.DrawRectangle(Pens.Black, New Drawing.Rectangle(CInt(leftMargin + 349), CInt(yHeader - 1), 80, 19))
        yHeader = yHeader + FontResult.Height + 5

        '===========================================
        'Service Life 
        text = "Service Life minus 10 years (years)"
        e.Graphics.DrawString(text, FontResult, Brushes.Black, leftMargin + 50, yHeader)
        ' This is the divisor used by every pitting rate in the report and by AnalysisCasing. With
        ' a service life of 50 it prints 40.
        e.Graphics.DrawString((AnalysisServiceLife - 10).ToString, FontResult, Brushes.Black, leftMargin + 350, yHeader)
        '   Output Box
        e.Graphics.DrawRectangle(Pens.Black, New Drawing.Rectangle(CInt(leftMargin + 349), CInt(yHeader - 1), 80, 19))
        yHeader = yHeader + FontResult.Height + 25

#End Region

#Region "Pitting Rate Analysis Section"

        'Pitting Rate Analysis =================
        text = "3) PITTING RATE ANALYSIS"
        e.Graphics.DrawString(text, FontItem, Brushes.Black, leftMargin, yHeader)
        yHeader = yHeader + FontItem.Height + 5

        '===========================================
        'Pitting Rate Equation
        text = "Pitting Rate (inches/year) = Gage Thickness/Service Life"
        e.Graphics.DrawString(text, FontResult, Brushes.Black, leftMargin + 50, yHeader)
        yHeader = yHeader + FontResult.Height + 5

        '===========================================
        'Gage 
        text = "Gage Thickness (inches)"
        e.Graphics.DrawString(text, FontResult, Brushes.Black, leftMargin + 50, yHeader)
        ' The gage thickness is looked up again from the rounded gage number, not read from a
        ' stored value, so it matches the value AnalysisCasing used.
        e.Graphics.DrawString(CStr(returnGageThickness(CInt(AnalysisGage))), FontResult, Brushes.Black, leftMargin + 350, yHeader)
        '   Output Box
        e.Graphics.DrawRectangle(Pens.Black, New Drawing.Rectangle(CInt(leftMargin + 349), CInt(yHeader - 1), 80, 19))
        yHeader = yHeader + FontResult.Height + 5

        '===========================================
        'Service Life 
        text = "Service Life (years)"
        e.Graphics.DrawString(text, FontResult, Brushes.Black, leftMargin + 50, yHeader)
        ' Labelled "Service Life" but it prints the reduced value (service life - 10), the divisor
        ' of the equation shown above it.
        e.Graphics.DrawString((AnalysisServiceLife - 10).ToString, FontResult, Brushes.Black, leftMargin + 350, yHeader)
        '   Output Box
        e.Graphics.DrawRectangle(Pens.Black, New Drawing.Rectangle(CInt(leftMargin + 349), CInt(yHeader - 1), 80, 19))
        yHeader = yHeader + FontResult.Height + 5


        '===========================================
        'Pitting Rate 
        text = "Pitting Rate (inches/year)"
        e.Graphics.DrawString(text, FontResult, Brushes.Black, leftMargin + 50, yHeader)
        ' Six decimals are kept because pitting rates are small, for example 0.064 / 40 prints as
        ' 0.001600.
        e.Graphics.DrawString(Format$((returnGageThickness(CInt(AnalysisGage))) / (AnalysisServiceLife - 10), "n6"), FontResult, Brushes.Black, leftMargin + 350, yHeader)
        '   Output Box
        e.Graphics.DrawRectangle(Pens.Black, New Drawing.Rectangle(CInt(leftMargin + 349), CInt(yHeader - 1), 80, 19))
        yHeader = yHeader + FontResult.Height + 25


#End Region

#Region "Calculate Casing Pipe Service Life"

        'Service Life Calculation =================
        text = "4) DETERMINE CASING PIPE SERVICE LIFE"
        e.Graphics.DrawString(text, FontItem, Brushes.Black, leftMargin, yHeader)
        yHeader = yHeader + FontItem.Height + 5

        '===========================================
        'Casing 
        text = "Casing Thickness (inches)"
        e.Graphics.DrawString(text, FontResult, Brushes.Black, leftMargin + 50, yHeader)
        e.Graphics.DrawString(AnalysisCasing.ToString, FontResult, Brushes.Black, leftMargin + 350, yHeader)
        '   Output Box
        e.Graphics.DrawRectangle(Pens.Black, New Drawing.Rectangle(CInt(leftMargin + 349), CInt(yHeader - 1), 80, 19))
        yHeader = yHeader + FontResult.Height + 5

        '===========================================
        'Pitting Rate 
        text = "Pitting Rate (inches/year)"
        e.Graphics.DrawString(text, FontResult, Brushes.Black, leftMargin + 50, yHeader)
        ' The same pitting rate as in section 3, recomputed rather than reused.
        e.Graphics.DrawString(Format$((returnGageThickness(CInt(AnalysisGage))) / (AnalysisServiceLife - 10), "n6"), FontResult, Brushes.Black, leftMargin + 350, yHeader)
        '   Output Box
        e.Graphics.DrawRectangle(Pens.Black, New Drawing.Rectangle(CInt(leftMargin + 349), CInt(yHeader - 1), 80, 19))
        yHeader = yHeader + FontResult.Height + 5

        '==================================================

        text = "Steel Casing Service Life (years)"
        e.Graphics.DrawString(text, FontResult, Brushes.Black, leftMargin + 50, yHeader)
        ' Recomputes the AnalysisCasing formula from the current properties instead of reading
        ' AnalysisResult, so a negative result prints as a negative number here rather than as
        ' "0".
        e.Graphics.DrawString(Format$(AnalysisCasing / (((returnGageThickness(CInt(AnalysisGage))) / (AnalysisServiceLife - 10))), "n1"), _
                                        FontResult, Brushes.Black, leftMargin + 350, yHeader)
        '   Output Box
        e.Graphics.DrawRectangle(Pens.Black, New Drawing.Rectangle(CInt(leftMargin + 349), CInt(yHeader - 1), 80, 19))
        yHeader = yHeader + FontResult.Height + 25


#End Region


        'BOTTOM LINE AND TEXT
        e.Graphics.DrawLine(Pens.Black, leftMargin, bottomMargin - 50, rightMargin, bottomMargin - 50)
        ' The footer text is centred in a 700 by 75 box starting 48 units above the bottom margin,
        ' just under the footer rule.
        e.Graphics.DrawString(My.Application.Info.Description, FontTiny, Brushes.Black, _
                              New RectangleF(leftMargin, bottomMargin - 48, 700, 75), sfCentered)

        ' All fonts and StringFormats made for this page are released here. Each PrintPage call
        ' creates a new set.
        FontDocumentTitle.Dispose() : FontInstructions.Dispose() : FontReportTitle.Dispose() : FontRegular.Dispose() : FontTiny.Dispose()
        FontSubHeading.Dispose() : FontComment.Dispose() : FontItem.Dispose() : FontResult.Dispose()
        sfCentered.Dispose() : sfHeader.Dispose() : sfTL.Dispose()
    End Sub


    ''' <summary>
    ''' Lets Enter in the service life box act like the OK button; the key event arguments are
    ''' passed on as plain EventArgs.
    ''' </summary>
    Private Sub SlTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SlTextBox.KeyPress
        If (e.KeyChar = ControlChars.Cr) Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If IsNumeric(SlTextBox.Text) Then
            ' Multiplies the pitting rate by the years typed in, giving a thickness to two
            ' decimals. With a rate of 0.0016 and 75 years this shows 0.12. Non-numeric text
            ' leaves CmtTextBox unchanged.
            CmtTextBox.Text = Format$(((returnGageThickness(CInt(AnalysisGage)) / (AnalysisServiceLife - 10)) * CSng(SlTextBox.Text)), "n2")
        End If
    End Sub

    ''' <summary>
    ''' Draws a cover sketch on a fixed 170 by 145 bitmap, then scales it to wide * size by hi *
    ''' size pixels. With the caller's 46, 34 and 5.5, that is 253 by 187. The caller owns the
    ''' returned bitmap and must dispose it.
    ''' </summary>
    Private Function CoverPicture(ByVal size As Single, ByVal type As String, ByVal background As Color, ByVal wide As Short, ByVal hi As Short) As Image

        Dim Font As Font
        Dim Font1 As Font
        Dim Font2 As Font
        Dim Font3 As Font


        Dim Pen1 As Pen
        Dim B As Bitmap
        Dim B1 As Bitmap
        Dim G As Graphics

        Font = New Font("Arial", 8, FontStyle.Regular)
        Font1 = New Font("Arial", 7, FontStyle.Regular)
        Font2 = New Font("Arial", 6, FontStyle.Regular)
        Font3 = New Font("Arial", 5, FontStyle.Regular)

        Pen1 = New Pen(background)

        B = New Bitmap(170, 145)
        ' At 150 dpi, point sizes become pixels at 150/72, so the 5-point labels are roughly 10
        ' pixels tall on the small bitmap.
        B.SetResolution(150, 150)

        G = Graphics.FromImage(B)
        ' With the structural check off, the sketch is only the background colour.
        If StructuralCheck.Checked Then

            G.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

            G.Clear(background)
            ' Three horizontal lines at y 0, 10 and 20 mark the tops of the layers; the pavement
            ' cases below label them.
            G.DrawLine(Pens.Black, 0, 0, 165, 0)
            G.DrawLine(Pens.Black, 0, 10, 165, 10)
            G.DrawLine(Pens.Black, 0, 20, 165, 20)
            ' Two concentric circles, 70 and 60 across and centred near (90, 85), draw the pipe
            ' wall.
            G.DrawEllipse(Pens.Black, 55, 50, 70, 70)
            G.DrawEllipse(Pens.Black, 60, 55, 60, 60)

            G.DrawLine(Pens.Black, 90, 115, 40, 115)
            Dim p(2) As Point
            p(0) = New Point(50, 0)
            p(1) = New Point(45, 5)
            p(2) = New Point(55, 5)
            ' A tension of 0 makes the closed curve a straight-sided triangle, forming the
            ' arrowhead at the surface end of the red depth line.
            G.DrawClosedCurve(Pens.Red, p, 0, Drawing2D.FillMode.Winding)

            p(0) = New Point(50, 115)
            p(1) = New Point(45, 110)
            p(2) = New Point(55, 110)
            G.DrawClosedCurve(Pens.Red, p, 0, Drawing2D.FillMode.Winding)

            ' The red line and the label "d" mark the cover depth from the surface at y 0 down to
            ' the pipe level at 110.
            G.DrawLine(Pens.Red, 50, 0, 50, 110)
            G.DrawString("d", Font1, Brushes.Black, 35, 80)

            ' Rigid pavement draws two layers with side edges down to y 20. The flexible and
            ' unpaved cases add a third layer boundary at y 30, with edges down to it. Any other
            ' type text gets only the common lines and circles.
            Select Case type
                Case "Rigid Pavement"
                    G.DrawLine(Pens.Black, 0, 0, 0, 20)
                    G.DrawLine(Pens.Black, 165, 0, 165, 20)

                    G.DrawString("Rigid Pavement", Font3, Brushes.Black, 60, 0)
                    G.DrawString("Base Course", Font3, Brushes.Black, 60, 10)

                Case "Flexible Pavement"
                    G.DrawLine(Pens.Black, 0, 30, 165, 30)

                    G.DrawLine(Pens.Black, 0, 0, 0, 30)
                    G.DrawLine(Pens.Black, 165, 0, 165, 30)
                    G.DrawString("Flexible Pavement", Font3, Brushes.Black, 60, 0)
                    G.DrawString("Base Course", Font3, Brushes.Black, 60, 10)
                    G.DrawString("Subbase", Font3, Brushes.Black, 60, 20)
                Case "Unpaved"
                    G.DrawLine(Pens.Black, 0, 30, 165, 30)

                    G.DrawLine(Pens.Black, 0, 0, 0, 30)
                    G.DrawLine(Pens.Black, 165, 0, 165, 30)

                    G.DrawString("Unpaved Course", Font3, Brushes.Black, 60, 0)
                    G.DrawString("Base Course", Font3, Brushes.Black, 60, 10)

                    G.DrawString("Subbase", Font3, Brushes.Black, 60, 20)
            End Select
        Else
            G.Clear(background)

        End If

        G.Dispose()
        B1 = New Bitmap(CInt(wide * size), CInt(hi * size))
        G = Graphics.FromImage(B1)
        ' The small bitmap is stretched onto the larger one, so the scaled sketch keeps the 170 by
        ' 145 layout in proportion only as far as wide and hi match that ratio.
        G.DrawImage(B, 0, 0, B1.Width + 1, B1.Height + 1)
        G.Dispose() : B.Dispose() : Pen1.Dispose()
        Font.Dispose() : Font1.Dispose() : Font2.Dispose() : Font3.Dispose()
        Return B1

    End Function

#End Region


    ''' <summary>
    ''' Text that does not parse, including empty text, is replaced by "0". That raises this event
    ''' again, and the second pass copies "0" into txtCover_Min. hasChanged is set on both passes.
    ''' </summary>
    Private Sub CoverThickness_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoverThickness.TextChanged

        If IsNumeric(CoverThickness.Text) Then
            ' The round trip through CSng normalises the copy, so "012.50" appears in txtCover_Min
            ' as "12.5".
            txtCover_Min.Text = CStr(CSng(CoverThickness.Text))
        ElseIf Not IsNumeric(CoverThickness.Text) Then
            CoverThickness.Text = "0"
        End If
        hasChanged = True

    End Sub

    Private Sub Select_Cover_Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_Cover_Type.SelectedIndexChanged
        hasChanged = True

        ' The old sketch is disposed before the new bitmap replaces it, because CoverPicture
        ' creates a new image on every call.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = CoverPicture(5.5, Select_Cover_Type.Text, Color.LightSkyBlue, 46, 34)

        Select Case Select_Cover_Type.Text
            Case "Rigid Pavement"
                PTLabel.Text = "Inches of Concrete" & vbNewLine & "Pavement Thickness"
                ' Changing the type also resets the pavement thickness: 12 inches for either paved
                ' type and 0 for unpaved, overwriting any value entered earlier.
                PavementThickness.Text = "12"
            Case "Flexible Pavement"
                PTLabel.Text = "Inches of Asphalt" & vbNewLine & "Pavement Thickness"

                PavementThickness.Text = "12"
            Case "Unpaved"
                PTLabel.Text = "Unpaved"
                PavementThickness.Text = "0"
        End Select
    End Sub

    Private Sub ServiceLifeSelector_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceLifeSelector.SelectedIndexChanged
        ' Both selector events only set the change flag; no value is recomputed here.
        hasChanged = True

    End Sub

    Private Sub ServiceLifeSelector_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceLifeSelector.TextChanged
        hasChanged = True

    End Sub

    Private Sub Mannings12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mannings12.CheckedChanged
        hasChanged = True

    End Sub

    ''' <summary>
    ''' Swaps the button for the structural check panel and hides Label18 through Label23.
    ''' </summary>
    Private Sub ShowSTWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowSTWindow.Click
        ShowSTWindow.Visible = False
        StCheckPanel.Visible = True

        ' Every type other than Rigid Pavement, Unpaved included, gets the asphalt wording here,
        ' with a leading space that Select_Cover_Type's labels do not have.
        If Select_Cover_Type.Text = "Rigid Pavement" Then
            PTLabel.Text = "Inches of Concrete" & vbNewLine & " Pavement Thickness"
        Else
            PTLabel.Text = "Inches of Asphalt" & vbNewLine & " Pavement Thickness"
        End If

        Label18.Visible = False
        Label19.Visible = False
        Label20.Visible = False
        Label21.Visible = False
        Label22.Visible = False
        Label23.Visible = False
    End Sub


End Class
