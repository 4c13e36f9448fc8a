' Checks the saved session file: closing mid-training writes it, the next start offers to resume
' from it, and answering No, a return to the menu, a blank line in a comment or a truncated file
' each leave the expected state. DialogAnswerer answers the quit, resume and return prompts in the
' order given.
Imports System.IO
Imports DSETraining

Public Class ResumeTests

    Private Const Quit As String = "Quit advice package without completing?"
    Private Const ResumeQuestion As String = "Resume earlier training session?"

    <Fact>
    Public Sub ClosingMidTrainingSavesTheSessionAndResumingFinishesIt()
        Fresh()
        ' A name and twenty-one zero colour values, as the launcher passes them.
        SetLauncherArgs({"Ann Smith"}.Concat(Enumerable.Repeat("0", 21)).ToArray())
        RunOnUi(Sub()
                    Dim f = StartProgram()
                    f.btnCompleteTraining.PerformClick()
                    ' stopAtPage compares whichPage, the position in the training path, so the
                    ' form is left at position 7 with every position before it answered.
                    AnswerPages(f, TrainingTests.TwoIssues, stopAtPage:=7)
                    Using dlg As New DialogAnswerer("Yes")
                        f.Close()
                        Assert.Equal({Quit}, dlg.Captions)
                    End Using
                    Assert.True(f.IsDisposed)
                End Sub)
        Dim lines = File.ReadAllLines(StatePath)
        ' The first line is not compared. The rest holds the name, two empty fields, the start
        ' caption, position 7, two further numbers and then the report lines, where '#' opens a
        ' page's report and the next lines continue it.
        Assert.Equal({"Ann Smith", "", "", "Get started", "7", "0", "22",
                      "#-Your lighting levels are generally too dim.  This may cause tired eyes and headaches, as well as being distracting.  ",
                      "User comment:Blinds are broken"}, lines.Skip(1))

        ' No arguments this time, so the name has to come back from the file.
        SetLauncherArgs()
        RunOnUi(Sub()
                    Using dlg As New DialogAnswerer("Yes")
                        Dim f = StartProgram()
                        Assert.Equal({ResumeQuestion}, dlg.Captions)
                        Assert.Equal("Ann Smith", f.txtName.Text)
                        Assert.Equal(7, f.whichPage)
                        Assert.Equal("Good Posture", f.lblTitle.Text)
                        Assert.True(f.radQone1.Visible)
                        AnswerPages(f, TrainingTests.TwoIssues)
                        ' After resuming, the comment sits on the same line as its issue, unlike a
                        ' run done in one go.
                        Assert.Equal({"Your lighting levels are generally too dim.  This may cause tired eyes and headaches, as well as being distracting.  User comment:Blinds are broken",
                                      "You recorded that you need an eyesight test."}, ReportLines(f).Skip(2))
                        f.recordFlag = True
                    End Using
                End Sub)
    End Sub

    Private Shared Sub WriteState(ByVal ParamArray lines() As String)
        Directory.CreateDirectory(Path.GetDirectoryName(StatePath))
        File.WriteAllLines(StatePath, lines)
    End Sub

    <Fact>
    Public Sub ResumeAnsweredNoDeletesTheSessionAndOffersTheStart()
        Fresh()
        WriteState("1 January 2026", "Ann Smith", "", "", "Get started", "7", "0", "22", "#-Chair too low")
        RunOnUi(Sub()
                    Using dlg As New DialogAnswerer("No")
                        Dim f = StartProgram()
                        Assert.Equal({ResumeQuestion}, dlg.Captions)
                        Assert.True(f.btnCompleteTraining.Visible)
                        ' Position 0 is the start screen, with the start button shown again.
                        Assert.Equal(0, f.whichPage)
                    End Using
                End Sub)
        Assert.False(File.Exists(StatePath))
    End Sub

    <Fact>
    Public Sub ReturningToTheMenuLeavesNoEarlierIssueInTheSavedSession()
        Fresh()
        RunOnUi(Sub()
                    Dim f = StartProgram()
                    f.btnCompleteTraining.PerformClick()
                    AnswerPages(f, TrainingTests.TwoIssues, stopAtPage:=6)
                    ' One Yes confirms the return to the menu, the other the quit.
                    Using dlg As New DialogAnswerer("Yes", "Yes")
                        ' PerformClick does nothing on a hidden button, so the return button is
                        ' shown first.
                        f.btnReturnMainMenu.Show()
                        f.btnReturnMainMenu.PerformClick()
                        f.btnCompleteTraining.PerformClick()
                        AnswerPages(f, New Dictionary(Of String, String), stopAtPage:=2)
                        f.Close()
                        Assert.Equal({"Return", Quit}, dlg.Captions)
                    End Using
                End Sub)
        ' The lines from index 4 end after "22": no '#' line is left, so the lighting issue
        ' recorded before the return is gone.
        Assert.Equal({"Get started", "2", "0", "22"}, File.ReadAllLines(StatePath).Skip(4))
    End Sub

    <Fact>
    Public Sub ACommentWithABlankLineStillResumes()
        Fresh()
        ' A blank line inside a page's report lines.
        WriteState("1 January 2026", "Ann Smith", "", "", "Get started", "7", "0", "22", "#-Chair too low", "User comment:Broken", "", "Reported")
        RunOnUi(Sub()
                    Using dlg As New DialogAnswerer("Yes")
                        Dim f = StartProgram()
                        Assert.Equal({ResumeQuestion}, dlg.Captions)
                        Assert.True(f.resumeTraining)
                        Assert.Equal("Good Posture", f.lblTitle.Text)
                        ' The '#' is dropped, the following lines are joined with nothing between
                        ' them, and the blank line adds nothing.
                        Assert.Equal("-Chair too lowUser comment:BrokenReported", TrainingMaterial.TrainingPages(0).BossReport)
                        f.recordFlag = True
                    End Using
                End Sub)
    End Sub

    <Fact>
    Public Sub TruncatedSessionFileGivesTheApology()
        Fresh()
        ' The file ends before the page position.
        WriteState("1 January 2026", "Ann Smith", "", "", "Get started")
        RunOnUi(Sub()
                    Using dlg As New DialogAnswerer("Yes", "OK")
                        Dim f = StartProgram()
                        ' The failed read shows a message instead of throwing, and resuming stays
                        ' off.
                        Assert.Equal({ResumeQuestion, "Couldn't read training state"}, dlg.Captions)
                        Assert.False(f.resumeTraining)
                    End Using
                End Sub)
    End Sub

    <Fact>
    Public Sub ClosingAnsweredNoKeepsTheTraining()
        Fresh()
        RunOnUi(Sub()
                    Dim f = StartProgram()
                    f.btnCompleteTraining.PerformClick()
                    AnswerPages(f, New Dictionary(Of String, String), stopAtPage:=2)
                    Using dlg As New DialogAnswerer("No")
                        f.Close()
                        Assert.Equal({Quit}, dlg.Captions)
                    End Using
                    ' Answering No cancels the close: the form stays open on the same page and the
                    ' session file is kept.
                    Assert.False(f.IsDisposed)
                    Assert.True(f.Visible)
                    Assert.True(File.Exists(StatePath))
                    Assert.Equal("Causes of Health Problems", f.lblTitle.Text)
                    f.recordFlag = True
                End Sub)
    End Sub

End Class
