Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Index into trainingPath, not a page number: it counts steps through the chosen path from 0.
    ''' Answer handlers raise it by one when a page is finished. Form1_OfferTraining sets it to 0,
    ''' and Form1_FormClosing treats any value above 0 as a session worth prompting about and
    ''' saving.
    ''' </summary>
    Public whichPage As Integer
    ''' <summary>
    ''' Selects the question row on the current page that Form1_DisplayQuestion reveals, from 0 for
    ''' the first row to 3 for the fourth. It returns to 0 whenever whichPage advances or the page
    ''' is reset.
    ''' </summary>
    Public whichQuestion As Integer
    ''' <summary>
    ''' Anchor for the comment box when the fourth question asks for a comment; rows 0 to 2 only
    ''' borrow its X and take their Y from the next question label.
    ''' </summary>
    Public txtUserDefaultLocation As Point
    ''' <summary>
    ''' Size given back to the comment box for the fourth-row prompt; the earlier rows keep whatever
    ''' size the box already has.
    ''' </summary>
    Public txtUserDefaultSize As Size
    ''' <summary>
    ''' Maps step positions to TrainingPages indices, with 101 slots (0 to 100). A menu button
    ''' writes consecutive page numbers from slot 0, and -1 marks an empty slot.
    ''' Form1_DisplayQuestion reads the first negative slot as the end of the package. For example,
    ''' the environment path writes 4, 5, 6, 7 into slots 0 to 3, and slot 4 stays -1, so the report
    ''' appears after page 7.
    ''' </summary>
    Public trainingPath(100) As Integer
    ''' <summary>
    ''' Holds the name, location and ID. Form1_StartTraining fills it from the text boxes, or
    ''' ReadInTrainingData fills it from the state file. Its Display value goes into the email
    ''' subject.
    ''' </summary>
    Public employeeDetails As New Employee
    ''' <summary>
    ''' Becomes True only after the report is saved to file or printed. While it is False, closing
    ''' or returning to the menu asks for confirmation, and closing writes the resume state file.
    ''' </summary>
    Public recordFlag As Boolean
    ''' <summary>
    ''' Caption of the menu button that started the session, copied at click time and written to the
    ''' state file as its fifth line.
    ''' </summary>
    Public whichTraining As String
    ''' <summary>
    ''' Set by a successful resume in ReadInTrainingData and consumed by radQone1_Click, which
    ''' ignores the next click on that button and clears the flag.
    ''' </summary>
    Public resumeTraining As Boolean = False

    'Form colours
    Public TextFColor As Color
    ''' <summary>
    ''' Dimmed text colour for question labels the user has already answered. It is either derived
    ''' from TextFColor by the brightness rule in ParseCommandLineArgs or set directly by
    ''' SetDefaultColors.
    ''' </summary>
    Public TextFColorGrey As Color
    ''' <summary>
    ''' Background colour that AppearanceFunc gives the form and every top-level label except the
    ''' question labels.
    ''' </summary>
    Public BColor As Color
    Public ButtonFColor As Color
    Public Button1BColor As Color
    Public Button2BColor As Color
    Public ButtonQBColor As Color
    ''' <summary>
    ''' Foreground colour that AppearanceFunc gives lblTitle and lblHeading; other labels get
    ''' TextFColor.
    ''' </summary>
    Public TitleFColor As System.Drawing.Color

    ''' <summary>
    ''' Folder beside the executable that the constructor scans for *.resources files and that
    ''' SetResource passes to RMAccess. The language names shown to the user are cut out of these
    ''' full paths by removing this prefix.
    ''' </summary>
    Private strResourcesPath As String = (Application.StartupPath & Path.DirectorySeparatorChar & _
                      "DSEResources")
    ''' <summary>
    ''' Culture name such as en-GB. It starts as the registry value, where the text "default" means
    ''' no choice has been made yet. The constructor may replace it and write it back before
    ''' SetCulture turns it into a CultureInfo.
    ''' </summary>
    Private strCulture As String
    ''' <summary>
    ''' Created by SetResource. Every user-visible string in the form is fetched through it by a
    ''' four-digit key plus English text, so it must exist before ApplyOwnResourcesToControls or any
    ''' handler runs.
    ''' </summary>
    Public rma As RMAccess

    ''' <summary>
    ''' Settles the interface language before any text is shown. The order is fixed: designer
    ''' controls first, then the culture choice, then GlobalizeApp to set thread cultures and build
    ''' rma, then localized texts, and finally colours and font fitting, which measure those texts.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim arrAvailableResources() As String, strAvailableResource As String
        Dim blnAvailableResource As Boolean
        Dim intEngLoc As Integer

        ' Add any initialization after the InitializeComponent() call.
        strCulture = RegistryAccess.GetStringRegistryValue("Language", "default")


        ' Any failure in this block ends in the Catch: a missing resources folder, an unknown
        ' culture name, or a failed registry write. Startup then carries on with whatever
        ' strCulture holds, or with English when no choice had been made yet.
        Try
            ' GetFiles returns full paths, for example the folder path followed by
            ' \resource.de-DE.resources. Later steps strip the folder, the prefix and the
            ' extension to get the bare culture name.
            arrAvailableResources = Directory.GetFiles(strResourcesPath, _
                        "*.resources", SearchOption.TopDirectoryOnly)

            blnAvailableResource = False
            ' A saved culture counts only if some file path contains it as a substring. A saved
            ' "en" would therefore match resource.en-GB.resources, while "default" skips the
            ' search entirely.
            If Not strCulture.Contains("default") Then
                For Each strAvailableResource In arrAvailableResources
                    If strAvailableResource.Contains(strCulture) Then blnAvailableResource = True
                Next strAvailableResource
            End If


            ' Reached when nothing usable was saved. Both the "default" value and a saved culture
            ' with no matching file arrive here.
            If Not blnAvailableResource Then
                ' With exactly one non-English file, a two-entry list is built so the picker
                ' offers English as well. The English entry is the bare
                ' "\resource.en-GB.resources", with no folder, and the stripping steps below still
                ' reduce it to en-GB.
                If arrAvailableResources.Length = 1 AndAlso _
                    Not arrAvailableResources(0).Contains("en-GB") Then
                    Dim strEnglishResources(1) As String
                    strEnglishResources(0) = Path.DirectorySeparatorChar & "resource.en-GB.resources"
                    strEnglishResources(1) = arrAvailableResources(0)
                    arrAvailableResources = strEnglishResources
                End If

                ' No resource files at all: English is chosen and saved, so this search repeats on
                ' every start until files appear.
                If arrAvailableResources.Length = 0 Then
                    ' No other resources - aargh!
                    strCulture = "en-GB"
                    RegistryAccess.SetStringRegistryValue("Language", strCulture)

                ElseIf arrAvailableResources.Length = 1 Then
                    ' A single file can only be the English one here, because a lone non-English
                    ' file was already expanded into a two-entry list above.
                    strCulture = "en-GB"
                    RegistryAccess.SetStringRegistryValue("Language", strCulture)

                Else

                    ' The picker appears only when no choice has been saved. A saved culture with
                    ' no matching file falls through and keeps its unmatched name.
                    If strCulture.Contains("default") Then
                        Dim lngForm As New LanguageForm
                        For Each strAvailableResource In arrAvailableResources
                            ' Reduces each path to a culture name. For example, the folder path
                            ' followed by \resource.fr-FR.resources loses the folder, then the
                            ' extension, then the "\resource." prefix, leaving fr-FR.
                            strAvailableResource = strAvailableResource.Replace _
                                                (strResourcesPath, "")
                            strAvailableResource = strAvailableResource.Replace _
                                                (".resources", "")
                            strAvailableResource = strAvailableResource.Replace _
                                                (Path.DirectorySeparatorChar & "resource.", "")
                            ' The CultureInfo constructor throws on a name it does not recognise,
                            ' which ends the whole block in the Catch before the dialog is shown.
                            Dim lngCulture As New System.Globalization.CultureInfo( _
                                                strAvailableResource)
                            ' Items are added in file order, so a list index equals the index into
                            ' arrAvailableResources. The selection read back below depends on
                            ' that.
                            lngForm.ListBox1.Items.Add(lngCulture.EnglishName)

                            ' Remembers where English landed so the dialog opens with it selected.
                            ' If no English file exists, intEngLoc stays 0 and the first language
                            ' is preselected.
                            If strAvailableResource.Contains("en-GB") Then
                                intEngLoc = lngForm.ListBox1.Items.Count - 1
                            End If
                        Next strAvailableResource

                        lngForm.StartPosition = FormStartPosition.CenterScreen
                        lngForm.ListBox1.SelectedIndex = intEngLoc
                        lngForm.ShowDialog()

                        ' SelectedIndex is -1 when the dialog closes with nothing selected, and
                        ' that case falls back to English.
                        If lngForm.ListBox1.SelectedIndex >= 0 Then
                            ' Maps the chosen list row back to its file path, then strips it down
                            ' to the culture name, the same way as in the display loop.
                            strCulture = arrAvailableResources(lngForm.ListBox1.SelectedIndex)
                            strCulture = strCulture.Replace _
                                                (strResourcesPath, "")
                            strCulture = strCulture.Replace _
                                                (".resources", "")
                            strCulture = strCulture.Replace _
                                                (Path.DirectorySeparatorChar & "resource.", "")
                        Else
                            strCulture = "en-GB"
                        End If

                        ' Saving the choice means later starts take the matching-file path and
                        ' skip the picker.
                        RegistryAccess.SetStringRegistryValue("Language", strCulture)
                    End If
                End If

            End If
        Catch
            If strCulture.Contains("default") Then strCulture = "en-GB"
        End Try


        ' Must run before ApplyOwnResourcesToControls, because that method dereferences rma and
        ' needs CurrentUICulture already set.
        GlobalizeApp()
        ApplyOwnResourcesToControls()
        ' Applies the colour fields and then fits font sizes to the text just loaded, so it has to
        ' follow the localized text assignment. Its measuring gives every control a window, so the
        ' form's own window is made first for them to sit in.
        CreateHandle()
        AppearanceFunc()

        ' Double buffering cuts flicker while handlers toggle dozens of controls' visibility and
        ' colours in one go.
        EnableDoubleBuffering()

        ' Load is wired here rather than with a Handles clause, so the handler runs only for forms
        ' built through this constructor.
        AddHandler Me.Load, AddressOf Form1_Load
    End Sub

    ''' <summary>
    ''' Runs once the form is built: reads the launcher's arguments, fills the pages, shows the start
    ''' screen and then offers to resume an unfinished session, showing its page when the user agrees.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ParseCommandLineArgs()
        ' Form1_StartTraining rebuilds employeeDetails from the text boxes.
        txtName.Text = employeeDetails.Name
        txtUserDefaultLocation = txtUserInput.Location
        txtUserDefaultSize = txtUserInput.Size

        TrainingMaterial.Init()
        picLogo.Image = New Bitmap(Me.GetType, TrainingMaterial.logoImage)
        LinkLabel1.Links(0).LinkData = "http://www.DorneZa.example"
        LinkLabel2.Links(0).LinkData = "http://www.DorneZa.example"

        Form1_OfferTraining()
        ReadInTrainingData()
        If resumeTraining Then Form1_StartTraining()
    End Sub

    ''' <summary>
    ''' Sets both cultures on the current thread only: CurrentCulture for date and number
    ''' formatting, CurrentUICulture for resource lookup. An invalid strCulture makes the
    ''' CultureInfo constructor throw here.
    ''' </summary>
    Public Sub SetCulture()
        Dim lngCulture As New System.Globalization.CultureInfo(strCulture)
        System.Threading.Thread.CurrentThread.CurrentCulture = lngCulture
        System.Threading.Thread.CurrentThread.CurrentUICulture = lngCulture
    End Sub

    ''' <summary>
    ''' Builds a fresh RMAccess over the resources folder each time it is called, replacing any
    ''' earlier instance in rma.
    ''' </summary>
    Public Sub SetResource()
        rma = New RMAccess(strResourcesPath)
    End Sub

    ''' <summary>
    ''' Culture first, then resources, so the new RMAccess is created while the thread already
    ''' carries the chosen UI culture.
    ''' </summary>
    Public Sub GlobalizeApp()
        SetCulture()
        SetResource()
    End Sub

    ''' <summary>
    ''' Overwrites the designer's texts and tooltips with strings fetched by key, each call carrying
    ''' its English wording. Texts that Form1_OfferTraining or Form1_DisplayQuestion set later
    ''' replace some of these again.
    ''' </summary>
    Private Sub ApplyOwnResourcesToControls()
        lblTitle.Text = rma.MyGetString("0448", "Ergonomic Training")
        btnSubmitRecord.Text = rma.MyGetString("0449", "Submit")
        ToolTip1.SetToolTip(btnSubmitRecord, rma.MyGetString("0450", "Email your record to the responsible person (e.g. your line manager)"))
        btnCompleteTraining.Text = rma.MyGetString("0451", "Full ergonomic training")
        ToolTip1.SetToolTip(btnCompleteTraining, rma.MyGetString("0452", "Go through the complete training package"))
        btnEnvironmentTraining.Text = rma.MyGetString("0453", "General environment training")
        ToolTip1.SetToolTip(btnEnvironmentTraining, rma.MyGetString("0454", "Training on setting up your environment for safe and productive working"))
        btnFurnitureTraining.Text = rma.MyGetString("0455", "Posture training and furniture setup")
        ToolTip1.SetToolTip(btnFurnitureTraining, rma.MyGetString("0456", "Training on setting up your furniture and good posture"))
        btnComputerTraining.Text = rma.MyGetString("0457", "Computer workstation training")
        ToolTip1.SetToolTip(btnComputerTraining, rma.MyGetString("0458", "Training on how to set up and use your computer for safe and comfortable working"))
        btnHabitsTraining.Text = rma.MyGetString("0459", "Working habits and health training")
        ToolTip1.SetToolTip(btnHabitsTraining, rma.MyGetString("0460", "Training on healthy working habits"))
        btnReturnMainMenu.Text = rma.MyGetString("0461", "Return to training menu")
        ToolTip1.SetToolTip(btnReturnMainMenu, rma.MyGetString("0462", "Return to the main menu"))
        btnExitNoSubmit.Text = rma.MyGetString("0463", "Exit")
        ToolTip1.SetToolTip(btnExitNoSubmit, rma.MyGetString("0464", "Exit training package without saving report"))
        lblName.Text = rma.MyGetString("0465", "Name:")
        lblLocation.Text = rma.MyGetString("0466", "Location:")
        lblEmployeeID.Text = rma.MyGetString("0467", "Employee ID:")
        btnReportSave.Text = rma.MyGetString("0468", "Save report to file")
        ToolTip1.SetToolTip(btnReportSave, rma.MyGetString("0469", "Save report to a text file for future reference"))
        btnPrint.Text = rma.MyGetString("0470", "Print report")
        ToolTip1.SetToolTip(btnPrint, rma.MyGetString("0471", "Print the report"))
        lblTrainingMenu.Text = rma.MyGetString("0472", "Training Menu")
        btnResetPage.Text = rma.MyGetString("0473", "Reset this page")
        ToolTip1.SetToolTip(btnResetPage, rma.MyGetString("0474", "Reset answers and start again"))
        ' Only the visible text changes here; the target opened on click comes from the link's
        ' LinkData, which this method does not touch.
        LinkLabel1.Text = rma.MyGetString("0475", "Click here to visit DorneZa.example and find out more about our award-winning intelligent posture reminder software")
    End Sub


    ''' <summary>
    ''' Expects exactly 22 arguments: the user name, then 21 integers read as seven RGB triples. Any
    ''' other count, a non-numeric value, or a component outside 0 to 255 falls back to
    ''' SetDefaultColors. Slot 0 of intColourValue is never used, so argument n lands in slot n.
    ''' </summary>
    Private Sub ParseCommandLineArgs()
        'New code to handle reading in paramters from RAS)
        Dim intLoop1 As Integer = 1, intColourValue() As Integer = New Integer(21) {}

        'Check command line and set defaults if necessary *** AMENDED TO FIX COLOUR PARAMETERS
        If My.Application.CommandLineArgs.Count = 22 Then
            ' Any exception from parsing or from Color.FromArgb lands in the Catch below, so a
            ' half-parsed set of colours is replaced wholesale by the defaults.
            Try
                Dim strColour As String
                ' The name is stored before any colour is parsed, so it survives even when a bad
                ' colour triggers the defaults.
                employeeDetails.Name = My.Application.CommandLineArgs(0)
                'Parameter 1 is the username...

                'Parameters 2 onwards are the colurs - from 1 to 21

                For intLoop1 = 1 To 21
                    'change to cycle through the parameters and make the right assignments
                    strColour = My.Application.CommandLineArgs(intLoop1)
                    ' Trim allows padded values such as " 128 ". Int32.Parse still throws on empty
                    ' or non-numeric text, and values above 255 only fail later, inside
                    ' Color.FromArgb.
                    intColourValue(intLoop1) = Int32.Parse(strColour.Trim())
                Next intLoop1

                ' Arguments 1 to 3 are the main text colour; the dimmed variant is derived from
                ' them rather than passed in.
                TextFColor = Color.FromArgb(255, intColourValue(1), intColourValue(2), intColourValue(3))

                ' Average brightness decides the direction of the dimmed colour. Light text is
                ' halved, and the division gives a Double that VB rounds back to Integer, so 255
                ' becomes 127.5 and then 128. Dark text is doubled instead.
                If (intColourValue(1) + intColourValue(2) + intColourValue(3)) / 3 > 128 Then
                    TextFColorGrey = Color.FromArgb(255, intColourValue(1) / 2, intColourValue(2) / 2, intColourValue(3) / 2) 'Text
                Else
                    ' Dark text is brightened by doubling, capped at 255. For example, (60, 100,
                    ' 150) averages about 103, which is not above 128, so the grey becomes (120,
                    ' 200, 255).
                    TextFColorGrey = Color.FromArgb(255, Math.Min(255, intColourValue(1) * 2), _
                        Math.Min(255, intColourValue(2) * 2), Math.Min(255, intColourValue(3) * 2)) 'Text Disabled
                End If

                ' The remaining triples follow in a fixed order (arguments 4-6, 7-9, 10-12, 13-15,
                ' 16-18, 19-21), so whatever passes these arguments must keep that order.
                BColor = Color.FromArgb(255, intColourValue(4), intColourValue(5), intColourValue(6)) 'Background
                ButtonFColor = Color.FromArgb(255, intColourValue(7), intColourValue(8), intColourValue(9)) 'Button Text & Slider
                Button1BColor = Color.FromArgb(255, intColourValue(10), intColourValue(11), intColourValue(12)) 'Button1 Back Colour
                Button2BColor = Color.FromArgb(255, intColourValue(13), intColourValue(14), intColourValue(15)) 'Button 2 Back Colour
                ButtonQBColor = Color.FromArgb(255, intColourValue(16), intColourValue(17), intColourValue(18)) 'Buttons Q Back Colour
                TitleFColor = Color.FromArgb(255, intColourValue(19), intColourValue(20), intColourValue(21)) 'Title Text

            Catch ex As Exception
                SetDefaultColors()

            End Try

        Else
            SetDefaultColors()

        End If

    End Sub

    ''' <summary>
    ''' Fallback palette used when the arguments are missing or invalid. Here the dimmed text colour
    ''' is given directly, not derived by the brightness rule.
    ''' </summary>
    Private Sub SetDefaultColors()
        TextFColor = Color.FromArgb(255, 102, 51, 255) 'Text
        TextFColorGrey = Color.FromArgb(255, 204, 102, 255) 'Text Disabled
        BColor = Color.FromArgb(255, 255, 255, 255) 'Background
        ButtonFColor = Color.FromArgb(255, 255, 255, 255) 'Button Text & Slider
        Button1BColor = Color.FromArgb(255, 102, 51, 255) 'Button1 Back Colour
        Button2BColor = Color.FromArgb(255, 51, 102, 255) 'Button 2 Back Colour
        ButtonQBColor = Color.FromArgb(255, 255, 51, 102) 'Buttons Q Back Colour
        TitleFColor = Color.FromArgb(255, 255, 51, 102) 'Title Text
    End Sub

    ''' <summary>
    ''' Bound to the older Closing event, whose CancelEventArgs lets a prompt stop the close. It
    ''' warns in two cases: mid-package, or on the report page with the report neither saved nor
    ''' printed. Then, whenever the record is unsaved and the user is past the menu, it writes the
    ''' resume state file.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'Handle case if user tries to close the application, give them 
        'the opportunity to cancel. If record not flagged for Submit
        'then assume lost...

        'The boss's report is now filled and it is a question of wether to
        'push it on with email, save the report to file, print it or just ignore it

        Dim strMessage As String, strCaption As String, btnDialog As DialogResult
        Dim intLoop1 As Integer

        ' Text for the mid-package warning; the report-page case below uses its own message but
        ' shares this caption.
        strMessage = _
                    rma.MyGetString("0476", "Although next time you open the advice package you will be able to pick up from where you left off, it is recommended that you finish it in one go to gain maximum benefit.  Are you sure you want to quit without completing the advice package?")
        strCaption = rma.MyGetString("0477", "Quit advice package without completing?")

        'Stopgap measure to give the program user a chance to cancel the exit if they haven't saved their report
        If Not recordFlag And whichPage > 0 And _
            trainingPath(whichPage) >= 0 Then
            ' Answering No cancels the close. The jump to skip still runs the state-saving block
            ' below, so the state file is written even when the user stays.
            btnDialog = MessageBox.Show(strMessage, strCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Select Case btnDialog
                Case DialogResult.No
                    'If they want to cancel the exit, put the buttons and answer boxes back on the screen
                    e.Cancel = True
                    GoTo skip
                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        ElseIf Not recordFlag And whichPage > 0 Then
            ' Reached when whichPage > 0 but the path slot is negative, meaning the user is on the
            ' final report page, so the question is about the unsaved report.
            btnDialog = MessageBox.Show(rma.MyGetString("0480", "Are you sure you want to quit without saving your report?"), strCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Select Case btnDialog
                Case DialogResult.No
                    'If they want to cancel the exit, put the buttons and answer boxes back on the screen
                    e.Cancel = True
                    GoTo skip
                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If

skip:

        'trainingstate.txt will contain the user name, the trainingselected, the current year and month for 
        'the training record, the last page and final page viewed (to draw the progress bar) and each of the reports

        If (Not recordFlag And whichPage > 0) Then
            ' The state file lives under the roaming application data folder; its State folder is
            ' made first when it is missing.
            Dim path As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorneZa\State\trainingstate.txt"
            Try
                Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
                ' This StreamWriter constructor overwrites any earlier state file rather than
                ' appending to it.
                Using sw As StreamWriter = New StreamWriter(path)
                    Dim strDate As String, whichDate As System.DateTime = System.DateTime.Now, intFinalPage As Integer = 0
                    strDate = whichDate.ToLongDateString()
                    ' The line order here is what ReadInTrainingData reads back: date, name,
                    ' location, ID, training caption, whichPage, first page, last page, then the
                    ' report lines. Changing one side without the other breaks resuming.
                    sw.Write(strDate & vbCrLf)
                    sw.Write(employeeDetails.Name & vbCrLf & employeeDetails.Location & vbCrLf & employeeDetails.EmployeeID & vbCrLf)
                    sw.Write(whichTraining & vbCrLf)
                    sw.Write(whichPage.ToString & vbCrLf)
                    ' Slot 0 holds the first page number of the chosen path, for example 8 for
                    ' furniture training.
                    sw.Write(trainingPath(0).ToString & vbCrLf)
                    'Work out the last possible page to be viewed
                    For intLoop1 = 1 To trainingPath.GetUpperBound(0)
                        ' Keeps the last positive slot, which is the final page of a contiguous
                        ' path. Furniture training, for example, gives 17. Page 0 is never counted
                        ' because the test is > 0.
                        If trainingPath(intLoop1) > 0 Then intFinalPage = trainingPath(intLoop1)
                    Next intLoop1

                    sw.Write(intFinalPage.ToString & vbCrLf)

                    'Write the saveable reports to file
                    For intLoop1 = 0 To TrainingMaterial.TrainingPages.Length - 1
                        ' Only pages with report text are written, each starting with '#'. A
                        ' report containing a line break, such as an appended user comment, spills
                        ' onto following lines without '#', and the reader appends those to the
                        ' same page.
                        If TrainingMaterial.TrainingPages(intLoop1).BossReport.Length > 0 Then
                            sw.Write("#" & TrainingMaterial.TrainingPages(intLoop1).BossReport & vbCrLf)
                        End If
                    Next intLoop1

                    sw.Close()
                End Using
            Catch
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Restores an unfinished session from the state file. The name fields are filled before the
    ''' user is asked. Yes restores the page position, path and reports and sets resumeTraining; No
    ''' deletes the file; any read or parse error ends in an apology message.
    ''' </summary>
    Private Sub ReadInTrainingData()
        'Routine to read training state out of file

        Dim path As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & _
            "\DorneZa\State\trainingstate.txt", strDate As String, strMessage As String
        Dim intPageLoop As Integer, strPageIn As String, intFirstPage As Integer, intFinalPage As Integer

        'trainingstate.txt will contain the user name, the trainingselected, the current year and month for 
        'the training record and each of the reports
        Dim btnDialog As DialogResult

        Try
            ' With no state file, the method does nothing and the session starts fresh.
            If My.Computer.FileSystem.FileExists(path) Then
                Using sr As StreamReader = New StreamReader(path)
                    'read the year and month
                    strDate = sr.ReadLine()

                    ' Line order must match what Form1_FormClosing wrote: date first, then the
                    ' three employee fields, then the training caption.
                    employeeDetails.Name = sr.ReadLine()
                    employeeDetails.Location = sr.ReadLine()
                    employeeDetails.EmployeeID = sr.ReadLine()
                    txtName.Text = employeeDetails.Name
                    txtLocation.Text = employeeDetails.Location
                    txtEmployeeID.Text = employeeDetails.EmployeeID
                    whichTraining = sr.ReadLine()

                    'ask if user wants to resume or start again

                    strMessage = rma.MyGetString("0481", "Last time you ran this software, on") & " " & strDate & ", " & rma.MyGetString("0482", "you partially completed this advice package.  Would you like to continue where you left off, or start from scratch?  Click Yes to continue, or No to start the training package from the beginning")
                    ' The date shown is the long date string saved at close time, so it appears in
                    ' the culture that was active when the file was written.
                    btnDialog = MessageBox.Show(strMessage, rma.MyGetString("0485", "Resume earlier training session?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Select Case btnDialog
                        Case DialogResult.Yes
                            'continue with partial training

                            'read in which page was last active
                            strPageIn = sr.ReadLine()
                            ' ReadLine returns Nothing at end of file, and Integer.Parse then
                            ' throws, so a truncated file lands in the Catch message.
                            whichPage = Integer.Parse(strPageIn)

                            'read in first viewable page and final viewable page
                            strPageIn = sr.ReadLine()
                            intFirstPage = Integer.Parse(strPageIn)
                            strPageIn = sr.ReadLine()
                            intFinalPage = Integer.Parse(strPageIn)

                            ' Rebuilds the path as consecutive page numbers from first to final.
                            ' For example, 8 to 17 fills slots 0 to 9 with 8 to 17. Slots beyond
                            ' keep their earlier values.
                            For intPageLoop = intFirstPage To intFinalPage
                                trainingPath(intPageLoop - intFirstPage) = intPageLoop
                            Next intPageLoop

                            ' Starts at -1 so the first '#' line goes to page 0. Reports are
                            ' placed on pages 0, 1, 2 and so on in file order, not back on the
                            ' pages they were saved from.
                            intPageLoop = -1

                            'loop through the file, reading in lines until it gets to the end

                            Do
                                'read in the next line
                                strPageIn = sr.ReadLine()
                                ' The loop runs until ReadLine returns Nothing at end of file; the
                                ' empty If branch just skips that final Nothing.
                                If strPageIn Is Nothing Then
                                Else
                                    ' An empty line, such as a blank line typed in a comment, is a
                                    ' continuation line like any other.
                                    If strPageIn.StartsWith("#") Then
                                        'increment to next page
                                        intPageLoop = intPageLoop + 1
                                        ' A continuation line before any '#' line would index page
                                        ' -1 and throw, so a valid file must start its report
                                        ' section with '#'.
                                        TrainingMaterial.TrainingPages(intPageLoop).BossReport = TrainingMaterial.TrainingPages(intPageLoop).BossReport & strPageIn.Substring(1)
                                    Else
                                        ' Continuation lines are joined on with no line break, so
                                        ' a restored multi-line report comes back as one line.
                                        TrainingMaterial.TrainingPages(intPageLoop).BossReport = TrainingMaterial.TrainingPages(intPageLoop).BossReport & strPageIn
                                    End If
                                End If
                            Loop Until strPageIn Is Nothing

                            'Close the file
                            sr.Close()

                            'Flag up that an earlier training period is being restarted - it should create ok...
                            resumeTraining = True

                        ' Starting from scratch discards the file, so the next launch will not ask
                        ' again.
                        Case DialogResult.No
                            sr.Close()
                            'delete the file
                            DeletePartialDataFile()

                        ' Only Yes or No can be returned by a YesNo box; this branch just closes
                        ' the reader.
                        Case DialogResult.Cancel
                            'shouldn't be possible but necessary for SELECT CASE
                            sr.Close()
                    End Select

                End Using
            End If
        Catch ex As Exception
            ' Also catches failures in the Yes branch after some fields, pages or reports have
            ' already been restored; those values stay as they are.
            MessageBox.Show(rma.MyGetString("0486", "Sorry, the partial training material could not be read.  Please start your training from the beginning."), rma.MyGetString("0487", "Couldn't read training state"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub


    ''' <summary>
    ''' AllPaintingInWmPaint and UserPaint must accompany DoubleBuffer for WinForms to paint the
    ''' form off-screen; UpdateStyles applies the new bits at once.
    ''' </summary>
    Public Sub EnableDoubleBuffering()
        ' Set the value of the double-buffering style bits to true.
        Me.SetStyle(ControlStyles.DoubleBuffer Or _
                    ControlStyles.UserPaint Or _
                    ControlStyles.AllPaintingInWmPaint, _
                    True)
        Me.UpdateStyles()
    End Sub

    ''' <summary>
    ''' Returns the form to its start screen and clears all session state. The final layout is only
    ''' lblIntro with the full-training button, relabelled and moved beneath it. The topic buttons
    ''' and the name, location and ID fields end up hidden even though they are shown earlier in the
    ''' method.
    ''' </summary>
    Private Sub Form1_OfferTraining()

        'Reset the form to the original state, to allow selection of 
        'type of training to be undertaken

        Dim intLoop As Integer
        'Hide all of the no longer required buttons...
        txtReport.Visible = False
        lblHeading.Visible = False
        btnReportSave.Visible = False
        btnPrint.Visible = False
        btnExitNoSubmit.Visible = False
        btnReturnMainMenu.Visible = False
        btnSubmitRecord.Visible = False
        btnResetPage.Visible = False

        'Put back the general buttons on the screen
        lblTitle.Visible = True
        lblTrainingMenu.Visible = True
        lblIntro.Visible = True
        lblQone.Visible = False
        lblQtwo.Visible = False
        lblQthree.Visible = False
        lblQfour.Visible = False
        Panel1.Visible = False
        Panel2.Visible = False
        Panel3.Visible = False
        Panel4.Visible = False
        lblName.Visible = True
        txtName.Visible = True

        btnCompleteTraining.Visible = True
        btnFurnitureTraining.Visible = True

        btnEnvironmentTraining.Visible = True
        btnComputerTraining.Visible = True
        btnHabitsTraining.Visible = True

        ' This assignment is immediately replaced by the next line, so the title ends up as the
        ' second string.
        lblTitle.Text = rma.MyGetString("0505", "Ergonomic training")

        lblTitle.Text = rma.MyGetString("0506", "Ergonomic advice")
        lblTrainingMenu.Visible = False

        lblLocation.Visible = False
        lblEmployeeID.Visible = False
        lblName.Visible = False
        txtName.Visible = False
        txtLocation.Visible = False
        txtEmployeeID.Visible = False

        btnCompleteTraining.Text = rma.MyGetString("0507", "Get started")
        ' Places the button directly under the intro text and 20 pixels narrower, so its caption
        ' changes size; AppearanceFunc then refits the fonts.
        btnCompleteTraining.Location = New Point(lblIntro.Left, lblIntro.Bottom)

        btnCompleteTraining.Width = lblIntro.Width - 20

        btnEnvironmentTraining.Visible = False
        btnFurnitureTraining.Visible = False

        btnComputerTraining.Visible = False
        btnHabitsTraining.Visible = False

        'Reset the training pages to "-1" - not yet viewed, and clear their reports
        For intLoop = 0 To 100
            ' Every slot is set to -1 so a shorter path still ends cleanly: after environment
            ' training fills slots 0 to 3, slot 4 reads -1 and the report follows page 7.
            trainingPath(intLoop) = -1
            TrainingMaterial.TrainingPages(intLoop).BossReport = ""
        Next intLoop

        whichPage = 0
        recordFlag = False      'Flag showing record has been saved
        ' Starting at question 0 makes Form1_DisplayQuestion load the page picture and the first
        ' question row.
        whichQuestion = 0       'Flag showing which question to be viewed

        ' Rerun because captions and sizes changed; the font fitting depends on each control's
        ' current text and bounds.
        AppearanceFunc()

    End Sub


    ''' <summary>
    ''' The caller must already have filled trainingPath. The details are stored first, then
    ''' Form1_ResetForm hides the menu and clears the answer rows, then the first page is drawn.
    ''' </summary>
    Private Sub Form1_StartTraining()

        'Add the name and credentials to the report, ready for completion
        employeeDetails.Add(txtName.Text, txtLocation.Text, txtEmployeeID.Text)

        Form1_ResetForm()

        Form1_DisplayQuestion()

    End Sub

    ''' <summary>
    ''' Two modes, chosen by trainingPath(whichPage). A page index of 0 or more reveals row
    ''' whichQuestion of that page; earlier rows stay visible, greyed, because controls are only
    ''' cleared when the page changes. A negative entry builds the final issues report instead.
    ''' Answer captions drop their first character, which is the +/- marker the click handlers read.
    ''' </summary>
    Private Sub Form1_DisplayQuestion()

        'Update whichPage
        'DON'T INCREMENT - MAKES BACKING UP PROBLEMATIC

        Dim intLoop1 As Integer, strReportText As String, strReportDivider As String, strUnderscore As String
        Dim intIssuesCount As Integer, whichEndDate As System.DateTime
        Dim strEndDate As String

        ' A negative slot marks the end of the chosen path and sends control to the report branch
        ' below.
        If trainingPath(whichPage) >= 0 Then
            lblTitle.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Title
            lblHeading.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Header

            '-----------------------------------------------------------------------------
            'What picture should go with this text? This is based on page number, not 
            'question number, so must be in this section of code, not the later one
            'wrt the radio buttons, which is nested.  Only display the picture on the 
            'first instance of a new page though...

            If whichQuestion = 0 Then
                ' The picture loads only when the first row appears, so it stays in place while
                ' later rows are added. Bitmap(Type, name) reads an image embedded in the assembly
                ' next to Form1's namespace and throws if it is absent.
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Picture.Length > 0 Then
                    picMain.Visible = True

                    picMain.Image = New Bitmap(Me.GetType, TrainingMaterial.TrainingPages(trainingPath(whichPage)).Picture)


                Else
                    picMain.Visible = False
                End If
            End If
            '-----------------------------------------------------------------------------

            If whichQuestion = 0 Then
                ' Nothing is answered yet on the first row, so there is nothing to reset; the
                ' button appears from the second row on.
                btnResetPage.Visible = False
                ' The active row is drawn in the normal text colour and the row before it in the
                ' dimmed colour, which marks how far through the page the user is.
                lblQone.ForeColor = TextFColor
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).QText.Length > 0 Then
                    lblQone.Visible = True
                    lblQone.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).QText
                End If
                ' Form1_ResetForm has already hidden all four buttons, so an empty answer text
                ' leaves that button hidden. This lets a question offer fewer than four answers.
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(0).Length > 0 Then
                    radQone1.Visible = True
                    radQone1.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(0).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(1).Length > 0 Then
                    radQone2.Visible = True
                    radQone2.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(1).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(2).Length > 0 Then
                    radQone3.Visible = True
                    radQone3.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(2).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(3).Length > 0 Then
                    radQone4.Visible = True
                    radQone4.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(3).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).PromptForComment Then
                    ' The comment box moves to the next row's label height, so it fills the space
                    ' below the current answers where the next question would appear.
                    txtUserInput.Location = New System.Drawing.Point(txtUserDefaultLocation.X, lblQtwo.Location.Y)
                    txtUserInput.Visible = True
                    txtUserInput.Focus()
                End If
            End If

            '------------------------------------------------------------------------------
            If whichQuestion = 1 Then
                ' From the second row on, Reset page lets the user clear the page and start it
                ' again.
                btnResetPage.Visible = True
                lblQone.ForeColor = TextFColorGrey
                lblQtwo.ForeColor = TextFColor
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).QText.Length > 0 Then
                    lblQtwo.Visible = True
                    lblQtwo.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).QText
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(0).Length > 0 Then
                    radQtwo1.Visible = True
                    radQtwo1.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(0).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(1).Length > 0 Then
                    radQtwo2.Visible = True
                    radQtwo2.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(1).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(2).Length > 0 Then
                    radQtwo3.Visible = True
                    radQtwo3.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(2).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(3).Length > 0 Then
                    radQtwo4.Visible = True
                    radQtwo4.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(3).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).PromptForComment Then
                    txtUserInput.Location = New System.Drawing.Point(txtUserDefaultLocation.X, lblQthree.Location.Y)
                    txtUserInput.Visible = True
                    txtUserInput.Focus()
                End If
            End If

            ' Third row: the second label is greyed and the third highlighted. Reset page is
            ' already visible from the second row.
            If whichQuestion = 2 Then
                lblQtwo.ForeColor = TextFColorGrey
                lblQthree.ForeColor = TextFColor
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).QText.Length > 0 Then
                    lblQthree.Visible = True
                    lblQthree.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).QText
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(0).Length > 0 Then
                    radQthree1.Visible = True
                    radQthree1.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(0).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(1).Length > 0 Then
                    radQthree2.Visible = True
                    radQthree2.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(1).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(2).Length > 0 Then
                    radQthree3.Visible = True
                    radQthree3.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(2).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(3).Length > 0 Then
                    radQthree4.Visible = True
                    radQthree4.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(3).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).PromptForComment Then
                    txtUserInput.Location = New System.Drawing.Point(txtUserDefaultLocation.X, lblQfour.Location.Y)
                    txtUserInput.Visible = True
                    txtUserInput.Focus()
                End If
            End If
            '-------------------------------------------------------------------------

            If whichQuestion = 3 Then
                ' Fourth row: the third label is greyed and the fourth highlighted.
                lblQthree.ForeColor = TextFColorGrey
                lblQfour.ForeColor = TextFColor
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).QText.Length > 0 Then
                    lblQfour.Visible = True
                    lblQfour.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).QText
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(0).Length > 0 Then
                    radQfour1.Visible = True
                    radQfour1.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(0).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(1).Length > 0 Then
                    radQfour2.Visible = True
                    radQfour2.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(1).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(2).Length > 0 Then
                    radQfour3.Visible = True
                    radQfour3.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(2).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(3).Length > 0 Then
                    radQfour4.Visible = True
                    radQfour4.Text = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(3).Substring(1)
                End If
                If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).PromptForComment Then
                    ' Unlike rows 0 to 2, the last row has no label below it to borrow a height
                    ' from, so the stored default location and size are used.
                    txtUserInput.Location = txtUserDefaultLocation
                    txtUserInput.Size = txtUserDefaultSize
                    txtUserInput.Visible = True
                    txtUserInput.Focus()
                End If
            End If

        Else
            'User has hit the end of the training package.  Next answer moves on to the display
            'boss's report page

            'Initialise strings...
            strReportText = ""
            ' Fixed-width rule printed under the heading. The email builder later sends it as the
            ' first body line, because it splits the report text from this line on.
            strUnderscore = "________________________________________________________________"
            intIssuesCount = 0

            ' Texts on this screen are fetched through rma, not TrainingMaterial, so they follow
            ' the chosen language.
            lblTitle.Text = rma.MyGetString("0509", "Advice package completed") & "..."
            lblHeading.Text = rma.MyGetString("0510", "You should now aim to put what you've learnt into practice.  If you noted any particular issues as you went through the advice, these are listed below.  You may find it useful to save or print them as a checklist to address as soon as possible")
            txtReport.Visible = True

            'bolding inspired by:
            'http://www.xtremevbtalk.com/showthread.php?t=248060&highlight=FontStyle+Bold

            whichEndDate = System.DateTime.Now
            ' The "f" pattern with invariant format info prints the date and short time in
            ' culture-independent English, whatever language the interface uses.
            strEndDate = whichEndDate.ToString("f", System.Globalization.DateTimeFormatInfo.InvariantInfo)

            ' The report always opens with this heading, a blank line, the rule and a blank line,
            ' even when no issues follow.
            strReportDivider = rma.MyGetString("0511", "Issues recorded on:") & " " & strEndDate & vbCrLf & strUnderscore & vbCrLf & vbCrLf

            strReportText = strReportDivider

            'Loop through training pages and pick up those with reports to include in the report
            For intLoop1 = 0 To TrainingMaterial.TrainingPages.Length - 1
                ' Only reports starting with '-' count as issues; the '-' is removed for display.
                ' For example, "-Chair too low" becomes "Chair too low" and adds 1 to
                ' intIssuesCount, while a report starting with '+' is left out.
                If TrainingMaterial.TrainingPages(intLoop1).BossReport.Length > 0 Then
                    If TrainingMaterial.TrainingPages(intLoop1).BossReport.Chars(0) = "-" Then

                        strReportText = strReportText & vbCrLf & TrainingMaterial.TrainingPages(intLoop1).BossReport.Substring(1) & vbCrLf
                        intIssuesCount = intIssuesCount + 1
                    End If
                End If
            Next intLoop1

            'If no reports - hey, what a clever boy/girl and all that good stuff...!!!
            If intIssuesCount = 0 Then
                ' With no '-' reports, a single "No issues recorded" line replaces the list, so
                ' the report never ends at the heading.
                strReportText = strReportText & vbCrLf & rma.MyGetString("0512", "No issues recorded") & vbCrLf
            End If

            'Font toggling based on:
            'http://www.microsoft.com/windows/reskits/webresources/default.mspx

            'ToolTip stuff... may not do...
            'http://msdn2.microsoft.com/en-us/library/cs8kscb3(VS.71).aspx

            Dim fonRegular As New Font(txtReport.Font, FontStyle.Regular)
            ' Both fonts derive from the report box's current font, so only the style differs
            ' between heading and body.
            Dim fonBold As New Font(txtReport.Font, FontStyle.Bold)

            ' The text must be in place before Find, because Find searches the box's current
            ' contents.
            txtReport.Text = strReportText

            txtReport.Font = fonRegular
            ' Looks up the localized heading in the report text and moves the caret to where it is
            ' found, as the start point for the bold font.
            txtReport.SelectionStart = txtReport.Find(rma.MyGetString("0511", "Issues recorded on:"))
            If txtReport.SelectionStart >= 0 Then
                txtReport.SelectionFont = fonBold
                ' Find throws under Mono when given no text, as when no name was entered.
                If employeeDetails.Display.Length > 0 AndAlso txtReport.Find(employeeDetails.Display) >= 0 Then
                    txtReport.SelectionFont = fonBold
                End If
            End If


            ' On the report page Reset page is hidden, and print, save and exit become the only
            ' actions; the Submit button is not shown here.
            btnResetPage.Visible = False

            'Enable printing, saving and exit options...
            btnPrint.Visible = True
            btnReportSave.Visible = True
            btnExitNoSubmit.Visible = True
            ' The Exit tooltip is replaced with report-page wording, keeping the text set at
            ' construction for other screens.
            ToolTip1.SetToolTip(btnExitNoSubmit, rma.MyGetString("0513", "Exit advice package without saving report"))

            'Note that a question has not been technically asked here as it is a page of info following 
            'the training...for the future, create a boss's report page at the end of the array
            'record and initialise as boss's report SEE: PAGE(34) (0 base)

        End If


        ' AppearanceFunc runs on every display so fonts are refitted to the new texts. Refresh
        ' paints straight away rather than waiting for the message loop.
        AppearanceFunc()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Clears every trace of the previous page. It hides the menu, shows the four panels with their
    ''' labels and answers hidden, re-enables and unchecks all sixteen answers, restores their grey
    ''' colours, and clears the comment box. Answer handlers call it before advancing a page, so
    ''' highlight colours never carry over to the next page's buttons.
    ''' </summary>
    Private Sub Form1_ResetForm()
        'User hasn't selected a training type, or has answered a specific 
        'question and moved onto a fresh screen to answer a question type
        'NOTE THAT ONLY ONE ANSWER BOX IS SHOWN...MULTIPLE VERSIONS ARE 
        'STILL TRUE/FALSE...

        'Deactivate main buttons
        lblHeading.Visible = True


        'Hide all initial buttons...
        btnCompleteTraining.Visible = False
        btnEnvironmentTraining.Visible = False
        btnFurnitureTraining.Visible = False
        btnComputerTraining.Visible = False
        btnHabitsTraining.Visible = False
        btnReportSave.Visible = False
        btnPrint.Visible = False
        btnExitNoSubmit.Visible = False
        btnReturnMainMenu.Visible = False
        btnSubmitRecord.Visible = False
        lblTrainingMenu.Visible = False
        lblName.Visible = False
        lblLocation.Visible = False
        lblEmployeeID.Visible = False
        txtName.Visible = False
        txtLocation.Visible = False
        txtEmployeeID.Visible = False
        lblIntro.Visible = False

        'Activate and deactivate on screen buttons
        Panel1.Visible = True
        ' Panels are shown while their contents stay hidden; Form1_DisplayQuestion later reveals
        ' only the label and buttons that have text.
        Panel2.Visible = True
        Panel3.Visible = True
        Panel4.Visible = True
        lblQone.Visible = False
        radQone1.Visible = False
        radQone2.Visible = False
        radQone3.Visible = False
        radQone4.Visible = False
        ' Re-enabling is needed because a click handler disables the other three answers of a row
        ' once one is chosen.
        radQone1.Enabled = True
        radQone2.Enabled = True
        radQone3.Enabled = True
        radQone4.Enabled = True

        lblQtwo.Visible = False
        radQtwo1.Visible = False
        radQtwo2.Visible = False
        radQtwo3.Visible = False
        radQtwo4.Visible = False
        radQtwo1.Enabled = True
        radQtwo2.Enabled = True
        radQtwo3.Enabled = True
        radQtwo4.Enabled = True

        lblQthree.Visible = False
        radQthree1.Visible = False
        radQthree2.Visible = False
        radQthree3.Visible = False
        radQthree4.Visible = False
        radQthree1.Enabled = True
        radQthree2.Enabled = True
        radQthree3.Enabled = True
        radQthree4.Enabled = True

        lblQfour.Visible = False
        radQfour1.Visible = False
        radQfour2.Visible = False
        radQfour3.Visible = False
        radQfour4.Visible = False
        radQfour1.Enabled = True
        radQfour2.Enabled = True
        radQfour3.Enabled = True
        radQfour4.Enabled = True
        picMain.Visible = False

        'Reset the user input boxes
        txtUserInput.Visible = False
        ' Clearing the comment box means a comment typed on one page is not appended to the next
        ' page's report.
        txtUserInput.Text = ""

        ' Each row's buttons sit in their own panel, so unchecking has to be done per row; a radio
        ' button only clears its siblings within the same container.
        radQone1.Checked = False
        radQone1.BackColor = Color.LightGray
        radQone1.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQone2.Checked = False
        radQone2.BackColor = Color.LightGray
        radQone2.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQone3.Checked = False
        radQone3.BackColor = Color.LightGray
        radQone3.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQone4.Checked = False
        radQone4.BackColor = Color.LightGray
        radQone4.ForeColor = Color.FromArgb(255, 65, 77, 77)

        radQtwo1.Checked = False
        radQtwo1.BackColor = Color.LightGray
        radQtwo1.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQtwo2.Checked = False
        radQtwo2.BackColor = Color.LightGray
        radQtwo2.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQtwo3.Checked = False
        radQtwo3.BackColor = Color.LightGray
        radQtwo3.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQtwo4.Checked = False
        radQtwo4.BackColor = Color.LightGray
        radQtwo4.ForeColor = Color.FromArgb(255, 65, 77, 77)

        radQthree1.Checked = False
        radQthree1.BackColor = Color.LightGray
        radQthree1.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQthree2.Checked = False
        radQthree2.BackColor = Color.LightGray
        radQthree2.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQthree3.Checked = False
        radQthree3.BackColor = Color.LightGray
        radQthree3.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQthree4.Checked = False
        radQthree4.BackColor = Color.LightGray
        radQthree4.ForeColor = Color.FromArgb(255, 65, 77, 77)

        radQfour1.Checked = False
        radQfour1.BackColor = Color.LightGray
        radQfour1.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQfour2.Checked = False
        radQfour2.BackColor = Color.LightGray
        radQfour2.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQfour3.Checked = False
        radQfour3.BackColor = Color.LightGray
        radQfour3.ForeColor = Color.FromArgb(255, 65, 77, 77)
        radQfour4.Checked = False
        radQfour4.BackColor = Color.LightGray
        radQfour4.ForeColor = Color.FromArgb(255, 65, 77, 77)

        txtReport.Visible = False

    End Sub

    ''' <summary>
    ''' Handles the first answer of question one. All sixteen answer handlers follow one pattern:
    ''' lock the other answers in the row, colour the choice green or red, store its report text,
    ''' add any comment, then either open the next row or advance a page and redraw. Only this
    ''' handler also checks resumeTraining.
    ''' </summary>
    Private Sub radQone1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQone1.Click

        'Don't use the selections if a resumed training period
        If resumeTraining = True Then
            ' Right after a resume, the first click here is dropped and the flag is cleared, so
            ' only later clicks record an answer.
            resumeTraining = False
            GoTo finished
        End If

        ' Click fires after the radio button has updated Checked, so this branch runs when the
        ' click left the button selected.
        If radQone1.Checked Then

            ' Locking the other answers stops the user from changing the choice; only
            ' Form1_ResetForm re-enables them.
            radQone2.Enabled = False
            radQone3.Enabled = False
            radQone4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            'ON FIRST REVISION OF PRESENTED WORDING, THIS ROUTINE WILL NO LONGER BE USED - BUT MAY BE USEFUL ELSEWHERE...MAY DO FUNKY THINGS WITH PICTURES...
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(0).Chars(0) = "+" Then
                ' The '+' prefix on the answer text marks a good answer; any other first character
                ' shows red.
                radQone1.BackColor = Color.LimeGreen
                radQone1.ForeColor = Color.White
            Else
                radQone1.BackColor = Color.Red
                radQone1.ForeColor = Color.White
            End If
            ' Refresh paints the colour at once, because the Sleep that follows blocks the UI
            ' thread for 50 ms.
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...
            TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).StorageText(0)

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).PromptForComment And txtUserInput.Text.Length Then
                ' `And txtUserInput.Text.Length` mixes a Boolean with an Integer: True becomes -1,
                ' and -1 And 5 gives 5, which is nonzero and so True. An empty box gives 0, so a
                ' comment is appended only when one was asked for and typed.
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                    rma.MyGetString("0522", "User comment:") & " " & txtUserInput.Text
            End If
            'Move to the next page as appropriate

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).GoNextQ(0) Then
                ' GoNextQ for the chosen answer decides whether the page goes on to its second
                ' question. False moves to the next page on the path instead.
                whichQuestion = 1
            Else
                ' Moving to the next step resets the row and clears the page's controls before
                ' drawing, because Form1_DisplayQuestion only adds rows.
                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            ' Called in both branches. It draws the next row, or the report once the path's next
            ' slot is -1.
            Form1_DisplayQuestion()
        Else
            ' Restores the other answers and grey colours when the click left this button
            ' unchecked.
            radQone2.Enabled = True
            radQone3.Enabled = True
            radQone4.Enabled = True

            radQone1.BackColor = Color.LightGray
            radQone1.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

finished:

    End Sub

    ''' <summary>
    ''' Same as radQone1_Click for the second answer, without the resume check. A first-row answer
    ''' assigns BossReport outright, so re-answering a reset page replaces the page's earlier report
    ''' text.
    ''' </summary>
    Private Sub radQone2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQone2.Click

        If radQone2.Checked Then

            radQone1.Enabled = False
            radQone3.Enabled = False
            radQone4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(1).Chars(0) = "+" Then
                radQone2.BackColor = Color.LimeGreen
                radQone2.ForeColor = Color.White
            Else
                radQone2.BackColor = Color.Red
                radQone2.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)


            'Write the answer to this question to the 'Boss's Report' page...
            TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).StorageText(1)

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                    rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If
            'Move to the next page as appropriate

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).GoNextQ(1) Then
                whichQuestion = 1
            Else

                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()

        Else
            radQone1.Enabled = True
            radQone3.Enabled = True
            radQone4.Enabled = True

            radQone2.BackColor = Color.LightGray
            radQone2.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Same first-row pattern for the third answer, using ButtonText(2), StorageText(2) and
    ''' GoNextQ(2).
    ''' </summary>
    Private Sub radQone3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQone3.Click

        If radQone3.Checked Then

            radQone1.Enabled = False
            radQone2.Enabled = False
            radQone4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(2).Chars(0) = "+" Then
                radQone3.BackColor = Color.LimeGreen
                radQone3.ForeColor = Color.White
            Else
                radQone3.BackColor = Color.Red
                radQone3.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...
            TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).StorageText(2)

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                     rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If
            'Move to the next page as appropriate

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).GoNextQ(2) Then
                whichQuestion = 1
            Else
                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()

        Else
            radQone1.Enabled = True
            radQone2.Enabled = True
            radQone4.Enabled = True

            radQone3.BackColor = Color.LightGray
            radQone3.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Same first-row pattern for the fourth answer, using index 3 throughout.
    ''' </summary>
    Private Sub radQone4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQone4.Click

        If radQone4.Checked Then
            radQone1.Enabled = False
            radQone2.Enabled = False
            radQone3.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).ButtonText(3).Chars(0) = "+" Then
                radQone4.BackColor = Color.LimeGreen
                radQone4.ForeColor = Color.White
            Else
                radQone4.BackColor = Color.Red
                radQone4.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...
            TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).StorageText(3)

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                    rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If
            'Move to the next page as appropriate

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(0).GoNextQ(3) Then
                whichQuestion = 1
            Else
                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            radQone1.Enabled = True
            radQone2.Enabled = True
            radQone3.Enabled = True

            radQone4.BackColor = Color.LightGray
            radQone4.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub


    ''' <summary>
    ''' First answer of question two. Unlike first-row handlers, later rows add to the page's report
    ''' instead of replacing it.
    ''' </summary>
    Private Sub radQtwo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQtwo1.Click

        If radQtwo1.Checked Then

            radQtwo2.Enabled = False
            radQtwo3.Enabled = False
            radQtwo4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(0).Chars(0) = "+" Then
                radQtwo1.BackColor = Color.LimeGreen
                radQtwo1.ForeColor = Color.White
            Else
                radQtwo1.BackColor = Color.Red
                radQtwo1.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...

            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(0).Length > 0 Then
                ' When the page already has text, the stored answer's first character is dropped
                ' before appending, so only the page's opening text keeps its '-' or '+' marker.
                ' For example, "-Chair too low" plus "-Desk too high" becomes "-Chair too lowDesk
                ' too high". An empty page keeps the whole text, marker included.
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(0).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(0)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                    rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).GoNextQ(0) Then
                ' GoNextQ True opens the third question on the same page; False advances to the
                ' next page on the path.
                whichQuestion = 2
            Else
                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            radQtwo2.Enabled = True
            radQtwo3.Enabled = True
            radQtwo4.Enabled = True

            radQtwo1.BackColor = Color.LightGray
            radQtwo1.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Second-row pattern for answer two: append with the marker rule, then branch on GoNextQ(1).
    ''' </summary>
    Private Sub radQtwo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQtwo2.Click

        If radQtwo2.Checked Then

            radQtwo1.Enabled = False
            radQtwo3.Enabled = False
            radQtwo4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(1).Chars(0) = "+" Then
                radQtwo2.BackColor = Color.LimeGreen
                radQtwo2.ForeColor = Color.White
            Else
                radQtwo2.BackColor = Color.Red
                radQtwo2.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...
            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(1).Length > 0 Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(1).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(1)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                     rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).GoNextQ(1) Then
                whichQuestion = 2
            Else
                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            radQtwo1.Enabled = True
            radQtwo3.Enabled = True
            radQtwo4.Enabled = True

            radQtwo2.BackColor = Color.LightGray
            radQtwo2.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Second-row pattern for answer three, using index 2.
    ''' </summary>
    Private Sub radQtwo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQtwo3.Click

        If radQtwo3.Checked Then

            radQtwo1.Enabled = False
            radQtwo2.Enabled = False
            radQtwo4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(2).Chars(0) = "+" Then
                radQtwo3.BackColor = Color.LimeGreen
                radQtwo3.ForeColor = Color.White
            Else
                radQtwo3.BackColor = Color.Red
                radQtwo3.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...

            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(2).Length > 0 Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(2).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(2)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                     rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).GoNextQ(2) Then
                whichQuestion = 2
            Else
                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            radQtwo1.Enabled = True
            radQtwo2.Enabled = True
            radQtwo4.Enabled = True

            radQtwo3.BackColor = Color.LightGray
            radQtwo3.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Second-row pattern for answer four, using index 3.
    ''' </summary>
    Private Sub radQtwo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQtwo4.Click

        If radQtwo4.Checked Then

            radQtwo1.Enabled = False
            radQtwo2.Enabled = False
            radQtwo3.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).ButtonText(3).Chars(0) = "+" Then
                radQtwo4.BackColor = Color.LimeGreen
                radQtwo4.ForeColor = Color.White
            Else
                radQtwo4.BackColor = Color.Red
                radQtwo4.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...

            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(3).Length > 0 Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(3).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).StorageText(3)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                      rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(1).GoNextQ(3) Then
                whichQuestion = 2
            Else
                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            radQtwo1.Enabled = True
            radQtwo2.Enabled = True
            radQtwo3.Enabled = True

            radQtwo4.BackColor = Color.LightGray
            radQtwo4.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Third-row pattern for answer one. Report text appends to the page using the same marker rule
    ''' as the second row.
    ''' </summary>
    Private Sub radQthree1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQthree1.Click

        If radQthree1.Checked Then

            radQthree2.Enabled = False
            radQthree3.Enabled = False
            radQthree4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(0).Chars(0) = "+" Then
                radQthree1.BackColor = Color.LimeGreen
                radQthree1.ForeColor = Color.White
            Else
                radQthree1.BackColor = Color.Red
                radQthree1.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...

            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(0).Length > 0 Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(0).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(0)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                     rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).GoNextQ(0) Then
                ' A True GoNextQ here opens the fourth and last row of the page.
                whichQuestion = 3
            Else
                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            radQthree2.Enabled = True
            radQthree3.Enabled = True
            radQthree4.Enabled = True

            radQthree1.BackColor = Color.LightGray
            radQthree1.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Third-row pattern for answer two, using index 1.
    ''' </summary>
    Private Sub radQthree2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQthree2.Click

        If radQthree2.Checked Then

            radQthree1.Enabled = False
            radQthree3.Enabled = False
            radQthree4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(1).Chars(0) = "+" Then
                radQthree2.BackColor = Color.LimeGreen
                radQthree2.ForeColor = Color.White
            Else
                radQthree2.BackColor = Color.Red
                radQthree2.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...

            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(1).Length > 0 Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(1).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(1)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                    rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).GoNextQ(1) Then
                whichQuestion = 3
            Else
                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            radQthree1.Enabled = True
            radQthree3.Enabled = True
            radQthree4.Enabled = True

            radQthree2.BackColor = Color.LightGray
            radQthree2.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Third-row pattern for answer three, using index 2.
    ''' </summary>
    Private Sub radQthree3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQthree3.Click

        If radQthree3.Checked Then

            radQthree1.Enabled = False
            radQthree2.Enabled = False
            radQthree4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(2).Chars(0) = "+" Then
                radQthree3.BackColor = Color.LimeGreen
                radQthree3.ForeColor = Color.White
            Else
                radQthree3.BackColor = Color.Red
                radQthree3.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...

            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(2).Length > 0 Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(2).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(2)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                    rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).GoNextQ(2) Then
                whichQuestion = 3
            Else
                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            radQthree1.Enabled = True
            radQthree2.Enabled = True
            radQthree4.Enabled = True

            radQthree3.BackColor = Color.LightGray
            radQthree3.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Third-row pattern for answer four, using index 3.
    ''' </summary>
    Private Sub radQthree4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQthree4.Click

        If radQthree4.Checked Then

            radQthree1.Enabled = False
            radQthree2.Enabled = False
            radQthree3.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).ButtonText(3).Chars(0) = "+" Then
                radQthree4.BackColor = Color.LimeGreen
                radQthree4.ForeColor = Color.White
            Else
                radQthree4.BackColor = Color.Red
                radQthree4.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...

            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(3).Length > 0 Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(3).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).StorageText(3)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                    rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(2).GoNextQ(3) Then
                whichQuestion = 3
            Else
                whichPage = whichPage + 1
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            radQthree1.Enabled = True
            radQthree2.Enabled = True
            radQthree3.Enabled = True

            radQthree4.BackColor = Color.LightGray
            radQthree4.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Fourth-row pattern for answer one. The report text appends with the same marker rule, and
    ''' the Else branch only restores this button's colours, leaving the other answers disabled.
    ''' </summary>
    Private Sub radQfour1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQfour1.Click

        If radQfour1.Checked Then

            radQfour2.Enabled = False
            radQfour3.Enabled = False
            radQfour4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(0).Chars(0) = "+" Then
                radQfour1.BackColor = Color.LimeGreen
                radQfour1.ForeColor = Color.White
            Else
                radQfour1.BackColor = Color.Red
                radQfour1.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...

            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(0).Length > 0 Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(0).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(0)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                     rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).GoNextQ(0) Then
                whichQuestion = 4
            Else
                whichPage = whichPage + 1
                'They're highlights colours so if question already answered the highlighting won't transfer given next question
                'has different colours (e.g. green/yellow here vs yellow/grey for original question) so better to reset the form
                'here - we may lose a couple of frames but it's better than a miscoloured button.
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            'when question number incremented a message should now be displayed which should have been cleared at the end of the 
            'procedure - therefore why more than one message is displayed at a time...

            radQfour1.BackColor = Color.LightGray
            radQfour1.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Fourth-row pattern for answer two, using index 1.
    ''' </summary>
    Private Sub radQfour2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQfour2.Click

        If radQfour2.Checked Then

            radQfour1.Enabled = False
            radQfour3.Enabled = False
            radQfour4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(1).Chars(0) = "+" Then
                radQfour2.BackColor = Color.LimeGreen
                radQfour2.ForeColor = Color.White
            Else
                radQfour2.BackColor = Color.Red
                radQfour2.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...

            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(1).Length > 0 Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(1).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(1)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                     rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).GoNextQ(1) Then
                whichQuestion = 4
            Else
                whichPage = whichPage + 1
                'They're highlights colours so if question already answered the highlighting won't transfer given next question
                'has different colours (e.g. green/yellow here vs yellow/grey for original question) so better to reset the form
                'here - we may lose a couple of frames but it's better than a miscoloured button.
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            'when question number incremented a message should now be displayed which should have been cleared at the end of the 
            'procedure - therefore why more than one message is displayed at a time...


            radQfour2.BackColor = Color.LightGray
            radQfour2.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Fourth-row pattern for answer three, using index 2.
    ''' </summary>
    Private Sub radQfour3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQfour3.Click

        If radQfour3.Checked Then

            radQfour1.Enabled = False
            radQfour2.Enabled = False
            radQfour4.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(2).Chars(0) = "+" Then
                radQfour3.BackColor = Color.LimeGreen
                radQfour3.ForeColor = Color.White
            Else
                radQfour3.BackColor = Color.Red
                radQfour3.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...

            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(2).Length > 0 Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(2).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(2)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                    rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).GoNextQ(2) Then
                whichQuestion = 4
            Else
                whichPage = whichPage + 1
                'They're highlights colours so if question already answered the highlighting won't transfer given next question
                'has different colours (e.g. green/yellow here vs yellow/grey for original question) so better to reset the form
                'here - we may lose a couple of frames but it's better than a miscoloured button.
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            'when question number incremented a message should now be displayed which should have been cleared at the end of the 
            'procedure - therefore why more than one message is displayed at a time...


            radQfour3.BackColor = Color.LightGray
            radQfour3.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Fourth-row pattern for answer four, using index 3. This one shows a good answer in
    ''' Color.Green rather than LimeGreen.
    ''' </summary>
    Private Sub radQfour4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQfour4.Click

        If radQfour4.Checked Then

            radQfour1.Enabled = False
            radQfour2.Enabled = False
            radQfour3.Enabled = False

            'Highlight answer in green or red depending on +/- code
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).ButtonText(3).Chars(0) = "+" Then
                radQfour4.BackColor = Color.Green
                radQfour4.ForeColor = Color.White
            Else
                radQfour4.BackColor = Color.Red
                radQfour4.ForeColor = Color.White
            End If
            Me.Refresh()
            'Flash the message up briefly
            System.Threading.Thread.Sleep(50)

            'Write the answer to this question to the 'Boss's Report' page...

            'If page is empty, use the page separator update - just path as above.  If page is not undefined
            'add to the report but miss the space (at start)

            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport.Length > 0 And _
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(3).Length > 0 Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(3).Substring(1)
            Else
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).StorageText(3)
            End If

            'If a comment has been asked for, and one has been entered then add this to the report along with the original answer
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).PromptForComment And txtUserInput.Text.Length Then
                TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport = _
                    TrainingMaterial.TrainingPages(trainingPath(whichPage)).BossReport & vbCrLf & _
                     rma.MyGetString("0522", "User comment:") & txtUserInput.Text
            End If

            'Move to the next page as appropriate
            If TrainingMaterial.TrainingPages(trainingPath(whichPage)).Questions(3).GoNextQ(3) Then
                whichQuestion = 4
            Else
                whichPage = whichPage + 1
                'They're highlights colours so if question already answered the highlighting won't transfer given next question
                'has different colours (e.g. green/yellow here vs yellow/grey for original question) so better to reset the form
                'here - we may lose a couple of frames but it's better than a miscoloured button.
                whichQuestion = 0
                Form1_ResetForm()
            End If

            Form1_DisplayQuestion()
        Else
            'when question number incremented a message should now be displayed which should have been cleared at the end of the 
            'procedure - therefore why more than one message is displayed at a time...


            radQfour4.BackColor = Color.LightGray
            radQfour4.ForeColor = Color.FromArgb(255, 65, 77, 77)
        End If

    End Sub

    ''' <summary>
    ''' Loads pages 0 to 22 into slots 0 to 22 and starts straight away, with no name check. After
    ''' Form1_OfferTraining this is the only menu button left visible, and whichTraining records its
    ''' relabelled caption.
    ''' </summary>
    Private Sub btnCompleteTraining_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompleteTraining.Click

        Dim intPage As Integer

        whichTraining = btnCompleteTraining.Text

        ' Slot 23 is left as it was; after Form1_OfferTraining it holds -1, so the report follows
        ' page 22.
        For intPage = 0 To 22
            trainingPath(intPage) = intPage
        Next

        Form1_StartTraining()

    End Sub

    ''' <summary>
    ''' Loads pages 4 to 7 into slots 0 to 3. Slots past the range keep their old values, so the -1
    ''' fill in Form1_OfferTraining must have run for the path to stop after page 7.
    ''' </summary>
    Private Sub btnEnvironmentTraining_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnvironmentTraining.Click


        Dim intPage As Integer

        whichTraining = btnEnvironmentTraining.Text

        ' A name is required before a topic path starts; location and ID may be left empty.
        If txtName.Text.Length > 0 Then
            For intPage = 4 To 7
                trainingPath(intPage - 4) = intPage
            Next
            Form1_StartTraining()
        Else
            MessageBox.Show(rma.MyGetString("0523", "Please enter at least your name before starting your training"), rma.MyGetString("0524", "Please enter your name"), MessageBoxButtons.OK, MessageBoxIcon.None)
        End If

    End Sub

    ''' <summary>
    ''' Loads pages 8 to 17 into slots 0 to 9 once a name is entered; the path ends at the first -1
    ''' slot.
    ''' </summary>
    Private Sub btnFurnitureTraining_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFurnitureTraining.Click


        Dim intPage As Integer

        whichTraining = btnFurnitureTraining.Text

        If txtName.Text.Length > 0 Then
            For intPage = 8 To 17
                trainingPath(intPage - 8) = intPage
            Next
            Form1_StartTraining()
        Else
            MessageBox.Show(rma.MyGetString("0523", "Please enter at least your name before starting your training"), rma.MyGetString("0524", "Please enter your name"), MessageBoxButtons.OK, MessageBoxIcon.None)
        End If
    End Sub

    ''' <summary>
    ''' Loads pages 18 to 29 into slots 0 to 11 once a name is entered.
    ''' </summary>
    Private Sub btnComputerTraining_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComputerTraining.Click

        Dim intPage As Integer

        whichTraining = btnComputerTraining.Text

        If txtName.Text.Length > 0 Then
            For intPage = 18 To 29
                trainingPath(intPage - 18) = intPage
            Next
            Form1_StartTraining()
        Else
            MessageBox.Show(rma.MyGetString("0523", "Please enter at least your name before starting your training"), rma.MyGetString("0524", "Please enter your name"), MessageBoxButtons.OK, MessageBoxIcon.None)
        End If
    End Sub

    ''' <summary>
    ''' Loads pages 30 to 36 into slots 0 to 6 once a name is entered.
    ''' </summary>
    Private Sub btnHabitsTraining_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHabitsTraining.Click


        Dim intPage As Integer

        whichTraining = btnHabitsTraining.Text

        If txtName.Text.Length > 0 Then
            For intPage = 30 To 36
                trainingPath(intPage - 30) = intPage
            Next

            Form1_StartTraining()

        Else
            MessageBox.Show(rma.MyGetString("0523", "Please enter at least your name before starting your training"), rma.MyGetString("0524", "Please enter your name"), MessageBoxButtons.OK, MessageBoxIcon.None)
        End If
    End Sub


    ''' <summary>
    ''' Turns the on-screen report into an email draft. It splits the text into lines,
    ''' percent-encodes each non-empty line, joins them with encoded line feeds, and opens a mailto:
    ''' URL with the system's default handler. If that fails, the report goes to the clipboard and a
    ''' mailto with a paste hint is tried; if that also fails, a message explains the fallbacks.
    ''' </summary>
    Private Sub btnSubmitRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitRecord.Click

        'Turn the report into a string that can be added to an email
        Dim strBody As String, strLineSplit() As String, intLoop1 As Integer, arrBreaks() As Char

        Dim strQuery As String

        'Get rid of carriage returns for mailto, replace with %0A%0a
        arrBreaks = CType(vbCrLf, Char())
        ' Splitting on both CR and LF leaves an empty element between each pair. For example,
        ' heading, CRLF, rule gives the heading at 0, an empty string at 1 and the rule at 2.
        ' Starting the loop at 2 therefore drops only the heading line.
        strLineSplit = txtReport.Text.Split(arrBreaks)

        'Clear the body text
        strBody = ""

        'Parse report, put the bits to be sent in the email into strBody
        For intLoop1 = 2 To strLineSplit.Length - 1
            If strLineSplit(intLoop1).Length > 0 Then
                ' EscapeDataString encodes spaces and reserved characters so each line survives
                ' inside the query string; %0A%0a is a line feed written twice, in both cases.
                strBody = strBody & Uri.EscapeDataString(strLineSplit(intLoop1)) & "%0A%0a"
            End If
        Next intLoop1


        'Launch the default email program with the body text populated

        Try

            'Create mailto: query string
            strQuery = "mailto:?subject=" & rma.MyGetString("0525", "Ergonomic Training Record for") & " " & employeeDetails.Display & "&body=" & strBody

            'Attempt to open user's default mail app
            System.Diagnostics.Process.Start(strQuery)

        Catch ex As Exception

            'Copy text to clipboard and receive user permission - needs to be renegotiated by user
            Try
                ' The True argument keeps the copied report on the clipboard after the application
                ' exits.
                Clipboard.SetDataObject(txtReport.Text, True)

                strQuery = "mailto:?subject=" & rma.MyGetString("0525", "Ergonomic Training Record for") & " " & employeeDetails.Display & "&body=" & rma.MyGetString("0526", "CLICK HERE AND PRESS CTRL-V TO PASTE YOUR REPORT HERE") & "%0A%0a"

                'Attempt to open user's default mail app
                System.Diagnostics.Process.Start(strQuery)

            Catch ex2 As Exception

                MessageBox.Show(rma.MyGetString("0527", "Sorry, I can't seem to open your default email application.  I've copied your report to the clipboard, so please create a new email message and press CTRL-V to paste the report into it.  Or, save and/or print your report"), rma.MyGetString("0528", "Couldn't open default email application"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End Try

        End Try
    End Sub

    ''' <summary>
    ''' Goes back to the menu and discards the session. If the record is unsaved, only a Yes answer
    ''' proceeds; No and Cancel leave the current page as it is.
    ''' </summary>
    Private Sub btnReturnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturnMainMenu.Click

        'New DialogResult is for this session, may regularise and assign throughout in the future 
        'depending on whether overall history of options required...

        Dim btnDialog As DialogResult

        'Stopgap measure to give the program user a chance to cancel the return to the main menu if they haven't saved their report
        If Not recordFlag Then
            btnDialog = MessageBox.Show(rma.MyGetString("0529", "Are you sure you want to return to the main menu without saving your training record?  Your ergonomic training record may be lost."), rma.MyGetString("0530", "Return"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case btnDialog
                Case DialogResult.Yes
                    'Go to the menu screen!
                    Form1_OfferTraining()
                Case Else
                    'don't do anything...re-run training menu...
            End Select
        Else
            Form1_OfferTraining()
        End If
    End Sub

    Private Sub btnExitNoSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExitNoSubmit.Click

        ' Close raises the Closing handler, which does all the prompting and state saving; this
        ' button adds nothing of its own.
        Me.Close()

        'If transaction is not aborted may need a further dialogue here to ask for a reason why it has been aborted

    End Sub

    ''' <summary>
    ''' Offers an RTF file named with the fixed prefix plus the date as yyMMdd. Only a successful
    ''' save marks the record as kept and removes the resume file; a failure explains the likely
    ''' causes and changes nothing.
    ''' </summary>
    Private Sub btnReportSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportSave.Click
        'New code for the button which saves the report to file
        Dim SaveFileDialog As New SaveFileDialog(), strFileName As String, whichDate As System.DateTime

        whichDate = System.DateTime.Now
        ' The "s" pattern gives yyyy-MM-ddTHH:mm:ss. After the hyphens are removed, characters 2
        ' to 7 are the two-digit year, month and day.
        strFileName = whichDate.ToString("s", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        strFileName = strFileName.Replace("-", "")
        '20070616T08:53:14
        strFileName = strFileName.Substring(2, 6)
        '070616
        SaveFileDialog.FileName = "DorneZaErgoTrainingReport_" & strFileName & ".rtf"

        If SaveFileDialog.ShowDialog() = DialogResult.OK Then
            Try

                ' SaveFile with only a path writes the rich text format, which matches the .rtf
                ' name offered.
                txtReport.SaveFile(SaveFileDialog.FileName)

                'Flag up that report has been successfully saved => recordFlag = True
                recordFlag = True
                'delete the partial data file
                DeletePartialDataFile()

            Catch exp As Exception

                MessageBox.Show(rma.MyGetString("0531", "Sorry, I couldn't save the report to the file specified.  Please check that you have permission to write to the selected directory, and that you specified a legal filename."), rma.MyGetString("0532", "Couldn't save report"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Removes the resume state file. Any error, including the file not existing, is ignored, so
    ''' callers can call this without checking first.
    ''' </summary>
    Private Sub DeletePartialDataFile()
        'delete the file
        Dim path As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & _
            "\DorneZa\State\trainingstate.txt"

        Try
            My.Computer.FileSystem.DeleteFile(path)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sends the report's plain text to the default printer through PrintClass. A print that raises
    ''' no exception counts like a save, setting recordFlag and removing the resume file.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        'Print report button - prints report to default printer.  An alternative is to use
        'http://www.codeproject.com/dotnet/GRTreport3.asp

        'Try the easy way first!  Another page viewed advice needed to perfect this printout BUT tried and tested code is 
        'good if you're in a rush...

        Try

            Dim aPrintClass As New PrintClass(txtReport.Text)

            ' The font is set before Print so the printout uses Verdana 11 rather than the
            ' on-screen report font.
            aPrintClass.Font = New Drawing.Font("Verdana", 11)

            'Should print just this text to the default printer - improvement would get the user to select printer...
            aPrintClass.Print()

            'Flag up that the report has been printed => recordFlag = True
            recordFlag = True
            'delete the partial data file
            DeletePartialDataFile()

        Catch ex As Exception

            MessageBox.Show(rma.MyGetString("0533", "Sorry, I couldn't print the report to your default printer.  Please save the report and print it manually."), rma.MyGetString("0534", "Couldn't print report"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try


    End Sub

    ''' <summary>
    ''' Restarts the current page from its first row. BossReport is not cleared here; the first-row
    ''' answer handlers overwrite it when the page is answered again.
    ''' </summary>
    Private Sub btnResetPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetPage.Click

        whichQuestion = 0       'Flag showing which question to be viewed
        Form1_ResetForm()
        Form1_DisplayQuestion()

    End Sub


    ''' <summary>
    ''' Works in two passes over the form's direct child controls; controls inside the panels are
    ''' not visited. The first pass applies the colour fields by control type and name. The second
    ''' groups controls by their current font size, finds the largest size that fits every control
    ''' in a group, and gives the whole group that size.
    ''' </summary>
    Private Sub AppearanceFunc()
        'This function reads in the form's Colours from the params (set as module scope variables)
        'and changes the look of the Controls in the current form...
        ''write a routine which impacts on all aspects of the form - this may be because all of the texts and buttons are of the same size - 
        'useful time saver BUT will have to be imported again into other sections of the program

        Dim ctl As Control
        Dim intLoop As Integer


        ' Layout is suspended so the many colour and font changes trigger one layout pass at
        ' ResumeLayout.
        Me.SuspendLayout()

        'Reset Background to background colour
        Me.BackColor = BColor

        'Label loop to set backgrounds and text
        For Each ctl In Me.Controls

            ' Labels, including link labels, take the background colour. Question labels skip the
            ' foreground step, keeping the active or dimmed colour that Form1_DisplayQuestion
            ' chose.
            If TypeOf ctl Is Label Then
                ctl.BackColor = BColor
                If ctl.Name.Contains("lblTitle") Then
                    ctl.ForeColor = TitleFColor
                ElseIf ctl.Name.Contains("lblQ") Then
                    Continue For
                ElseIf ctl.Name.Contains("lblHeading") Then
                    ctl.ForeColor = TitleFColor
                Else
                    ctl.ForeColor = TextFColor
                End If
            End If

            ' Covers Button controls only; radio buttons are a different type, so their colours
            ' come from Form1_ResetForm and the click handlers.
            If TypeOf ctl Is Button Then
                If ctl.Name.Contains("radQ") Then
                    ctl.ForeColor = ButtonFColor
                    ctl.BackColor = ButtonQBColor
                Else
                    ctl.ForeColor = ButtonFColor
                    ctl.BackColor = Button1BColor
                End If
            End If

        Next

        'Loop for the fonts

        'Look through the label array and make a master list of fontsizes
        'Then find the smallest text that sits within the button, text etc.
        'Use that size to say that size is ok and use it for all buttons

        Dim FontSizeList As New ArrayList
        ' Builds the list of distinct font sizes among non-text-box controls; each size becomes
        ' one group, fitted together.
        For Each ctl In Me.Controls
            If Not TypeOf ctl Is RichTextBox And _
                Not TypeOf ctl Is TextBox Then
                If Not FontSizeList.Contains(ctl.Font.Size) Then
                    FontSizeList.Add(ctl.Font.Size)
                End If
            End If
        Next

        ' Parallel to FontSizeList: slot n will hold the fitted size for the group whose
        ' original size is at index n.
        Dim FontTestList(FontSizeList.Count - 1) As Single

        'go through each font size in the FontSizeList(intLoop)
        Dim intLoop2 As Integer

        For intLoop = 0 To FontSizeList.Count - 1
            Dim ctlFontTestList As New ArrayList
            For Each ctl In Me.Controls
                If ctl.Font.Size = FontSizeList(intLoop) And _
                    Not TypeOf ctl Is RichTextBox And _
                    Not TypeOf ctl Is TextBox Then
                    'selects buttons etc. only
                    ctlFontTestList.Add(ctl)
                End If
            Next
            'so have the labels with the right font size...

            Dim sngFontPass As Single, ctlLocalLabel As Control, grLocalLabel As Graphics, paintRect As Rectangle
            ' Seeds the pass value with the group's original size. It is not reset per control, so
            ' a control where nothing fits inherits the previous control's result.
            sngFontPass = FontSizeList(intLoop)
            'passed as base size

            Dim testFontsize(ctlFontTestList.Count - 1) As Single  'array of font sizes
            Dim testFont As Font, testFontsizeEach As Single

            'Loop through all of the labels in the array for one font size...
            For intLoop2 = 0 To ctlFontTestList.Count - 1
                'Test label
                ctlLocalLabel = ctlFontTestList(intLoop2)
                ' Measurement uses each control's own graphics and display rectangle, so results
                ' depend on the control's current size and screen resolution.
                grLocalLabel = ctlLocalLabel.CreateGraphics
                paintRect = ctlLocalLabel.DisplayRectangle

                ' Tries sizes from 5 up to the original plus 5 in half-point steps; an original of
                ' 10 tests 5, 5.5 and so on up to 15. Because the sizes rise, the last one that
                ' fits wins.
                For testFontsizeEach = 5 To FontSizeList(intLoop) + 5 Step 0.5
                    testFont = New Font(ctlLocalLabel.Font.FontFamily, testFontsizeEach, ctlLocalLabel.Font.Style)

                    If TypeOf ctlLocalLabel Is Button Then
                        ' Buttons leave margin: text wraps at 85% of the width and must stay under
                        ' 60% of the height. A 200 by 40 button wraps at 170 pixels and needs a
                        ' measured height under 24.
                        If grLocalLabel.MeasureString(ctlLocalLabel.Text, testFont, CInt(paintRect.Width * 0.85)).Height < paintRect.Height * 0.6 Then
                            sngFontPass = testFontsizeEach
                        End If
                    Else
                        ' Other controls get a tighter margin: wrap at width minus 6, height under
                        ' the control's height minus 2.
                        If grLocalLabel.MeasureString(ctlLocalLabel.Text, testFont, paintRect.Width - 6).Height < paintRect.Height - 2 Then
                            sngFontPass = testFontsizeEach
                        End If
                    End If
                    testFont.Dispose()

                Next testFontsizeEach
                grLocalLabel.Dispose()
                testFontsize(intLoop2) = sngFontPass

            Next intLoop2
            ' The group's size is the smallest of its controls' best fits, starting from a ceiling
            ' of 100, so every control sharing the original size gets text that fits.
            sngFontPass = 100
            For intLoop2 = 0 To testFontsize.Length - 1
                'If old font size bigger than new then set font size to new/smaller font
                If testFontsize(intLoop2) < sngFontPass Then
                    sngFontPass = testFontsize(intLoop2)
                End If
            Next
            FontTestList(intLoop) = sngFontPass

        Next

        'So now you have a loop which should change the font size of all of the elements in the window to the size/largest that fits the window and gives the same array size as the previous..

        For Each ctl In Me.Controls

            If Not TypeOf ctl Is RichTextBox And _
               Not TypeOf ctl Is TextBox Then
                ' Each control looks up its group by its current font size, before the new font
                ' replaces it. Since the fitted sizes become the next call's originals, each run
                ' starts from the previous result.
                intLoop = FontSizeList.IndexOf(ctl.Font.Size)
                ctl.Font = New Font(ctl.Font.FontFamily, FontTestList(intLoop), ctl.Font.Style)
            End If

        Next

        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Starts the link's LinkData through the shell, which opens it in the default browser; any
    ''' failure shows a message with the address to type in instead.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'Opens the user's browser, if we can.
        'Otherwise it raises a warning.

        Dim ProcessInfo As ProcessStartInfo

        Try

            'Starts the URL with the user's default browser.
            ProcessInfo = New ProcessStartInfo(e.Link.LinkData.ToString)
            System.Diagnostics.Process.Start(ProcessInfo)

        Catch

            'If the user doesn't have a browser, show the link.
            MessageBox.Show(rma.MyGetString("0535", "Sorry, DorneZa couldn't open your default web browser.  Please open a browser and visit www.DorneZa.example to find out more about our award-winning software"))

        End Try

    End Sub

    ''' <summary>
    ''' Same as LinkLabel1_LinkClicked, for the second link.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        'Opens the user's browser, if we can.
        'Otherwise it raises a warning.

        Dim ProcessInfo As ProcessStartInfo

        Try

            'Starts the URL with the user's default browser.
            ProcessInfo = New ProcessStartInfo(e.Link.LinkData.ToString)
            System.Diagnostics.Process.Start(ProcessInfo)

        Catch

            'If the user doesn't have a browser, show the link.
            MessageBox.Show(rma.MyGetString("0535", "Sorry, DorneZa couldn't open your default web browser.  Please open a browser and visit www.DorneZa.example to find out more about our award-winning software"))

        End Try

    End Sub

End Class
