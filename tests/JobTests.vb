<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The workspace form itself; the subclass only reaches the protected label drawing, to read labels back.
''' </summary>
Friend Class Workspace
    Inherits mainBarcodeWorkspace
    ''' <summary>
    ''' Draws the label for the code at 169 by 48 pixels and returns it as a new Bitmap, which the
    ''' caller disposes. AssertLabelAt compares sheet pixels against it, and BlackRuns reads its
    ''' bars.
    ''' </summary>
    Function Label(ByVal code As String) As Bitmap
        Return New Bitmap(GenerateBarcodeImage(169, 48, code))
    End Function
End Class

''' <summary>
''' One test a job the program offers, then the rules they rest on. Each test starts the workspace as
''' the program does: its Load opens the box scan prompt modally, and a timer answers it as a person would.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' The workspace under test. Start creates it and Dispose disposes it, so it stays Nothing when
    ''' a test fails before Start.
    ''' </summary>
    Private ws As Workspace
    ''' <summary>
    ''' The prompt's Owner, taken when the timer first sees the prompt visible. Tests compare it
    ''' with ws to show that the prompt opened over the workspace.
    ''' </summary>
    Private promptOwner As Form
    ''' <summary>
    ''' An exception thrown by the answering action. It is caught inside the timer tick so that
    ''' Start can rethrow it on the test's own call path once Show returns.
    ''' </summary>
    Private answerError As Exception

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The prompt form is disposed on its own, before the workspace, and nothing is done when
        ' ws was never created.
        If ws IsNot Nothing Then ws.boxScanFrm.Dispose() : ws.Dispose()
    End Sub

    ' Answers the next box scan prompt. Should the prompt not end its dialog, the timer closes it so
    ' that the test fails instead of hanging.
    Private Function Answer(ByVal act As Action(Of boxScan)) As Timer
        ' A Tick-based timer raises its event through the UI message loop. It therefore still
        ' fires while Load holds the prompt open modally.
        Dim t As New Timer With {.Interval = 50}
        ' A value of -1 means the prompt has not been answered yet. From 0 it counts ticks after
        ' the answer, and at 40 ticks of 50 ms, about two seconds, the prompt is closed.
        Dim ticks As Integer = -1
        AddHandler t.Tick, Sub()
                               ' The action runs only once, on the first tick that finds the
                               ' prompt visible. Later ticks only count.
                               If ticks < 0 AndAlso ws.boxScanFrm.Visible Then
                                   ticks = 0
                                   ' The owner is read before the action runs, because the action
                                   ' may close the prompt.
                                   promptOwner = ws.boxScanFrm.Owner
                                   Try
                                       act(ws.boxScanFrm)
                                   Catch ex As Exception
                                       answerError = ex
                                   End Try
                               ElseIf ticks >= 0 Then
                                   ticks += 1
                                   If ticks = 40 Then ws.boxScanFrm.Close()
                               End If
                           End Sub
        ' The timer is returned running. The caller's Using disposes it, and that stops the ticks.
        t.Start()
        Return t
    End Function

    Private Sub Start(ByVal act As Action(Of boxScan))
        ' Each test gets a fresh workspace.
        ws = New Workspace
        ' The answer is armed before Show, because Show runs Load, which opens the prompt modally
        ' and does not return until the prompt closes.
        Using Answer(act)
            ws.Show()
        End Using
        ' An error from the answer fails the test here, after Show has returned and the timer has
        ' been disposed.
        If answerError IsNot Nothing Then Throw answerError
    End Sub

    Private Shared Function Scan(ByVal id As String) As Action(Of boxScan)
        ' Enters the id and raises OnKeyDown with Enter on the prompt's text box, as typing the id
        ' and pressing Enter would.
        Return Sub(s)
                   s.TextBox1.Text = id
                   Raise(s.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
               End Sub
    End Function

    Private Shared Sub BoxLabels(ByVal s As boxScan)
        ' Clicking this prompt button brings the workspace up in box mode.
        s.printConfigButton.PerformClick()
    End Sub

    ' Raises a control's event as the toolkit does for a key, a link click or a timer tick.
    Private Shared Sub Raise(ByVal target As Object, ByVal onEvent As String, ByVal e As EventArgs)
        ' GetMethod looks up the non-public instance method by name on the control's runtime type,
        ' which reaches protected members the control inherits. A name that is not found gives
        ' Nothing, and the Invoke then throws.
        target.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Private Sub Generate(ByVal first As Integer, ByVal last As Integer)
        ' Unchecking printLabels makes the run only draw the sheets, while the printing tests
        ' leave it checked.
        ws.printLabels.Checked = False
        ' The integers become the range boxes' text through implicit conversion.
        ws.bcStart.Text = first
        ws.bcEnd.Text = last
        Assert.False(ws.NotEffecientLabel.Visible) ' an inefficient run would wait on a question
        ws.GenerateLabelsButton.PerformClick()
    End Sub

    Private Sub AssertLabelAt(ByVal x As Integer, ByVal y As Integer, ByVal code As String)
        ' The canvas holds the last sheet drawn by a run.
        Dim canvas As Bitmap = ws.PictureBox1.Image
        Using expected = ws.Label(code)
            ' Every pixel of the 169 by 48 cell at (x, y) must match the label drawn fresh for the
            ' code. For example, the cell at (594, 19 * 48) starts at y 912, in the twentieth row
            ' of 48-pixel labels.
            For i = 0 To 168
                For j = 0 To 47
                    If canvas.GetPixel(x + i, y + j).ToArgb <> expected.GetPixel(i, j).ToArgb Then
                        Assert.True(False, "label at " & x & "," & y & " is not " & code)
                    End If
                Next
            Next
        End Using
    End Sub

    Private Shared Function IsBlack(ByVal c As Color) As Boolean
        ' Alpha is ignored, and only pure black counts as a bar.
        Return c.R = 0 AndAlso c.G = 0 AndAlso c.B = 0
    End Function

    ' The runs of black pixels on one row of a label's width, as (start, width).
    Private Shared Function BlackRuns(ByVal bmp As Bitmap, ByVal y As Integer) As List(Of Tuple(Of Integer, Integer))
        Dim runs As New List(Of Tuple(Of Integer, Integer))
        Dim x = 0
        ' Only the first 169 columns are scanned, which is the width of one label starting at x 0.
        While x < 169
            If IsBlack(bmp.GetPixel(x, y)) Then
                ' When a black pixel is found, the scan runs to the end of that run. For example,
                ' black at 12 and 13 with white at 14 records (12, 2).
                Dim s = x
                While x < 169 AndAlso IsBlack(bmp.GetPixel(x, y))
                    x += 1
                End While
                runs.Add(Tuple.Create(s, x - s))
            End If
            ' After a run, x sits on the first white pixel, so stepping past it skips nothing
            ' black.
            x += 1
        End While
        Return runs
    End Function

    <Fact>
    Sub Start_LoadsWorkspaceAndOpensBoxScanPromptOverIt()
        Start(AddressOf BoxLabels)
        ' The prompt is owned by the workspace, and the workspace is the global main form.
        Assert.Same(ws, promptOwner)
        Assert.Same(ws, GlobalBarcode.mainFrm)
        Assert.True(ws.YesEffecientLabel.Visible)
        Using img = ws.Label("0001")
            ' The text "0001" is drawn as "*0001*", six characters of five bars each, so row 15
            ' holds 30 runs.
            Assert.Equal(6 * 5, BlackRuns(img, 15).Count)
        End Using
    End Sub

    <Fact>
    Sub ScanningFourCharacterBoxId_BringsUsableWorkspaceInDocumentMode()
        Start(Scan("0007"))
        Assert.True(ws.Visible And ws.Enabled)
        Assert.Equal("Page Counter:", ws.Label2.Text)
        Assert.Equal("0007", ws.boxNumber.Text)
        ' In document mode the default range takes two sheets.
        Assert.Equal("2 label pages", ws.pageUsageLabel.Text)
        Assert.True(ws.boxScanDoPrintNowPanel.Visible)
        Assert.Equal("Box #0007", ws.boxScanCurBoxIDLabel.Text)
        Assert.Equal("", ws.boxScanFrm.TextBox1.Text)
    End Sub

    <Fact>
    Sub NeedToPrintBoxLabels_BringsUsableWorkspaceInBoxMode()
        Start(AddressOf BoxLabels)
        Assert.True(ws.Visible And ws.Enabled)
        Assert.Equal("Box Number Range:", ws.Label2.Text)
        Assert.False(ws.boxNumber.Enabled)
        Assert.Equal("1 label pages", ws.pageUsageLabel.Text)
    End Sub

    <Fact>
    Sub PrintingLabelsPrompt_YesRunsTheBoxLabels_NoCloses()
        Start(Scan("0007"))
        ws.printLabels.Checked = False
        ws.boxScanDoPrintNow_YesNow.PerformClick()
        Assert.False(ws.boxScanDoPrintNowPanel.Visible)
        Assert.Equal("Finished (idle)", ws.ToolStrip_StatusLabel.Text)
        ' The default run draws two sheets of forty numbers. The canvas keeps the second, so its
        ' first cell is 0041.
        AssertLabelAt(0, 0, "0007-0041")
        Assert.Equal("Generate Labels", ws.GenerateLabelsButton.Text)
        Assert.True(ws.returnToBoxScanPanel.Visible)

        ' This reopens the print-now panel, and Cancel then hides it without running anything.
        ws.startBoxScanPrint()
        ws.boxScanDoPrintNow_Cancel.PerformClick()
        Assert.False(ws.boxScanDoPrintNowPanel.Visible)
    End Sub

    <Fact>
    Sub DocumentLabels_EachNumberTwice_FortyNumbersASheet()
        Start(Scan("0007"))
        ws.boxNumber.Text = "7"
        Generate(1, 80)
        Assert.Equal("Finished (idle)", ws.ToolStrip_StatusLabel.Text)
        ' At forty numbers a sheet, the numbers 1 to 80 fill two sheets.
        Assert.Equal(2, ws.curPage)
        AssertLabelAt(0, 0, "0007-0041")
        ' Each number is drawn twice side by side, so 0041 appears in the two cells at x 0 and x
        ' 199.
        AssertLabelAt(199, 0, "0007-0041")
        ' The second pair of columns holds the next twenty numbers, 61 to 80, with 80 in row 19.
        AssertLabelAt(395, 0, "0007-0061")
        AssertLabelAt(594, 19 * 48, "0007-0080")
        Assert.False(ws.returnToBoxScanPanel.Visible)
    End Sub

    <Fact>
    Sub BoxLabels_EightyASheetInFourColumns()
        Start(AddressOf BoxLabels)
        Generate(1, 80)
        Assert.Equal("Finished (idle)", ws.ToolStrip_StatusLabel.Text)
        ' Box mode fits eighty numbers on one sheet.
        Assert.Equal(1, ws.curPage)
        AssertLabelAt(0, 0, "0001")
        ' The four columns of twenty hold 1, 21, 41 and 61 in their top cells, and 80 sits at the
        ' bottom of the fourth column.
        AssertLabelAt(198, 0, "0021")
        AssertLabelAt(395, 0, "0041")
        AssertLabelAt(592, 19 * 48, "0080")
    End Sub

    <Fact>
    Sub CancelClickDuringRun_StopsAtNextSheetBoundary()
        Start(Scan("0007"))
        ' The timer stops itself on its first tick, during the run. It clicks the generate button
        ' once, which cancels the run.
        Using t As New Timer With {.Interval = 1}
            AddHandler t.Tick, Sub()
                                   t.Stop()
                                   ws.GenerateLabelsButton.PerformClick()
                               End Sub
            t.Start()
            ' At forty numbers a sheet, 400 numbers would fill ten sheets, so stopping after the
            ' first sheet shows that the cancel took effect.
            Generate(1, 400)
        End Using
        Assert.Equal("Generation Cancelled!", ws.ToolStrip_StatusLabel.Text)
        Assert.Equal(1, ws.curPage)
        ' The cancel request is cleared once the run has stopped.
        Assert.False(ws.doCancel)
        Assert.Equal("Generate Labels", ws.GenerateLabelsButton.Text)
    End Sub

    <Fact>
    Sub PagesRequired_ShowsSheetsAndEfficiency()
        Start(Scan("0007"))
        ws.bcEnd.Text = "90"
        ' At forty numbers a sheet, 90 numbers give 90 / 40 = 2.25 sheets, and a partial sheet is
        ' marked not efficient.
        Assert.Equal("2.25 label pages", ws.pageUsageLabel.Text)
        Assert.True(ws.NotEffecientLabel.Visible)
        Assert.False(ws.YesEffecientLabel.Visible)
        Assert.Equal("Not Effecient (Use 80 or 120 instead)", ws.NotEffecientLabel.Text)
        ws.bcEnd.Text = "80"
        Assert.Equal("2 label pages", ws.pageUsageLabel.Text)
        Assert.True(ws.YesEffecientLabel.Visible)
        Assert.False(ws.NotEffecientLabel.Visible)
        ws.bcEnd.Text = ""
        ' An empty end value or one that is not a number leaves the last page count in place.
        Assert.Equal("2 label pages", ws.pageUsageLabel.Text)
        ws.bcEnd.Text = "8a"
        Assert.Equal("2 label pages", ws.pageUsageLabel.Text)
        ws.GenerateLabelsButton.PerformClick()
        ' After the click the button still reads Generate Labels.
        Assert.Equal("Generate Labels", ws.GenerateLabelsButton.Text)
    End Sub

    <Fact>
    Sub BoxDocumentLink_SwitchesModes_UnknownTypeChangesNothing()
        Start(Scan("0007"))
        Raise(ws.toggleBoxOrDoc, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(ws.toggleBoxOrDoc.Links(0)))
        Assert.Equal("Box Number Range:", ws.Label2.Text)
        Assert.False(ws.boxNumber.Enabled)
        Assert.Equal("1 label pages", ws.pageUsageLabel.Text)
        ' A print type that is not recognised leaves the workspace in box mode.
        ws.setPrintType("label")
        Assert.Equal("Box Number Range:", ws.Label2.Text)
        Raise(ws.toggleBoxOrDoc, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(ws.toggleBoxOrDoc.Links(0)))
        Assert.Equal("Page Counter:", ws.Label2.Text)
        Assert.True(ws.boxNumber.Enabled)
        Assert.Equal("2 label pages", ws.pageUsageLabel.Text)
    End Sub

    Private Shared Function Run(ByVal command As String, ByVal args As String) As String
        ' The process runs without the shell, so that its standard output can be redirected.
        Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(command, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' All of the output is read before waiting for the process to exit, so a full pipe cannot
        ' block it.
        Dim output = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output
    End Function

    ' Waits until the stand-in printer has written every queued job.
    Private Shared Sub WaitForPrinter()
        ' The queue is polled every 500 ms, 120 times, for about a minute. It then gives up
        ' quietly and leaves the counting to the assertion.
        For i = 1 To 120
            ' The lpstat command prints nothing when no job is queued.
            If Run("lpstat", "-o") = "" Then Exit For
            Threading.Thread.Sleep(500)
        Next
    End Sub

    <Fact>
    Sub Printing_OneJobASheet_TheLastOnlyWhenNumbersRemain()
        ' The cups-pdf printer writes its PDF files to the PDF folder under HOME.
        Dim pdfDir = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        ' The time is taken before Start, so that only files written by this test are counted.
        Dim since = Date.UtcNow
        Start(Scan("0007"))
        ws.boxScanDoPrintNow_YesNow.PerformClick()
        WaitForPrinter()
        ' Counted by time, as cups-pdf may write over a file of an earlier job of the same number.
        Assert.Equal(2, IO.Directory.GetFiles(pdfDir).Count(Function(f) IO.File.GetLastWriteTimeUtc(f) >= since))
    End Sub

    <Fact>
    Sub PrinterSetup_PrinterChosenInTheDialogIsUsed()
        ' This adds an enabled cups-pdf queue named Labels2 for the test alone.
        Run("lpadmin", "-p Labels2 -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd")
        Try
            Start(Scan("0007"))
            ' Setting the printer name here stands for choosing Labels2 in the print dialog.
            ws.PrintDialog1.PrinterSettings.PrinterName = "Labels2"
            ws.boxScanDoPrintNow_YesNow.PerformClick()
            WaitForPrinter()
            ' The lpstat command lists completed jobs one per line, so there should be one line
            ' for each of the two sheets.
            Assert.Equal(2, Run("lpstat", "-W completed -o Labels2").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length)
        Finally
            ' The queue is removed even when the test fails.
            Run("lpadmin", "-x Labels2")
        End Try
    End Sub

    <Fact>
    Sub CountdownEnd_ReturnsToBoxScan_ASecondBoxWorks_CancelStays()
        Start(Scan("0007"))
        ws.printLabels.Checked = False
        ws.boxScanDoPrintNow_YesNow.PerformClick()
        Assert.True(ws.returnToBoxScanTimer.Enabled)
        ' The owner is cleared so that the later check proves the prompt opened again.
        promptOwner = Nothing
        ' With the countdown at 1, a single tick ends it.
        ws.returnTimer = 1
        ' The answer is armed before the tick, because the tick opens the prompt modally.
        Using Answer(Scan("0012"))
            Raise(ws.returnToBoxScanTimer, "OnTick", EventArgs.Empty)
        End Using
        Assert.Same(ws, promptOwner)
        ' The countdown resets to 15 for the next box.
        Assert.Equal(15, ws.returnTimer)
        Assert.False(ws.returnToBoxScanPanel.Visible)
        Assert.True(ws.Visible And ws.Enabled)
        Assert.Equal("Box #0012", ws.boxScanCurBoxIDLabel.Text)

        ws.boxScanDoPrintNow_YesNow.PerformClick()
        ' Cancel on the return panel stops the countdown and hides the panel.
        ws.returnBoxScanner_Cancel.PerformClick()
        Assert.False(ws.returnToBoxScanTimer.Enabled)
        Assert.False(ws.returnToBoxScanPanel.Visible)
    End Sub

    <Fact>
    Sub CharacterOutsideCode39_GivesErrorNoticeInsteadOfBars()
        Start(Scan("0007"))
        ' Code 39 has no lowercase letters, so "7a" cannot be drawn as bars.
        ws.boxNumber.Text = "7a"
        Generate(1, 40)
        Dim canvas As Bitmap = ws.PictureBox1.Image
        ' Row 2 of the first cell has no bars at all.
        Assert.Empty(BlackRuns(canvas, 2))
        Dim red = 0
        For x = 0 To 168
            ' The top 13 rows of the first cell must hold more than twenty strongly red pixels.
            For y = 0 To 12
                Dim c = canvas.GetPixel(x, y)
                If c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60 Then red += 1
            Next
        Next
        Assert.True(red > 20)
    End Sub

    ' Rules of the label drawing: Code 39 bars of one and two pixels, five bars a character with the
    ' start and stop "*", rows 1 to 31, centred on the 169-pixel label.
    <Fact>
    Sub Bars_NarrowAndWide_FiveACharacter_Centred()
        Start(Scan("0007"))
        Using img = ws.Label("0007-0012")
            Dim runs = BlackRuns(img, 15)
            ' The text "0007-0012" with its start and stop "*" has 11 characters, which gives 55
            ' bars.
            Assert.Equal(11 * 5, runs.Count)
            Assert.Equal(12, runs.First.Item1)
            ' The bars run from x 12 to x 153.
            Assert.Equal(153, runs.Last.Item1 + runs.Last.Item2 - 1)
            Assert.Equal({1, 2}, runs.Select(Function(r) r.Item2).Distinct.OrderBy(Function(w) w))
            Assert.True(IsBlack(img.GetPixel(12, 1)) And IsBlack(img.GetPixel(12, 31)))
            Assert.False(IsBlack(img.GetPixel(12, 0)) Or IsBlack(img.GetPixel(12, 32)))
        End Using
    End Sub

    <Fact>
    Sub Padding_FourDigitsAndLongerUsedAsTheyAre()
        Start(Scan("0007"))
        ' A box number longer than four digits is kept whole.
        ws.boxNumber.Text = "12345"
        Generate(961, 1000)
        AssertLabelAt(0, 0, "12345-0961")
        ' The range 961 to 1000 holds forty numbers, so it fits on a single sheet that ends in the
        ' bottom cell of the last column.
        AssertLabelAt(594, 19 * 48, "12345-1000")
    End Sub
End Class
