Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports DSETraining

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's parts the way it joins them, on one window thread, from a clean state.
''' </summary>
Friend Module Ui

    ''' <summary>
    ''' Where the program looks for translations: DSEResources beside the running exe.
    ''' </summary>
    Public ReadOnly Property ResourcesPath As String
        Get
            Return Path.Combine(Application.StartupPath, "DSEResources")
        End Get
    End Property

    Public ReadOnly Property StatePath As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "DorneZa", "State", "trainingstate.txt")
        End Get
    End Property

    ''' <summary>
    ''' Runs body on a window thread of its own and hands back what it threw. My.Application is
    ''' one per thread, so the launcher's arguments are handed to it there.
    ''' </summary>
    Public Sub RunOnUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim th As New Threading.Thread(Sub()
                                           Try
                                               GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance) _
                                                   .SetValue(Global.DSETraining.My.MyProject.Application, New ReadOnlyCollection(Of String)(launcherArgs))
                                               body()
                                           Catch ex As Exception
                                               failure = ex
                                           Finally
                                               Global.DSETraining.My.MyProject.Forms.Form1 = Nothing
                                           End Try
                                       End Sub)
        th.SetApartmentState(Threading.ApartmentState.STA)
        th.Start()
        th.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' No saved language, no translations, no DorneZa state folder and no launcher arguments.
    ''' </summary>
    Public Sub Fresh()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\DorneZa\DSETraining", False)
        Directory.CreateDirectory(ResourcesPath)
        For Each strFile In Directory.GetFiles(ResourcesPath)
            File.Delete(strFile)
        Next
        Dim strStateRoot = Path.GetDirectoryName(Path.GetDirectoryName(StatePath))
        If Directory.Exists(strStateRoot) Then Directory.Delete(strStateRoot, True)
        SetLauncherArgs()
    End Sub

    Private launcherArgs() As String = {}

    ''' <summary>
    ''' The arguments that My.Application hands on in the next RunOnUi, as the launcher passes them
    ''' to the exe.
    ''' </summary>
    Public Sub SetLauncherArgs(ByVal ParamArray args() As String)
        launcherArgs = args
    End Sub

    ''' <summary>
    ''' The main form as the program makes it, shown, so that its Load runs.
    ''' </summary>
    Public Function StartProgram() As Form1
        Dim f As Form1 = Global.DSETraining.My.MyProject.Forms.Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Function Answers(ByVal f As Form1) As RadioButton(,)
        Return New RadioButton(,) {{f.radQone1, f.radQone2, f.radQone3, f.radQone4},
                                   {f.radQtwo1, f.radQtwo2, f.radQtwo3, f.radQtwo4},
                                   {f.radQthree1, f.radQthree2, f.radQthree3, f.radQthree4},
                                   {f.radQfour1, f.radQfour2, f.radQfour3, f.radQfour4}}
    End Function

    ''' <summary>
    ''' Clicks through the pages until the report shows, or until stopAtPage is reached. plan maps
    ''' "page/question" to the caption to click, optionally followed by "|" and a comment to type
    ''' first; every other question gets its first answer marked '+'.
    ''' </summary>
    Public Sub AnswerPages(ByVal f As Form1, ByVal plan As Dictionary(Of String, String), Optional ByVal stopAtPage As Integer = -1)
        Dim radios = Answers(f)
        For intStep = 1 To 300
            If f.trainingPath(f.whichPage) < 0 OrElse f.whichPage = stopAtPage Then Return
            Dim pg As Page = TrainingMaterial.TrainingPages(f.trainingPath(f.whichPage))
            Dim q As Integer = f.whichQuestion
            Dim strChoice As String = Nothing
            Dim strComment As String = Nothing
            If plan.TryGetValue(f.trainingPath(f.whichPage) & "/" & q, strChoice) AndAlso strChoice.Contains("|") Then
                strComment = strChoice.Split("|"c)(1)
                strChoice = strChoice.Split("|"c)(0)
            End If
            Dim k As Integer = Array.FindIndex(pg.Questions(q).ButtonText, Function(t) If(strChoice Is Nothing, t.StartsWith("+"), t = "-" & strChoice OrElse t = "+" & strChoice))
            Assert.True(radios(q, k).Visible, "answer " & pg.Questions(q).ButtonText(k) & " is not shown")
            If strComment IsNot Nothing Then
                Assert.True(f.txtUserInput.Visible)
                f.txtUserInput.Text = strComment
            End If
            radios(q, k).PerformClick()
        Next
        Throw New Exception("the training did not end")
    End Sub

    Public Function ReportLines(ByVal f As Form1) As String()
        Return f.txtReport.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim()).ToArray()
    End Function

End Module

''' <summary>
''' Answers, in turn, the modal dialogs the program opens on this thread: each answer picks a list
''' row or types a file name when given, then clicks the button with that caption. A dialog left
''' over is closed, so that a test fails rather than waits.
''' </summary>
Friend Class DialogAnswerer
    Implements IDisposable

    ''' <summary>
    ''' Title of each dialog answered, in order.
    ''' </summary>
    Public ReadOnly Captions As New List(Of String)
    ''' <summary>
    ''' What each dialog offered before it was answered: its list rows, or the file name proposed.
    ''' </summary>
    Public ReadOnly Offered As New List(Of String)
    Private ReadOnly queAnswers As New Queue(Of String())
    Private ReadOnly lstDone As New List(Of Form)
    Private WithEvents tmrLook As New Timer With {.Interval = 50}

    ''' <summary>
    ''' answers: "Yes", "No", "OK", "Save", or "OK|German (Germany)", "Save|/tmp/report.rtf".
    ''' </summary>
    Public Sub New(ByVal ParamArray answers() As String)
        For Each strAnswer In answers
            queAnswers.Enqueue(strAnswer.Split("|"c))
        Next
        tmrLook.Start()
    End Sub

    Private Sub tmrLook_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrLook.Tick
        For Each dlg In Application.OpenForms.Cast(Of Form).ToArray()
            If Not dlg.Modal OrElse lstDone.Contains(dlg) Then Continue For
            lstDone.Add(dlg)
            Captions.Add(dlg.Text)
            If queAnswers.Count = 0 Then
                dlg.Close()
                Continue For
            End If
            Dim answer = queAnswers.Dequeue()
            Dim ctls = AllControls(dlg)
            Dim lst = ctls.OfType(Of ListBox).FirstOrDefault()
            Dim cbo = ctls.Where(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text.Length > 0).FirstOrDefault()
            If lst IsNot Nothing Then
                Offered.Add(String.Join(";", lst.Items.Cast(Of Object)) & " selected " & CStr(lst.SelectedItem))
                If answer.Length > 1 Then lst.SelectedItem = answer(1)
            ElseIf cbo IsNot Nothing Then
                Offered.Add(cbo.Text)
                If answer.Length > 1 Then cbo.Text = answer(1)
            End If
            ctls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = answer(0)).PerformClick()
        Next
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim lstAll As New List(Of Control)
        For Each c As Control In parent.Controls
            lstAll.Add(c)
            lstAll.AddRange(AllControls(c))
        Next
        Return lstAll
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrLook.Dispose()
    End Sub

End Class
