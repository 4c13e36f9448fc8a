' Checks how the program picks its interface language from the translation files in the resources
' folder and from the language saved in the registry. Each test starts from Fresh, DialogAnswerer
' answers the language picker, and the choice is checked in Form1's captions and in the registry
' value Language.
Imports System.IO
Imports System.Resources
Imports DSETraining

Public Class LanguageTests

    ''' <summary>
    ''' The assertions below read key 0448 back as the title, 0507 as the start button and
    ''' startbutton as the first answer; keys left out, such as the Submit caption, stay in English.
    ''' </summary>
    Private Shared Sub WriteGerman()
        Using rw As New ResourceWriter(Path.Combine(ResourcesPath, "resource.de-DE.resources"))
            rw.AddResource("0448", "Ergonomie-Schulung")
            rw.AddResource("0507", "Los geht's")
            rw.AddResource("startbutton", "Beginnen")
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartOffersTheLanguagesAndUsesAndKeepsTheChoice()
        Fresh()
        WriteGerman()
        RunOnUi(Sub()
                    Using dlg As New DialogAnswerer("OK|German (Germany)")
                        Dim f = StartProgram()
                        Assert.Equal({"Language"}, dlg.Captions)
                        ' The list holds English (United Kingdom) and the culture of the German
                        ' file, with English preselected.
                        Assert.Equal({"English (United Kingdom);German (Germany) selected English (United Kingdom)"}, dlg.Offered)
                        Assert.Equal("Los geht's", f.btnCompleteTraining.Text)
                        Assert.Equal("Submit", f.btnSubmitRecord.Text)
                        f.btnCompleteTraining.PerformClick()
                        Assert.Equal("Beginnen", f.radQone1.Text)
                        ' Introduction has no key in the file, so the title stays in English.
                        Assert.Equal("Introduction", f.lblTitle.Text)
                    End Using
                End Sub)
        Assert.Equal("de-DE", RegistryAccess.GetStringRegistryValue("Language", "default"))

        ' The saved choice matches the file: no picker, and the keyed texts come from the file.
        RunOnUi(Sub()
                    Using dlg As New DialogAnswerer()
                        ' Form1 is built but not shown, so its Load does not run: the title comes
                        ' from the file at construction, while the start button keeps its built-in
                        ' caption.
                        Dim f As New Form1
                        Assert.Empty(dlg.Captions)
                        Assert.Equal("Ergonomie-Schulung", f.lblTitle.Text)
                        Assert.Equal("Full ergonomic training", f.btnCompleteTraining.Text)
                        f.Dispose()
                    End Using
                End Sub)
    End Sub

    ''' <summary>
    ''' Starts the program and checks that it asks nothing and runs in English.
    ''' </summary>
    Private Shared Sub StartsInEnglishWithoutAsking()
        RunOnUi(Sub()
                    Using dlg As New DialogAnswerer()
                        Dim f = StartProgram()
                        Assert.Empty(dlg.Captions)
                        Assert.Equal("Ergonomic advice", f.lblTitle.Text)
                        Assert.Equal("en-GB", Threading.Thread.CurrentThread.CurrentUICulture.Name)
                    End Using
                End Sub)
    End Sub

    <Fact>
    Public Sub WithoutTranslationsEnglishIsChosenAndSaved()
        Fresh()
        StartsInEnglishWithoutAsking()
        Assert.Equal("en-GB", RegistryAccess.GetStringRegistryValue("Language", "default"))
    End Sub

    <Fact>
    Public Sub AFileNamedForNoCultureStartsInEnglish()
        Fresh()
        ' The name english is not a culture name, so this file offers no language to pick.
        Using rw As New ResourceWriter(Path.Combine(ResourcesPath, "resource.english.resources"))
            rw.AddResource("0506", "Advice")
        End Using
        StartsInEnglishWithoutAsking()
    End Sub

End Class
