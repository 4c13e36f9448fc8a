' Checks the finished report: saving it as RTF, what a failed save leaves behind, and that
' PrintClass spreads a long text over pages without losing or repeating lines. FinishTraining
' answers every page with TrainingTests.TwoIssues and then plants a session file, so the save
' tests can see whether the file is deleted.
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports DSETraining

Public Class ReportTests

    Private Shared Function FinishTraining() As Form1
        Dim f = StartProgram()
        f.btnCompleteTraining.PerformClick()
        AnswerPages(f, TrainingTests.TwoIssues)
        Directory.CreateDirectory(Path.GetDirectoryName(StatePath))
        File.WriteAllText(StatePath, "state")
        Return f
    End Function

    <Fact>
    Public Sub SaveReportWritesItAsRtfAndEndsTheResumeFile()
        Fresh()
        Dim strFile = Path.Combine(Path.GetTempPath(), "report-" & Guid.NewGuid().ToString("N") & ".rtf")
        RunOnUi(Sub()
                    Dim f = FinishTraining()
                    Using dlg As New DialogAnswerer("Save|" & strFile)
                        f.btnReportSave.PerformClick()
                        ' The offered file name ends in today's date as yyMMdd, then .rtf.
                        Assert.Equal({"DorneZaErgoTrainingReport_" & Date.Now.ToString("yyMMdd") & ".rtf"}, dlg.Offered)
                    End Using
                    Assert.True(f.recordFlag)
                    Assert.False(File.Exists(StatePath))
                    Assert.StartsWith("{\rtf", File.ReadAllText(strFile))
                    Using rtb As New RichTextBox
                        rtb.LoadFile(strFile)
                        ' RichTextBox text uses bare line feeds, so carriage returns and trailing
                        ' blanks are dropped before the texts are compared.
                        Assert.Equal(f.txtReport.Text.Replace(vbCr, "").TrimEnd(), rtb.Text.Replace(vbCr, "").TrimEnd())
                    End Using
                End Sub)
        File.Delete(strFile)
    End Sub

    <Fact>
    Public Sub FailedSaveShowsItsMessageAndKeepsTheRecordOpen()
        Fresh()
        RunOnUi(Sub()
                    Dim f = FinishTraining()
                    ' StatePath is a file, so a path beneath it cannot be written; the OK answer
                    ' closes the error message.
                    Using dlg As New DialogAnswerer("Save|" & Path.Combine(StatePath, "report.rtf"), "OK")
                        f.btnReportSave.PerformClick()
                        Assert.Equal("Couldn't save report", dlg.Captions.Last())
                    End Using
                    Assert.False(f.recordFlag)
                    Assert.True(File.Exists(StatePath))
                    ' Marks the record as kept, as a successful save does, before the window
                    ' thread ends.
                    f.recordFlag = True
                End Sub)
    End Sub

    ''' <summary>
    ''' Rows of a printed page with ink on them, counted as separate runs: one run a line of text.
    ''' </summary>
    Private Shared Function InkedLines(ByVal page As Bitmap) As Integer
        ' Drawing onto a cleared white bitmap turns any transparent background white, so blank
        ' rows read as paper.
        Dim bmp As New Bitmap(page.Width, page.Height, PixelFormat.Format32bppArgb)
        Using g = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.DrawImage(page, 0, 0, page.Width, page.Height)
        End Using
        Dim data = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
        Dim px(data.Stride * bmp.Height - 1) As Byte
        Runtime.InteropServices.Marshal.Copy(data.Scan0, px, 0, px.Length)
        bmp.UnlockBits(data)
        Dim intRuns As Integer, blnInk As Boolean, blnWasInk As Boolean
        For y = 0 To bmp.Height - 1
            blnInk = False
            For x = 0 To bmp.Width - 1
                ' Pixels are stored blue, green, red, alpha, so offset 1 is green: black text has
                ' green near 0 and white paper 255. Rows are indexed by Stride, which may be wider
                ' than four bytes a pixel.
                If px(y * data.Stride + x * 4 + 1) < 128 Then blnInk = True : Exit For
            Next
            ' Only the first inked row of a run counts, so a line of text several pixels high is
            ' counted once.
            If blnInk AndAlso Not blnWasInk Then intRuns += 1
            blnWasInk = blnInk
        Next
        Return intRuns
    End Function

    <Fact>
    Public Sub PrintClassLaysALongReportOverPagesAndDrawsEveryLine()
        Dim strReport = String.Join(vbCrLf, Enumerable.Range(1, 90).Select(Function(i) "Issue " & i))
        Dim doc As New PrintClass(strReport)
        doc.Font = New Font("Verdana", 11)
        Dim preview As New PreviewPrintController
        doc.PrintController = preview
        doc.Print()
        Dim pages = preview.GetPreviewPageInfo()
        ' Ninety lines need more than one page, and 90 runs over all pages show that each line was
        ' drawn once across the page breaks.
        Assert.True(pages.Length >= 2)
        Assert.Equal(90, pages.Sum(Function(p) InkedLines(CType(p.Image, Bitmap))))
    End Sub

End Class
