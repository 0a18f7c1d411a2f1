''' <summary>
''' Form that builds Code 39 label sheets. boxNumber.Enabled is the mode flag throughout: False
''' means box labels at 80 per sheet, True means document labels at 40 numbers per sheet, each
''' printed twice.
''' </summary>
Public Class mainBarcodeWorkspace
    ''' <summary>
    ''' Maps each supported character to a nine-element pattern: B/W is a bar or space, and
    ''' uppercase means wide. Keys are case sensitive, so lowercase letters count as unknown
    ''' characters.
    ''' </summary>
    Dim _encoding As New System.Collections.Hashtable
    Private Const _wideBarWidth As Short = 2 'Width of a wide bar
    Private Const _narrowBarWidth As Short = 1 'Width of a narrow bar
    Private Const _barHeight As Short = 31 'Height of a bar (Narrow or wide)
    Public totalPages As Integer = 1 'The amount of estimated label pages (currently)
    Public curPage As Integer = 0 'Curremt label page
    Public boxScanFrm As boxScan = New boxScan 'Define global copy of boxScan form.
    Public returnTimer As Integer = 15 'Seconds left before returning to "Box Scan".
    Public doCancel As Boolean = False 'Define if the print function should cancel the current printing task.
    ''' <summary>
    ''' True when the run was started from the Generate button. That suppresses the automatic return
    ''' to the box scan screen.
    ''' </summary>
    Public printFromClick As Boolean = False
    Dim barcodeCanvas As Drawing.Bitmap 'Global canvas where all barcodes will be printed to.
    Private WithEvents m_PrintDocument As Drawing.Printing.PrintDocument 'Printing function used to print labels. This custom variable is used to allow print dialog to be customized.


    ''' <summary>
    ''' Must run exactly once before any barcode is drawn. Hashtable.Add throws on a duplicate key,
    ''' so a second call fails; with no call at all, every character is unknown and only the error
    ''' image is produced.
    ''' </summary>
    Public Sub BRIDATOR_BarcodeC39()
        ' "*" is the start/stop character wrapped around every code. Each pattern has three wide
        ' elements, so one character is 3×2 + 6×1 = 12 px plus a 1 px gap.
        _encoding.Add("*", "bWbwBwBwb")
        _encoding.Add("-", "bWbwbwBwB")
        _encoding.Add("$", "bWbWbWbwb")
        _encoding.Add("%", "bwbWbWbWb")
        _encoding.Add(" ", "bWBwbwBwb")
        _encoding.Add(".", "BWbwbwBwb")
        _encoding.Add("/", "bWbWbwbWb")
        _encoding.Add("+", "bWbwbWbWb")
        _encoding.Add("0", "bwbWBwBwb")
        _encoding.Add("1", "BwbWbwbwB")
        _encoding.Add("2", "bwBWbwbwB")
        _encoding.Add("3", "BwBWbwbwb")
        _encoding.Add("4", "bwbWBwbwB")
        _encoding.Add("5", "BwbWBwbwb")
        _encoding.Add("6", "bwBWBwbwb")
        _encoding.Add("7", "bwbWbwBwB")
        _encoding.Add("8", "BwbWbwBwb")
        _encoding.Add("9", "bwBWbwBwb")
        _encoding.Add("A", "BwbwbWbwB")
        _encoding.Add("B", "bwBwbWbwB")
        _encoding.Add("C", "BwBwbWbwb")
        _encoding.Add("D", "bwbwBWbwB")
        _encoding.Add("E", "BwbwBWbwb")
        _encoding.Add("F", "bwBwBWbwb")
        _encoding.Add("G", "bwbwbWBwB")
        _encoding.Add("H", "BwbwbWBwb")
        _encoding.Add("I", "bwBwbWBwb")
        _encoding.Add("J", "bwbwBWBwb")
        _encoding.Add("K", "BwbwbwbWB")
        _encoding.Add("L", "bwBwbwbWB")
        _encoding.Add("M", "BwBwbwbWb")
        _encoding.Add("N", "bwbwBwbWB")
        _encoding.Add("O", "BwbwBwbWb")
        _encoding.Add("P", "bwBwBwbWb")
        _encoding.Add("Q", "bwbwbwBWB")
        _encoding.Add("R", "BwbwbwBWb")
        _encoding.Add("S", "bwBwbwBWb")
        _encoding.Add("T", "bwbwBwBWb")
        _encoding.Add("U", "BWbwbwbwB")
        _encoding.Add("V", "bWBwbwbwB")
        _encoding.Add("W", "BWBwbwbwb")
        _encoding.Add("X", "bWbwBwbwB")
        _encoding.Add("Y", "BWbwBwbwb")
        _encoding.Add("Z", "bWBwBwbwb")
    End Sub
    ''' <summary>
    ''' Any symbol other than W or w is drawn as a bar.
    ''' </summary>
    Protected Function getBCSymbolColor(ByVal symbol As String) As Drawing.Brush
        Dim ret As Drawing.Brush
        ret = Drawing.Brushes.Black 'Default color for barcode symbol
        If symbol = "W" Or symbol = "w" Then ret = Drawing.Brushes.White
        Return ret
    End Function
    ''' <summary>
    ''' Only uppercase B and W are wide; every other symbol, including unknown ones, gets the narrow
    ''' width.
    ''' </summary>
    Protected Function getBCSymbolWidth(ByVal symbol As String) As Short
        Dim ret As Short
        ret = _narrowBarWidth 'Default width for symbol
        If symbol = "B" Or symbol = "W" Then ret = _wideBarWidth
        Return ret
    End Function
    ''' <summary>
    ''' Returns a PNG in a new MemoryStream that the caller owns. Layout: bars in rows 1 to 31, a
    ''' black divider at row 33, and the caption band from row 34.
    ''' </summary>
    Protected Overridable Function GenerateBarcodeImage(ByVal imageWidth As Short, ByVal imageHeight As Short, ByVal Code As String) As IO.MemoryStream
        Dim barcodeBitmap As New Drawing.Bitmap(imageWidth, imageHeight, Drawing.Imaging.PixelFormat.Format32bppArgb)

        Dim bcString As String
        Dim codecInfo As Drawing.Imaging.ImageCodecInfo
        Dim codecParameters As Drawing.Imaging.EncoderParameters

        Dim gfx As Drawing.Graphics = Drawing.Graphics.FromImage(barcodeBitmap) 'Create graphic instance
        gfx.FillRectangle(Drawing.Brushes.White, 0, 0, imageWidth, imageHeight) 'Fill whole barcode with white

        gfx.FillRectangle(New Drawing.Drawing2D.LinearGradientBrush(New Drawing.RectangleF(1, 1, 169, 30), Drawing.Color.White, Drawing.Color.LightGray, Drawing.Drawing2D.LinearGradientMode.Vertical), 1, 1, 169, 30)
        gfx.FillRectangle(New Drawing.Drawing2D.LinearGradientBrush(New Drawing.RectangleF(1, 34, 169, 15), Drawing.Color.LightGray, Drawing.Color.White, Drawing.Drawing2D.LinearGradientMode.Vertical), 1, 34, 169, 15)

        gfx.FillRectangle(New Drawing.SolidBrush(Drawing.Color.Black), 1, 33, 169, 1)

        gfx.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
        gfx.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighQuality
        gfx.InterpolationMode = Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        gfx.CompositingQuality = Drawing.Drawing2D.CompositingQuality.HighQuality

        ' In box mode the label gets an icon and a "Box" caption; in document mode it shows only
        ' the code text.
        If boxNumber.Enabled = False Then
            gfx.DrawImage(My.Resources.Shipping, 10, 2, 23, 23)
            gfx.DrawString("BOX", New Drawing.Font("Tahoma", 10, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.Silver), 129, 7)
            gfx.DrawString("Box " & Code, New Drawing.Font("Tahoma", 8, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.Black), 3, 34)
        Else
            gfx.DrawString(Code, New Drawing.Font("Tahoma", 8, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.Black), 3, 34)
        End If


        gfx.DrawString("BRIDATOR v2.0", New Drawing.Font("Tahoma", 8, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.Gray), 113, 34)

        ' Smoothing and interpolation are turned off before the bars are filled so that bar edges
        ' land on whole pixels with no antialiased grey.
        gfx.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        gfx.SmoothingMode = Drawing.Drawing2D.SmoothingMode.None
        gfx.InterpolationMode = Drawing.Drawing2D.InterpolationMode.NearestNeighbor
        gfx.CompositingQuality = Drawing.Drawing2D.CompositingQuality.Default

        bcString = String.Format("{0}{1}{0}", "*", Code) 'We are using standard Code39, so follow strict rules about enclosing string inbetween *.

        'Find total width
        Dim nextXPixelLocation As Short = 1
        Dim YPixelLocation As Short = 1
        Dim invalidCharachters As Boolean = False
        Dim bcCurrentSymbol As String = String.Empty


            For codeIndex As Short = 0 To bcString.Length - 1
                bcCurrentSymbol = bcString.Substring(codeIndex, 1) 'Get the current symbol we are proccessing
                If Not IsNothing(_encoding(bcCurrentSymbol)) Then
                    'Proccess symbol
                    Dim symbolEncoding As String = _encoding(bcCurrentSymbol).ToString
                    For symbolIndex As Short = 0 To symbolEncoding.Length - 1
                        Dim bcSymbol As String = symbolEncoding.Substring(symbolIndex, 1)
                        nextXPixelLocation += getBCSymbolWidth(bcSymbol)
                    Next
                    nextXPixelLocation += getBCSymbolWidth("w") 'Add white space buffer zone
                End If
            Next

            ' Example: "0001-0005" plus two stars is 11 characters, so the width is 1 + 11×13 =
            ' 144 and the start is 169/2 − 144/2 = 12.5. Converting to Short rounds that to 12.
            nextXPixelLocation = (imageWidth / 2) - (nextXPixelLocation / 2) 'Set pixel location with centered barcode

            For codeIndex As Short = 0 To bcString.Length - 1
                bcCurrentSymbol = bcString.Substring(codeIndex, 1) 'Get the current symbol we are proccessing
                If Not IsNothing(_encoding(bcCurrentSymbol)) Then
                    'Proccess symbol
                    Dim symbolEncoding As String = _encoding(bcCurrentSymbol).ToString
                    For symbolIndex As Short = 0 To symbolEncoding.Length - 1
                        Dim bcSymbol As String = symbolEncoding.Substring(symbolIndex, 1)
                        gfx.FillRectangle(getBCSymbolColor(bcSymbol), nextXPixelLocation, YPixelLocation, getBCSymbolWidth(bcSymbol), _barHeight) 'Black for bars....white brush for spaces
                        nextXPixelLocation += getBCSymbolWidth(bcSymbol)

                    Next
                    gfx.FillRectangle(getBCSymbolColor("w"), nextXPixelLocation, YPixelLocation, getBCSymbolWidth("w"), _barHeight) 'Draw white space buffer zone
                    nextXPixelLocation += getBCSymbolWidth("w")

                Else
                    invalidCharachters = True
                End If
            Next


            ' Any unknown character wipes the whole image and replaces it with an error notice, so
            ' no partial barcode is ever returned.
            If invalidCharachters = True Then
                gfx.FillRectangle(Drawing.Brushes.White, 0, 0, imageWidth, imageHeight)
                gfx.DrawString("Invalid Charachers Detected", New Drawing.Font("Tahoma", 8), New Drawing.SolidBrush(Drawing.Color.Red), 0, 0)
                gfx.DrawString("- Barcode Not Generated -", New Drawing.Font("Tahoma", 8), New Drawing.SolidBrush(Drawing.Color.Black), 0, 10)
                gfx.DrawString(Code, New Drawing.Font("Tahoma", 8, Drawing.FontStyle.Italic), New Drawing.SolidBrush(Drawing.Color.Black), 0, 30)
            End If

        Dim ret As New IO.MemoryStream
        codecParameters = New Drawing.Imaging.EncoderParameters()
        codecParameters.Param(0) = New Drawing.Imaging.EncoderParameter(Drawing.Imaging.Encoder.Quality, 100L)
        codecInfo = FindCodecInfo("PNG")
        barcodeBitmap.Save(ret, codecInfo, codecParameters)
        gfx.Dispose()
        barcodeBitmap.Dispose()
        Return ret
    End Function

    ''' <summary>
    ''' Matches on FormatDescription and returns Nothing when no installed encoder has that
    ''' description.
    ''' </summary>
    Protected Overridable Function FindCodecInfo(ByVal codec As String) As System.Drawing.Imaging.ImageCodecInfo
        For Each codecInfo As Drawing.Imaging.ImageCodecInfo In Drawing.Imaging.ImageCodecInfo.GetImageEncoders
            If codecInfo.FormatDescription.Equals(codec) Then
                Return codecInfo
            End If
        Next
        Return Nothing
    End Function

    'This function is only used to print barcode labels
    Public Sub doPrintActive()
        ' Each call is a separate one-page print job, and a multi-sheet run sends one job per
        ' sheet. Print returns only after the page is rendered, so the caller can clear the canvas
        ' right afterwards.
        m_PrintDocument = New Drawing.Printing.PrintDocument 'Create new print job
        ' Uses whatever was chosen through the Printer Setup button, or the dialog's defaults if
        ' it was never opened.
        m_PrintDocument.PrinterSettings = PrintDialog1.PrinterSettings 'Apply settings from print dialog to this print job
        m_PrintDocument.DefaultPageSettings.Color = False 'Make sure the page prints in Grayscale
        ' Margins are in hundredths of an inch: left/right 8, top/bottom 35.
        m_PrintDocument.DefaultPageSettings.Margins = New Drawing.Printing.Margins(8, 8, 35, 35) 'Apply margin. This allows printers to not print on the exact edge
        m_PrintDocument.Print() 'Print barcode canvas (Sends Draw image to print job 1 time)
    End Sub

    'Print label
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        ' The canvas is drawn at the margin origin without scaling.
        Dim m_x As Integer = e.MarginBounds.X 'Define X coodinates to draw image. This is the canvas Start location (0,0)
        Dim m_y As Integer = e.MarginBounds.Y 'Define Y coodinates to draw image. This is the canvas Start location (0,0)
        e.Graphics.DrawImage(barcodeCanvas, m_x, m_y) 'Draw barcodeCanvas bitmap to the print page (Paper)
        e.HasMorePages = False 'Tell printer that this function will only print 1 page
    End Sub

    'Carry out steps to print labels to the printer
    Public Sub doPrintNow()
        If Not IsNumeric(bcStart.Text) Or Not IsNumeric(bcEnd.Text) Then Exit Sub 'Nothing to generate from a start or end that is not a number
        curPage = 0

        ' While this text is showing, a click that gets through DoEvents is treated as a cancel
        ' request by GenerateLabelsButton_Click.
        GenerateLabelsButton.Text = "Cancel Generation"
        If boxNumber.Enabled = True Then
            totalPages = Math.Ceiling((CInt(bcEnd.Text) - CInt(bcStart.Text) + 1) / 40)
        Else
            totalPages = Math.Ceiling((CInt(bcEnd.Text) - CInt(bcStart.Text) + 1) / 80)
        End If
        ToolStrip_StatusLabel.Text = "Generating barcodes..." 'Update process
        'Barcode calculation starts here.
        If NotEffecientLabel.Visible = True Then
            If MsgBox("It appears this label printing session isn't effecient!" & vbCr & vbCr & "Are you sure you would like to continue?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        barcodeCanvas = New Drawing.Bitmap(766, 960) 'Create new barcode canvas to print barcodes to.
        Dim gfxTemp As Drawing.Graphics = Drawing.Graphics.FromImage(barcodeCanvas)

        Dim bcImage As Drawing.Bitmap
        Dim bcString As String
        Dim xLoc As Integer = 0
        Dim yLoc As Integer = 0
        Dim xLocInitial As Integer = 0
        Dim labelCounter As Integer = 1
        gfxTemp.Clear(Drawing.Color.White)
        If boxNumber.Enabled = True Then
            For curBarcodeNumber As Integer = bcStart.Text To bcEnd.Text
                If doCancel = True Then
                    'Cancel printing task
                    doCancel = False
                    ToolStrip_StatusLabel.Text = "Generation Cancelled!"
                    printingProgressBar.Visible = False
                    ' In document mode a cancel replaces the preview with a notice; in box mode it
                    ' only updates the status text.
                    gfxTemp.Clear(Drawing.Color.White)
                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 20, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.LightPink), 5, 10)
                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 20, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.LightPink), 10, 30)
                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 15, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.LightPink), 25, 40)
                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 10, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.LightPink), 30, 50)
                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 5, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.LightPink), 15, 60)

                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 20, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.Black), 3, 8)
                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 20, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.Black), 3, 9)
                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 20, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.Black), 3, 10)
                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 20, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.Black), 4, 8)
                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 20, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.Black), 5, 8)
                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 20, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.Black), 3, 8)

                    gfxTemp.DrawString("Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!    Generation Cancelled!", New Drawing.Font("Tahoma", 20, Drawing.FontStyle.Bold), New Drawing.SolidBrush(Drawing.Color.Red), 3, 8)
                    PictureBox1.Image = barcodeCanvas
                    Exit Sub
                End If

                ToolStrip_StatusLabel.Text = "Generating Barcodes " & curBarcodeNumber & " (" & Math.Round((curBarcodeNumber - CInt(bcStart.Text) + 1) / (CInt(bcEnd.Text) - CInt(bcStart.Text) + 1) * 100, 0) & "%)..." 'Update process
                ' Both parts are zero-padded to four digits, e.g. box "7" and number 12 give
                ' "0007-0012". Text of four or more digits is used as it is; an empty box field
                ' leaves strBox as "0".
                Dim strBox As String = "0"
                Dim strDoc As String = "0"
                If (Len(boxNumber.Text) < 4) Then
                    Select Case (4 - Len(boxNumber.Text)) - 1
                        Case 0 'One Number is Required
                            strBox = "0" & boxNumber.Text
                        Case 1 'Two Numbers are Required
                            strBox = "00" & boxNumber.Text
                        Case 2 'Three Numbers are Required
                            strBox = "000" & boxNumber.Text
                    End Select
                Else
                    strBox = boxNumber.Text
                End If

                If (Len(CStr(curBarcodeNumber)) < 4) Then
                    Select Case (4 - Len(CStr(curBarcodeNumber))) - 1
                        Case 0 'One Number is Required
                            strDoc = "0" & curBarcodeNumber
                        Case 1 'Two Numbers are Required
                            strDoc = "00" & curBarcodeNumber
                        Case 2 'Three Numbers are Required
                            strDoc = "000" & curBarcodeNumber
                    End Select
                Else
                    strDoc = curBarcodeNumber
                End If
                bcString = strBox & "-" & strDoc
                bcImage = New Drawing.Bitmap(GenerateBarcodeImage(169, 48, bcString)) 'Generate barcode image and create bitmap instance
                gfxTemp.DrawImage(bcImage, New Drawing.PointF(xLoc, yLoc)) 'Draw image on to the temporary canvas
                ' The same label is drawn a second time 199 px to the right, so each document
                ' number yields a pair.
                xLoc += 199 'Do the same thing but for the following barcode.
                gfxTemp.DrawImage(bcImage, New Drawing.PointF(xLoc, yLoc)) 'Draw image on to the temporary canvas
                bcImage.Dispose()
                yLoc += 48
                xLoc = xLocInitial
                ' After 20 rows the first column pair is full, and drawing continues in the second
                ' pair, which starts at x = 395.
                If labelCounter = 20 Then
                    xLocInitial = 395
                    yLoc = 0
                    xLoc = xLocInitial
                End If

                PictureBox1.Image = barcodeCanvas
                ' A full sheet is printed here only when numbers remain. A range that ends exactly
                ' on a sheet boundary is printed once, by the call after the loop.
                If labelCounter = 40 And CInt(bcEnd.Text) > curBarcodeNumber Then
                    'Print Canvas now and clear it for next label
                    curPage = curPage + 1
                    printingProgressBar.Visible = True
                    printingProgressBar.Maximum = totalPages
                    printingProgressBar.Value = curPage
                    ' This is the only place the loop pumps messages. A Cancel click is therefore
                    ' processed only at a sheet boundary, and doCancel is seen on the next number.
                    Me.Refresh()
                    Windows.Forms.Application.DoEvents()
                    If printLabels.Checked = True Then
                        ToolStrip_StatusLabel.Text = "Printing Label Page " & curPage & " (" & Math.Round(curPage / totalPages * 100, 0) & "%)..." 'Update process
                        Me.Refresh()
                        Windows.Forms.Application.DoEvents()
                        doPrintActive()
                    End If
                    ' The canvas is cleared only after doPrintActive returns, because the print
                    ' job reads barcodeCanvas directly.
                    gfxTemp.Clear(Drawing.Color.White)
                    xLocInitial = 0
                    yLoc = 0
                    xLoc = xLocInitial
                    ' Set to 0 because the increment below brings it back to 1 for the first label
                    ' of the new sheet.
                    labelCounter = 0
                End If
                labelCounter += 1
            Next
        Else
            For curBarcodeNumber As Integer = bcStart.Text To bcEnd.Text
                If doCancel = True Then
                    'Cancel printing task
                    doCancel = False
                    ToolStrip_StatusLabel.Text = "Generation Cancelled!"
                    printingProgressBar.Visible = False
                    Exit Sub
                End If

                ToolStrip_StatusLabel.Text = "Generating Barcodes " & curBarcodeNumber & " (" & Math.Round((curBarcodeNumber - CInt(bcStart.Text) + 1) / (CInt(bcEnd.Text) - CInt(bcStart.Text) + 1) * 100, 0) & "%)..." 'Update process
                Dim strDoc As String = "0"
                If (Len(CStr(curBarcodeNumber)) < 4) Then
                    Select Case (4 - Len(CStr(curBarcodeNumber))) - 1
                        Case 0 'One Number is Required
                            strDoc = "0" & curBarcodeNumber
                        Case 1 'Two Numbers are Required
                            strDoc = "00" & curBarcodeNumber
                        Case 2 'Three Numbers are Required
                            strDoc = "000" & curBarcodeNumber
                    End Select
                Else
                    strDoc = curBarcodeNumber
                End If
                bcString = strDoc
                bcImage = New Drawing.Bitmap(GenerateBarcodeImage(169, 48, bcString)) 'Generate barcode image and create bitmap instance
                gfxTemp.DrawImage(bcImage, New Drawing.PointF(xLoc, yLoc)) 'Draw image on to the temporary canvas
                bcImage.Dispose()
                yLoc += 48 'Increase y by 48 to move to the next row
                xLoc = xLocInitial
                ' Box mode uses four single columns at x = 0, 198, 395 and 592. With 20 labels
                ' each, that makes 80 per sheet, and the last column ends at 761, inside the 766
                ' px canvas.
                If labelCounter = 20 Then
                    xLocInitial = 198
                    yLoc = 0
                    xLoc = xLocInitial
                End If
                If labelCounter = 40 Then
                    xLocInitial = 395
                    yLoc = 0
                    xLoc = xLocInitial
                End If
                If labelCounter = 60 Then
                    xLocInitial = 592
                    yLoc = 0
                    xLoc = xLocInitial
                End If


                PictureBox1.Image = barcodeCanvas
                If labelCounter = 80 And CInt(bcEnd.Text) > curBarcodeNumber Then
                    'Print Canvas now and clear it for next label
                    curPage = curPage + 1
                    printingProgressBar.Visible = True
                    printingProgressBar.Maximum = totalPages
                    printingProgressBar.Value = curPage
                    Me.Refresh()
                    Windows.Forms.Application.DoEvents()
                    If printLabels.Checked = True Then
                        ToolStrip_StatusLabel.Text = "Printing Label Page " & curPage & " (" & Math.Round(curPage / totalPages * 100, 0) & "%)..." 'Update process
                        Me.Refresh()
                        Windows.Forms.Application.DoEvents()
                        doPrintActive()
                    End If
                    gfxTemp.Clear(Drawing.Color.White)
                    xLocInitial = 0
                    yLoc = 0
                    xLoc = xLocInitial
                    labelCounter = 0
                End If
                labelCounter += 1
            Next
        End If
        ' Sends the last sheet, which may be only partly filled.
        curPage = curPage + 1
        If printLabels.Checked = True Then
            ToolStrip_StatusLabel.Text = "Printing Label Page " & curPage & " (" & Math.Round(curPage / totalPages * 100, 0) & "%)..." 'Update process
            Me.Refresh()
            doPrintActive()
        End If
        ToolStrip_StatusLabel.Text = "Finished (idle)"
        printingProgressBar.Visible = False
        ' The countdown back to box scanning runs only when the run came from the box scan prompt.
        ' The flag is reset so that the next run defaults to that behaviour.
        If printFromClick <> True Then
            returnToBoxScanTimer.Start()
            returnToBoxScanPanel.Visible = True
        End If
        printFromClick = False
    End Sub
    Public Sub startBoxScanPrint()
        boxScanDoPrintNowPanel.Visible = True
        boxScanCurBoxIDLabel.Text = "Box #" & GlobalBarcode.boxScanCode
    End Sub

    ''' <summary>
    ''' Runs once a second (Interval 1000). The label shows the current value before it is
    ''' decremented, so the form switches after 15 ticks.
    ''' </summary>
    Private Sub returnToBoxScanTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles returnToBoxScanTimer.Tick
        Try
            returnBoxScannerTimeOut.Text = "In " & returnTimer & " seconds"
            returnBoxScannerProgressBar.Maximum = 15
            returnBoxScannerProgressBar.Value = 15 - returnTimer
            returnTimer -= 1
            If returnTimer = 0 Then
                'End supervision timer
                returnToBoxScanTimer.Stop()
                returnTimer = 15
                returnToBoxScanPanel.Visible = False
                Me.Hide()
                ' ShowDialog is modal; this handler does not return until the box scan form
                ' closes, which is why the timer is stopped first.
                boxScanFrm.ShowDialog(Me)
                boxScanFrm.BringToFront()
                boxScanFrm.Focus()
            End If
        Catch ex As Exception
            ' On any exception the countdown resumes from 14 instead of stopping.
            returnTimer = 14
        End Try
    End Sub

    ''' <summary>
    ''' Only "box" and "doc" are recognised; any other value changes nothing. Label2.Text doubles as
    ''' the current mode and is read by toggleBoxOrDoc_LinkClicked.
    ''' </summary>
    Public Sub setPrintType(ByVal printType As String)
        Select Case printType
            Case "box"
                boxNumber.Enabled = False
                Label2.Text = "Box Number Range:"
                calculatePages()
            Case "doc"
                boxNumber.Enabled = True
                Label2.Text = "Page Counter:"
                calculatePages()
        End Select
    End Sub

    Private Sub GenerateLabelsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateLabelsButton.Click
        printFromClick = True
        ' The button text is the run state. During a run doPrintNow changes it, so a second click
        ' lands in the cancel branch.
        If GenerateLabelsButton.Text = "Generate Labels" Then
            doPrintNow()
            GenerateLabelsButton.Text = "Generate Labels"
        Else
            doCancel = True
            GenerateLabelsButton.Text = "Generate Labels"
        End If
    End Sub

    Private Sub printConfigButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printConfigButton.Click
        PrintDialog1.ShowDialog(Me)
    End Sub

    Private Sub returnBoxScanner_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles returnBoxScanner_Cancel.Click
        returnTimer = 15
        returnToBoxScanTimer.Stop()
        returnToBoxScanPanel.Visible = False
    End Sub

    Private Sub returnBoxScanner_GoNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles returnBoxScanner_GoNow.Click
        returnTimer = 15
        returnToBoxScanTimer.Stop()
        returnToBoxScanPanel.Visible = False
        Me.Hide()
        boxScanFrm.ShowDialog(Me)
        boxScanFrm.BringToFront()
        boxScanFrm.Focus()
    End Sub

    Private Sub toggleBoxOrDoc_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles toggleBoxOrDoc.LinkClicked
        If Label2.Text = "Page Counter:" Then
            setPrintType("box")
        Else
            setPrintType("doc")
        End If
    End Sub

    Private Sub boxScanDoPrintNow_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boxScanDoPrintNow_Cancel.Click
        boxScanDoPrintNowPanel.Visible = False
    End Sub

    Private Sub boxScanDoPrintNow_YesNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boxScanDoPrintNow_YesNow.Click
        boxScanDoPrintNowPanel.Visible = False
        printFromClick = False 'A run from this prompt counts down, however the previous run ended
        doPrintNow()
        GenerateLabelsButton.Text = "Generate Labels"
    End Sub

    Private Sub returnToBoxScanner_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles returnToBoxScanner.LinkClicked
        returnTimer = 15
        returnToBoxScanTimer.Stop()
        returnToBoxScanPanel.Visible = False
        Me.Hide()
        boxScanFrm.ShowDialog(Me)
        boxScanFrm.BringToFront()
        boxScanFrm.Focus()
    End Sub

    ''' <summary>
    ''' Pages = (end − start + 1) / per-sheet count, rounded to two decimals. Any fractional part
    ''' marks the range as not efficient. Non-numeric text in either field leaves the figures as
    ''' they are.
    ''' </summary>
    Public Sub calculatePages()
        'Exit this sub if bcStart or bcEnd fields are infact empty, or not numbers
        If bcStart.Text.Length < 1 Or bcStart.Text.Length < 1 Or String.IsNullOrEmpty(bcEnd.Text) Or String.IsNullOrEmpty(bcStart.Text) Or Not IsNumeric(bcStart.Text) Or Not IsNumeric(bcEnd.Text) Then
            Exit Sub
        End If
        Dim labelPageDivider As Integer = 40
        If boxNumber.Enabled = False Then labelPageDivider = 80
        'This calculates the page usage based on what ever the scanned bar code is
        Dim estimatedTotalPageAmount As Double = Math.Round(((bcEnd.Text - bcStart.Text) + 1) / labelPageDivider, 2) 'Calculate where current label will exist to
        pageUsageLabel.Text = estimatedTotalPageAmount & " label pages"

        'Calculate whether or not the estimated total page usage is efficient or not
        If estimatedTotalPageAmount.ToString(Globalization.CultureInfo.InvariantCulture).Contains(".") Then
            'Calculate percentage
            Dim correctPageUsage As Double = estimatedTotalPageAmount.ToString(Globalization.CultureInfo.InvariantCulture).Split(".")(1)
            If correctPageUsage > 0 Then
                'Set page usage fields indicating that page usage is inefficient, and what total the person should ideally be using.
                NotEffecientLabel.Visible = True
                YesEffecientLabel.Visible = False
                ' Scans upward from the end number for the first count that fills whole sheets.
                ' Example: 1 to 90 with 40 per sheet finds 120. One value in any span of divider +
                ' 1 numbers is a multiple, so the scan always stops inside bridator range.
                Dim usageSuggestionNext As Integer = 0
                For usageSuggestionNext = bcEnd.Text To bcEnd.Text + labelPageDivider
                    Dim testNumber As String = Math.Round(((usageSuggestionNext - bcStart.Text) + 1) / labelPageDivider, 2).ToString(Globalization.CultureInfo.InvariantCulture)
                    If testNumber.Split(".").Length = 1 Then
                        Exit For
                    End If
                Next
                Dim usageSuggestionPrevious As Integer = 0
                ' Starts one sheet below the end number and finds the lower whole-sheet end. For
                ' the same example it finds 80, so the label reads "Use 80 or 120".
                For usageSuggestionPrevious = (bcEnd.Text - labelPageDivider) + 1 To bcEnd.Text + labelPageDivider
                    Dim testNumber As String = Math.Round(((usageSuggestionPrevious - bcStart.Text) + 1) / labelPageDivider, 2).ToString(Globalization.CultureInfo.InvariantCulture)
                    If testNumber.Split(".").Length = 1 Then
                        Exit For
                    End If
                Next
                NotEffecientLabel.Text = "Not Effecient (Use " & usageSuggestionPrevious & " or " & usageSuggestionNext & " instead)"
            Else
                'Set page usage fields indicating the current page usage is infact efficient
                NotEffecientLabel.Visible = False
                YesEffecientLabel.Visible = True
            End If
        Else
            'Set page usage fields indicating the current page usage is infact efficient
            NotEffecientLabel.Visible = False
            YesEffecientLabel.Visible = True
        End If
    End Sub

    Private Sub bcStart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcStart.TextChanged
        calculatePages()

    End Sub

    Private Sub bcEnd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcEnd.TextChanged
        calculatePages()

    End Sub

    Private Sub mainBarcodeWorkspace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The encoding table is filled before anything can render a barcode.
        BRIDATOR_BarcodeC39()
        calculatePages() 'Calculate page usage
        boxNumber.Focus() 'Allow typing immediately. Focus: Speed!
        ' Assigned before ShowDialog, which blocks Load until the box scan form closes.
        GlobalBarcode.mainFrm = Me
        boxScanFrm.ShowDialog(Me)
    End Sub

End Class
