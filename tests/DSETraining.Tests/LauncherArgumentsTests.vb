' Checks that the launcher's arguments, a name followed by seven RGB triples, colour the main form
' and fill in the employee's name, and that a malformed colour list falls back to the default
' palette.
Imports DSETraining

Public Class LauncherArgumentsTests

    ''' <summary>
    ''' The first test reads the triples in order as intro text, background, button text, button
    ''' back, two unchecked ones, and title text.
    ''' </summary>
    Private Const Navy As String = "255 255 255  0 0 128  255 255 0  200 0 0  0 120 0  0 0 200  255 200 0"

    Private Shared Function Args(ByVal strName As String, ByVal strColours As String) As String()
        ' Splitting on spaces with empty entries removed makes the double spaces between triples
        ' harmless, and the name stays one argument.
        Return {strName}.Concat(strColours.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)).ToArray()
    End Function

    Private Shared Sub AssertColour(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer, ByVal c As Color)
        Assert.Equal(Color.FromArgb(255, r, g, b).ToArgb(), c.ToArgb())
    End Sub

    <Fact>
    Public Sub LauncherColoursAndNameReachTheForm()
        Fresh()
        SetLauncherArgs(Args("Ann Smith", Navy))
        RunOnUi(Sub()
                    Dim f = StartProgram()
                    AssertColour(0, 0, 128, f.BackColor)
                    AssertColour(255, 255, 255, f.lblIntro.ForeColor)
                    AssertColour(0, 0, 128, f.lblIntro.BackColor)
                    AssertColour(255, 200, 0, f.lblTitle.ForeColor)
                    AssertColour(255, 255, 0, f.btnCompleteTraining.ForeColor)
                    AssertColour(200, 0, 0, f.btnCompleteTraining.BackColor)
                    AssertColour(128, 128, 128, f.TextFColorGrey)
                    f.btnCompleteTraining.PerformClick()
                    Assert.Equal("Ann Smith", f.employeeDetails.Name)
                    f.recordFlag = True
                End Sub)
    End Sub

    <Fact>
    Public Sub DarkTextIsDimmedByDoubling()
        Fresh()
        ' Substring(11) drops the first "255 255 255", so 60 100 150 becomes the first triple;
        ' each part is expected doubled and capped: 120, 200 and 300 capped to 255.
        SetLauncherArgs(Args("Ann Smith", "60 100 150" & Navy.Substring(11)))
        RunOnUi(Sub()
                    Dim f = StartProgram()
                    AssertColour(120, 200, 255, f.TextFColorGrey)
                End Sub)
    End Sub

    <Theory>
    <InlineData("255 255 255  0 0 128  255 255 0  200 0 0  0 120 0  0 0 200  255 200")>
    <InlineData("255 255 255  0 0 128  255 255 0  200 0 0  0 120 0  0 0 200  255 200 abc")>
    <InlineData("255 255 255  0 0 128  255 255 0  200 0 0  0 120 0  0 0 200  255 200 256")>
    Public Sub BadArgumentsGiveTheDefaultPalette(ByVal strColours As String)
        Fresh()
        SetLauncherArgs(Args("Ann Smith", strColours))
        RunOnUi(Sub()
                    Dim f = StartProgram()
                    AssertColour(255, 255, 255, f.BackColor)
                    AssertColour(102, 51, 255, f.lblIntro.ForeColor)
                    AssertColour(204, 102, 255, f.TextFColorGrey)
                End Sub)
    End Sub

End Class
