Imports DSETraining

''' <summary>
''' Walks the whole training with an answer plan and checks what the start screen shows and what the
''' final report lists. AnswerPages does the clicking, and its stops let a test look at a page on
''' the way.
''' </summary>
Public Class TrainingTests

    ''' <summary>
    ''' Too dim lighting with a comment, and an eye test wanted: every other answer is the '+' one.
    ''' </summary>
    Friend Shared ReadOnly TwoIssues As New Dictionary(Of String, String) From {
        {"5/0", "Often too dim"}, {"5/2", "Submit|Blinds are broken"}, {"21/0", "Yes"}, {"21/1", "Skip"}}

    <Fact>
    Public Sub FullTrainingReportListsTheIssuesChosen()
        Fresh()
        RunOnUi(Sub()
                    Dim f = StartProgram()
                    Assert.Equal("Ergonomic advice", f.lblTitle.Text)
                    Assert.True(f.lblIntro.Visible AndAlso f.picLogo.Visible AndAlso f.picLogo.Image IsNot Nothing)
                    Assert.True(f.btnCompleteTraining.Visible)
                    Assert.Equal("Get started", f.btnCompleteTraining.Text)
                    ' The start button sits directly below the intro text.
                    Assert.Equal(f.lblIntro.Bottom, f.btnCompleteTraining.Top)

                    f.btnCompleteTraining.PerformClick()
                    Assert.Equal("Introduction", f.lblTitle.Text)
                    AnswerPages(f, TwoIssues, stopAtPage:=5)

                    ' Lighting: "Yes" would end the page; "Often too dim" opens the glare question.
                    Assert.Equal("Lighting", f.lblTitle.Text)
                    ' The second question stays hidden until the first is answered.
                    Assert.False(f.lblQtwo.Visible)
                    AnswerPages(f, TwoIssues, stopAtPage:=6)
                    Assert.Equal("Your Chair", f.lblTitle.Text)
                    AnswerPages(f, TwoIssues)

                    Assert.Equal("Advice package completed...", f.lblTitle.Text)
                    Dim lines = ReportLines(f)
                    ' Two header lines, the date line and one more, come before the issues; in a
                    ' run done in one go the comment gets its own line.
                    Assert.StartsWith("Issues recorded on:", lines(0))
                    Assert.Equal({"Your lighting levels are generally too dim.  This may cause tired eyes and headaches, as well as being distracting.",
                                  "User comment:Blinds are broken",
                                  "You recorded that you need an eyesight test."}, lines.Skip(2))
                    Assert.True(f.txtReport.Visible AndAlso f.btnReportSave.Visible AndAlso f.btnPrint.Visible AndAlso f.btnExitNoSubmit.Visible)
                    ' On the report page only the report, save, print and exit controls are
                    ' visible.
                    Assert.False(f.btnSubmitRecord.Visible OrElse f.btnReturnMainMenu.Visible OrElse f.btnResetPage.Visible)
                    f.recordFlag = True
                End Sub)
    End Sub

    <Fact>
    Public Sub RunWithoutIssuesReportsNoIssuesRecorded()
        Fresh()
        RunOnUi(Sub()
                    Dim f = StartProgram()
                    f.btnCompleteTraining.PerformClick()
                    AnswerPages(f, New Dictionary(Of String, String))
                    ' With the first '+' answer chosen everywhere, no page report starts with '-',
                    ' so the report says no issues.
                    Assert.Equal({"No issues recorded"}, ReportLines(f).Skip(2))
                    f.recordFlag = True
                End Sub)
    End Sub

End Class
