''' <summary>
''' Module members are shared program-wide and filled only by Init. TrainingPages and logoImage
''' therefore hold no page content until Init has run at least once.
''' </summary>
Module TrainingMaterial

    'The following arrays are used to define the various training pages shown to the user.  This is to save
    'storing and navigating vast amounts of constant text stuffed away in resource files.  

    'Each page in the array is defined by several variables.  Pages with questions attached
    'contain up to 5 possible questions, each of which can have up to 4 possible answers. The storage text
    'array is used to contain the text which will be appended to the issues report only if the associated
    'question is answered in a particular way.  There is also a go-next-question array which sits alongside
    'this, marking which answers lead on to the page's next question.


    Public TrainingPages(100) As Page 'definition of training array


    ''' <summary>
    ''' Init assigns this on every call, so it stays Nothing until Init runs. It holds a bare file
    ''' name with no folder, in the same form as the Picture names given to each page.
    ''' </summary>
    Public logoImage As String 'defines filename of logo image


    'sub Init reads in all the strings into an array, cycling through each page one by
    'one and adding all the text.  Blanking unused parts of the array.
    Sub Init()

        ' This is a plain file name, like every Picture value below. Nothing here checks that the
        ' file exists.
        logoImage = "PM_Logo_nooutline.png"

        'blanks all array buttons
        For i = 0 To TrainingPages.Length - 1
            ' TrainingPages is declared with upper bound 100, so Length is 101 and i runs from 0
            ' to 100. Each slot gets a brand-new Page, so calling Init a second time discards
            ' everything the previous pages held. Only indices 0 to 22 receive content further
            ' down; every other slot keeps the blank values written in this loop.
            TrainingPages(i) = New Page
            ' Empty strings are stored rather than leaving Nothing, so reading any of these fields
            ' on any page yields a string. Pages below that never assign Picture keep this empty
            ' value: indices 2, 4, 19, 21 and 22.
            TrainingPages(i).Header = ""
            TrainingPages(i).Picture = ""
            TrainingPages(i).Title = ""
            ' No page block below assigns BossReport, so after Init it is empty on every page.
            TrainingPages(i).BossReport = ""
            ' j runs 0 to 4, so the Questions array inside Page must accept index 4 or this line
            ' throws IndexOutOfRangeException. The pages below use question indices 0 to 3 at
            ' most.
            For j = 0 To 4
                ' Every page and question slot gets its own QuestionClass object, so setting a
                ' field on one page's question never alters another page's question.
                TrainingPages(i).Questions(j) = New QuestionClass
                TrainingPages(i).Questions(j).QText = ""
                ' PromptForComment starts False everywhere. Only the Submit/Skip questions below
                ' switch it on.
                TrainingPages(i).Questions(j).PromptForComment = False
                ' ButtonText, GoNextQ and StorageText are parallel arrays indexed by the same
                ' answer position k. ButtonText(k), StorageText(k) and GoNextQ(k) together
                ' describe one answer button. k reaches 4, so all three arrays must accept index
                ' 4, although the pages below use answer indices 0 to 3 at most.
                For k = 0 To 4
                    TrainingPages(i).Questions(j).ButtonText(k) = ""
                    ' False is the default for every answer. The pages below set True only on the
                    ' answers that lead on to the page's next question, so any answer left
                    ' unmentioned is not marked to go on.
                    TrainingPages(i).Questions(j).GoNextQ(k) = False
                    ' An empty StorageText means choosing that answer contributes no report text.
                    ' For example, "Yes" to the lighting question on index 5 never has its
                    ' StorageText(0) assigned and so stays empty.
                    TrainingPages(i).Questions(j).StorageText(k) = ""
                Next
            Next
        Next

        '------------------------ Introduction page ------------------------------------

        Dim PN As Integer = 0

        ' PN starts at 0 and each later block increments it before filling, so the block headed
        ' "Page N" writes TrainingPages(N - 1). For example, "page 6" fills index 5, and the final
        ' "page 23" block fills index 22.
        TrainingPages(PN).Picture = "montage2.jpg"
        ' Every displayed string comes from Form1.rma.MyGetString with a key first and the English
        ' wording second. Page texts use numbered keys such as "0000", while button captions reuse
        ' named keys such as "startbutton", "nextbutton", "yesbutton" and "nobutton" across many
        ' pages.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0000", "Introduction")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0001", "Using a computer hardly ranks as an extreme activity, so it's easy to ignore the risks it carries.  However, various health problems have been linked to bad posture, poor working habits, inadequate furniture and using computers for long periods.  The ergonomic advice this software provides will help you to protect yourself from developing such problems")
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0002", "The next few pages will introduce the sorts of health problems that can develop and briefly explain how and why they occur.  Please click Start to begin")
        ' The sign character is concatenated in front of whatever MyGetString returns, so it is
        ' part of the stored string. Throughout this module, "+" marks answers that report no
        ' issue and the Skip buttons. "-" marks answers that record an issue and the Submit
        ' buttons. This page has a single question whose only button has GoNextQ(0) left False.
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("startbutton", "Start")

        ' These three assignments replace the values set just above. After Init, the introduction
        ' page holds what MyGetString returns for keys "0003", "0004" and the second "startbutton"
        ' call. The English wording passed with them is identical to the first set.
        TrainingPages(PN).Header = Form1.rma.MyGetString("0003", "Using a computer hardly ranks as an extreme activity, so it's easy to ignore the risks it carries.  However, various health problems have been linked to bad posture, poor working habits, inadequate furniture and using computers for long periods.  The ergonomic advice this software provides will help you to protect yourself from developing such problems")
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0004", "The next few pages will introduce the sorts of health problems that can develop and briefly explain how and why they occur.  Please click Start to begin")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("startbutton", "Start")

        '--------------------- Page 2 -------------------------------------------------

        PN = PN + 1
        ' Index 1 is the first page with several questions. They are filled contiguously from
        ' Questions(0) upward, the same layout every later page follows.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0005", "What kinds of health problems?")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0006", "Computer-related health problems include aches and pains in the back, neck, arms, wrists, hands and fingers.  These problems are known by various names, such as Musculoskeletal Disorders (MSD) or Repetitive Strain Injuries (RSI).  Other problems include fatigue, stress, tired eyes and headaches")
        ' The order of Title, Header and Picture assignments within a page does not matter,
        ' because each writes a separate field of the same Page object.
        TrainingPages(PN).Picture = "montage2.jpg"

        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0007", "Poor computer habits and furniture can sometimes cause these health problems in the first place.  However, often an initial problem such as a sports injury or accident is subsequently made worse by poor computer habits")
        ' On information-only pages, each question has just one "Next" button at index 0 and no
        ' StorageText, so passing through them adds nothing to the report.
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        ' Marking Next on question 0 chains it to question 1. On this page the chain runs 0 to 1
        ' to 2 to 3, with question 3's Next left unmarked.
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0008", "Computer-related health problems range from occasional mild discomfort to severe pain and even long-term disabilities that can greatly affect your life.  Most problems develop gradually, so it's vital to spot the early warning signs and seek help sooner rather than later")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(1).GoNextQ(0) = True

        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0009", "Prevention is better than cure.  You should always try to maintain a good posture and adopt healthy working habits.  Staying fit, active and at a healthy weight will also reduce your risk")
        TrainingPages(PN).Questions(2).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(2).GoNextQ(0) = True

        TrainingPages(PN).Questions(3).QText = Form1.rma.MyGetString("0010", "Many people particularly worry about the effect of computer use on their eyes, but there is no evidence that it causes any damage.  However, staring at a screen for long periods can lead to tired eyes and headaches")
        ' GoNextQ(0) is not set here, so this Next keeps the False default and is the one button
        ' on the page not marked to lead on to another question. This is consistent with question
        ' 3 being the last one filled.
        TrainingPages(PN).Questions(3).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")

        '---------------- Page 3 ----------------------------------------

        PN = PN + 1
        ' No Picture is assigned on this page, so it keeps the empty string from the blanking
        ' loop.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0011", "Causes of Health Problems")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0012", "Many computer-related health problems are caused by spending too long in a static position.  Although you might think your muscles only get tired during exercise, fatigue can also build up when your muscles are tensed but not moving much")

        ' Same four-question Next chain as the previous page: questions 0 to 2 are marked to go on
        ' and question 3 is not.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0013", "The muscles in your forearms, wrists and hands will be tensed while you type or mouse.  So will your shoulder and neck muscles as they support your arms, and your lower back muscles as they keep your body upright")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0014", "Looking at your computer screen involves your eye muscles remaining tensed for long periods at a time to focus at a fixed distance")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(1).GoNextQ(0) = True

        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0015", "Tense muscles require blood flow, but without the large movements associated with exercise, this flow is restricted.  This makes it difficult for your muscles to receive enough blood, so you'll feel your muscles becoming tired and sore")
        TrainingPages(PN).Questions(2).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(2).GoNextQ(0) = True

        TrainingPages(PN).Questions(3).QText = Form1.rma.MyGetString("0016", "Even quite low levels of muscle tension can lead to fatigue in this way.  If you keep using fatigued muscles, damage and inflammation can accumulate.  Long-term, this can lead to painful health problems")
        ' This is the end of the chain for index 2, with GoNextQ(0) left False.
        TrainingPages(PN).Questions(3).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")

        '------------------------ page 4 -----------------------

        PN = PN + 1
        TrainingPages(PN).Title = Form1.rma.MyGetString("0017", "Preventing Health Problems")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0018", "The three keys to avoiding computer-related health problems are good posture, movement and regular breaks.  Good posture ensures that tension in your muscles is minimised by ensuring that your limbs are well supported.  Regular movement stimulates blood flow and relaxes tension, whilst breaks give your body, and mind, a chance to rest and recover")
        ' The image "goodposture.jpg" is shared by indices 3, 7 and 8. Each page stores only the
        ' file name, so they all refer to the same file.
        TrainingPages(PN).Picture = "goodposture.jpg"

        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0019", "Good posture applies to all aspects of how you sit.  For example, if your back is unsupported, the pressure between your vertebrae increases, causing damage to the tissues between them and also putting extra strain on your back muscles")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0020", "Similarly, if you hold other parts of your body in poor postures, such as typing with bent wrists or stretching to use your mouse a long way from your body, this increases muscle tension.  Fatigue will build up faster, and pain and damage will accumulate more quickly")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(1).GoNextQ(0) = True

        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0021", "Movement helps to stimulate blood flow and relax the tension in your muscles.  Allow yourself to fidget and don't try to sit rigidly, even when in a good posture.  Move around your office or do exercises and stretches at your desk")
        TrainingPages(PN).Questions(2).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(2).GoNextQ(0) = True

        TrainingPages(PN).Questions(3).QText = Form1.rma.MyGetString("0022", "Taking regular breaks, preferably away from your computer, allows your muscles to recover from fatigue.  If you wait until you start feeling tired or achy before taking a break, your recovery time will be much longer.  Breaks also help to improve your concentration")
        TrainingPages(PN).Questions(3).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")

        '------------------------ page 5 -----------------------

        PN = PN + 1
        TrainingPages(PN).Title = Form1.rma.MyGetString("0023", "Setting up your computer")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0024", "It's vital to set up your computer correctly, in good lighting conditions and with appropriate furniture for safe, comfortable use.  If you take care over how you set up your computer, and then adopt good posture and working habits, you'll minimise your risks of developing painful health problems")

        ' Index 4 has a single question with one Next button. It has no GoNextQ and no
        ' StorageText, so the page adds nothing to the report.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0025", "The next few pages contain advice and questions to help you to set up your computer for healthy, comfortable working.  They also explain about good posture and healthy working habits.  Click Next to begin")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")


        '------------------------ page 6 -----------------------

        PN = PN + 1
        ' Index 5 is the first page that asks questions with several answers. From here on,
        ' StorageText entries appear, which are the report text tied to specific answers.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0026", "Lighting")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0027", "The lighting where you use your computer should be suitable for viewing a computer screen.  Bright light, particularly from a window directly behind you or behind the monitor, can make it difficult to view your screen, especially if the light causes glare.  Try to avoid this by drawing curtains or blinds, or by setting up your monitor at right-angles to the light")
        TrainingPages(PN).Picture = "bright.jpg"

        ' This question has four answers at indices 0 to 3, the most any question below uses. Slot
        ' 4 of its arrays stays blank.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0028", "Does the lighting where you use your computer allow you to read your screen comfortably?")
        ' "Yes" sits at index 0 with a "+" sign, and its StorageText(0) is never set, so a
        ' comfortable-lighting answer records nothing.
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(0).ButtonText(1) = "-" & Form1.rma.MyGetString("0029", "Often too bright")
        TrainingPages(PN).Questions(0).ButtonText(2) = "-" & Form1.rma.MyGetString("0030", "Often too dim")
        TrainingPages(PN).Questions(0).ButtonText(3) = "-" & Form1.rma.MyGetString("0031", "Other problems")
        ' Each problem answer stores its own sentence at the same index as its button. Every entry
        ' here ends with a full stop and two spaces, so entries appended one after another in the
        ' report read as separate sentences.
        TrainingPages(PN).Questions(0).StorageText(1) = "-" & Form1.rma.MyGetString("0032", "Your lighting levels are generally too bright.  This may cause tired eyes and headaches, as well as being distracting.  ")
        TrainingPages(PN).Questions(0).StorageText(2) = "-" & Form1.rma.MyGetString("0033", "Your lighting levels are generally too dim.  This may cause tired eyes and headaches, as well as being distracting.  ")
        TrainingPages(PN).Questions(0).StorageText(3) = "-" & Form1.rma.MyGetString("0034", "You recorded that there are lighting issues.  ")
        ' Answers 1 to 3 are marked to go on to the glare question, but Yes (index 0) is not.
        ' Example: choosing "Often too dim" (index 2) picks up StorageText(2), the too-dim
        ' sentence, and GoNextQ(2) True leads on to Questions(1).
        TrainingPages(PN).Questions(0).GoNextQ(1) = True
        TrainingPages(PN).Questions(0).GoNextQ(2) = True
        TrainingPages(PN).Questions(0).GoNextQ(3) = True

        ' The answer order is reversed compared with question 0. Here "Yes" describes a problem,
        ' so it carries the "-" sign and the stored text at index 0.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0035", "Do you ever experience problems with glare on your computer screen; for example, strong reflections from windows or lights?")
        ' Because Yes is the problem answer for glare, the sign and StorageText follow the meaning
        ' of the answer, not its caption.
        TrainingPages(PN).Questions(1).ButtonText(0) = "-" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(1).ButtonText(1) = "+" & Form1.rma.MyGetString("nobutton", "No")
        ' Only the glare "Yes" stores text. "No" at index 1 leaves StorageText(1) empty.
        TrainingPages(PN).Questions(1).StorageText(0) = "-" & Form1.rma.MyGetString("0036", "You recorded that glare is an issue.  This can be very distracting, as well as contributing to poor posture and tired eyes.  You should use blinds or curtains, or try to set your screen up at right angles to any windows or strong light sources.  ")
        ' Both answers are marked, so the comment question 2 follows whichever glare answer is
        ' given.
        TrainingPages(PN).Questions(1).GoNextQ(0) = True
        TrainingPages(PN).Questions(1).GoNextQ(1) = True

        ' This is the comment question that closes the lighting page. Its two buttons are laid out
        ' the same way as every later Submit/Skip question.
        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0037", "Please note down anything you could do to improve the lighting conditions where you use your computer")
        ' Submit is always at index 0 with "-" and Skip at index 1 with "+". Neither button has
        ' StorageText or GoNextQ set, so both end the page's chain of questions.
        TrainingPages(PN).Questions(2).ButtonText(0) = "-" & Form1.rma.MyGetString("submitbutton", "Submit")
        TrainingPages(PN).Questions(2).ButtonText(1) = "+" & Form1.rma.MyGetString("skipbutton", "Skip")
        ' PromptForComment True marks this question as one asking for a typed comment. On every
        ' page below that uses it, the flag is on the last question filled.
        TrainingPages(PN).Questions(2).PromptForComment = True

        '------------------------ page 7 -----------------------

        PN = PN + 1
        TrainingPages(PN).Title = Form1.rma.MyGetString("0038", "Your Chair")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0039", "If you're using your computer for long periods, you should ideally use an ergonomic chair.  This should have: a stable 5-pronged base, a height- and tilt-adjustable back rest, adjustable seat height and the ability to swivel from side to side.  At the very least you need a stable chair which helps you to sit in a good, comfortable working posture")
        TrainingPages(PN).Picture = "basicchair.jpg"

        ' This uses the same four-answer layout as the lighting question: Yes at index 0 with no
        ' text, and three "No" variants at indices 1 to 3.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0040", "Does your chair meet the minimum requirements described above?")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(0).ButtonText(1) = "-" & Form1.rma.MyGetString("0041", "No - lacks features")
        TrainingPages(PN).Questions(0).ButtonText(2) = "-" & Form1.rma.MyGetString("0042", "No - damaged")
        TrainingPages(PN).Questions(0).ButtonText(3) = "-" & Form1.rma.MyGetString("0043", "No - other")
        ' Index 1 and index 2 describe specific faults. Index 3, "No - other", stores only a
        ' general sentence, so the detail is expected from the comment question that follows.
        TrainingPages(PN).Questions(0).StorageText(1) = "-" & Form1.rma.MyGetString("0044", "Your chair does not meet minimum requirements.  A poorly designed chair may prevent you adopting a good posture, potentially leading to the development or exacerbation of musculoskeletal disorders.  ")
        TrainingPages(PN).Questions(0).StorageText(2) = "-" & Form1.rma.MyGetString("0045", "Your chair is damaged.  A damaged chair may be unstable, uncomfortable or even dangerous.  ")
        TrainingPages(PN).Questions(0).StorageText(3) = "-" & Form1.rma.MyGetString("0046", "You recorded that there is a problem with your chair.  ")
        ' All three "No" answers lead on to the comment question 1. Yes is not marked, matching
        ' the lighting page.
        TrainingPages(PN).Questions(0).GoNextQ(1) = True
        TrainingPages(PN).Questions(0).GoNextQ(2) = True
        TrainingPages(PN).Questions(0).GoNextQ(3) = True

        ' This comment question is reached by GoNextQ from any of the three "No" answers above.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0047", "Please record the specific problem(s) with your chair, and what you're planning to do to solve them, below:")
        TrainingPages(PN).Questions(1).ButtonText(0) = "-" & Form1.rma.MyGetString("submitbutton", "Submit")
        TrainingPages(PN).Questions(1).ButtonText(1) = "+" & Form1.rma.MyGetString("skipbutton", "Skip")
        ' This comment question closes the chair page, with Submit at index 0 and Skip at index 1
        ' as before.
        TrainingPages(PN).Questions(1).PromptForComment = True


        '------------------------ page 8 -----------------------

        PN = PN + 1
        ' Index 7 is information only: four Next questions chained 0 to 1 to 2 to 3, with nothing
        ' stored in the report.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0048", "Good Posture")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0049", "It is important to adjust your chair to achieve a relaxed, comfortable posture that suits you.  Please go through the following steps carefully.  Remember that you should never sit rigidly in a fixed posture, no matter how good it is - it's important to move about, take regular breaks, and stay relaxed")
        TrainingPages(PN).Picture = "goodposture.jpg"

        ' Only question text changes between steps. The Header and the "goodposture.jpg" picture
        ' stay the same for all four questions.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0050", "Adjust your backrest so that it nestles in the small of your back and provides support when you sit with your shoulders back.  Ideally, your backrest should be angled slightly backwards as shown in the diagram")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0051", "You should always try to sit with your bottom far back on the seat, not perched at the front, to ensure good back support and avoid slumping in your chair")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(1).GoNextQ(0) = True

        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0052", "Now adjust the seat height so that you're sitting with your feet flat on the floor and just in front of your knees.  If the backrest and seat height are correctly adjusted, the angle between your torso and thighs should be just over 90 degrees, as should the angle at your knees")
        TrainingPages(PN).Questions(2).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(2).GoNextQ(0) = True

        ' The last step has GoNextQ(0) left False, so this Next is the one on the page not marked
        ' to go on.
        TrainingPages(PN).Questions(3).QText = Form1.rma.MyGetString("0053", "Sitting like this you should be able to use your keyboard with your forearms fairly horizontal.  If you need to raise your seat to do so, and this means that your feet are no longer flat or the front edge of the seat digs into the backs of your legs, you may need a footrest")
        TrainingPages(PN).Questions(3).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")


        '------------------------ page 9 -----------------------

        PN = PN + 1
        ' This title has the same English wording as index 7 but a separate key ("0054" rather
        ' than "0048"). The two pages can therefore receive different strings from MyGetString.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0054", "Good Posture")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0055", "Your seat should now be set up correctly, and you should be sat in a good, comfortable working posture as shown.  Always set up your chair like this, and aim to achieve this posture for the majority of the time.  However, don't sit rigidly - relax your shoulders whilst working, and keep moving around")
        TrainingPages(PN).Picture = "goodposture.jpg"

        ' Yes is index 0 with "+" and no stored text. No is index 1 with "-".
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0056", "Were you able to set up your chair as described?  If you don't have an adjustable ergonomic chair, you should try to adopt as good posture as your chair allows, or consider buying one")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(0).ButtonText(1) = "-" & Form1.rma.MyGetString("nobutton", "No")
        TrainingPages(PN).Questions(0).StorageText(1) = "-" & Form1.rma.MyGetString("0057", "You reported experiencing problems with setting up your chair correctly.  ")
        ' Only "No" is marked, so only someone who could not set up the chair is led on to the
        ' comment question 1.
        TrainingPages(PN).Questions(0).GoNextQ(1) = True

        ' This comment question is reached only through the "No" answer above, because Yes is not
        ' marked to go on.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0058", "If you experienced any difficulties setting up your chair, find it uncomfortable, or need a new chair, footrest or other equipment, please note these issues below:")
        TrainingPages(PN).Questions(1).ButtonText(0) = "-" & Form1.rma.MyGetString("submitbutton", "Submit")
        TrainingPages(PN).Questions(1).ButtonText(1) = "+" & Form1.rma.MyGetString("skipbutton", "Skip")
        TrainingPages(PN).Questions(1).PromptForComment = True

        '------------------------ page 10 -----------------------

        PN = PN + 1
        ' Index 9 is a two-question information chain: question 0's Next is marked and question
        ' 1's is not.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0059", "Postures to Avoid")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0060", "With your chair set up correctly, you should find it comfortable to adopt a good posture that will minimise your risk of developing health problems.  Whilst you should always keep moving rather than sitting rigidly in a good posture, it's important to avoid sitting in poor postures for any length of time")
        TrainingPages(PN).Picture = "leaning.jpg"

        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0061", "Regularly sitting in a leaning posture means that your back is rounded and unsupported")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        ' This ends the chain for index 9, with GoNextQ(0) left False.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0062", "You may also find you tend to bend your wrists back whilst you are typing because the keyboard is close to your body, and you will be more likely to experience visual fatigue through being too close to your screen")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")


        '------------------------ page 11 -----------------------

        PN = PN + 1
        ' Index 10 is a four-question information chain laid out like indices 2 and 3.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0063", "Postures to Avoid")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0064", "Slumping or slouching in your chair is another common form of poor posture that leaves your back unsupported")
        TrainingPages(PN).Picture = "slumpposture.jpg"

        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0065", "Sitting for lengthy periods in a slumping posture increases the pressure between your spinal disks and can lead to inflammation and severe back pain")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0066", "Slumping like this may also encourage you to stretch your neck forwards to peer at your screen, or overstretch to reach your keyboard and mouse.  Both of these may cause you to develop pain in your neck, shoulders, arms and hands")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(1).GoNextQ(0) = True

        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0067", "Other poor postures, such as pushing your head far forwards on your shoulders, or sitting with more weight on one buttock than the other, can also lead to aches and pains")
        TrainingPages(PN).Questions(2).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(2).GoNextQ(0) = True

        ' Question 3 has no GoNextQ, so it is the last step of this page's chain.
        TrainingPages(PN).Questions(3).QText = Form1.rma.MyGetString("0068", "Of course, how you sit, stand and sleep when you're not using your computer can also cause or contribute to health problems")
        TrainingPages(PN).Questions(3).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")


        '------------------------ page 12 -----------------------

        PN = PN + 1
        ' Index 11 is the first page where the positive answer is also marked to go on, so all of
        ' its questions are reached whatever is answered.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0069", "Your Desk")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0070", "Your desk or table should enable you to use your computer comfortably and provide support for your arms so you can rest them when not typing or mousing.  When sitting in a good postuer, and with your hands hovering above the keyboard, your forearms should be roughly parallel with the floor.  This will help you to avoid your shoulders and upper arms becoming fatigued")
        ' Assigning "" here leaves the same value the blanking loop already stored, so this page
        ' shows no picture.
        TrainingPages(PN).Picture = ""

        ' This question has three answers at indices 0 to 2. ButtonText(3) and the slots after it
        ' stay empty.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0071", "With your chair set up correctly, is your desk at the right height for you, or can it be adjusted to be so?")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(0).ButtonText(1) = "-" & Form1.rma.MyGetString("0072", "No - too low")
        TrainingPages(PN).Questions(0).ButtonText(2) = "-" & Form1.rma.MyGetString("0073", "No - too high")
        TrainingPages(PN).Questions(0).StorageText(1) = "-" & Form1.rma.MyGetString("0074", "Your desk is too low.  This may make it difficult to maintain a healthy posture whilst working.  In particular, it may lead to arm, shoulder and neck pain when typing or mousing for long periods.  Your desk may need to be raised or even replaced.  ")
        TrainingPages(PN).Questions(0).StorageText(2) = "-" & Form1.rma.MyGetString("0075", "Your desk is too high.  This may make it difficult to maintain a healthy posture whilst working.  In particular, it may lead to poor circulation in your legs through needing to have your seat too high.  You may benefit from a footrest.  ")
        ' Unlike the lighting and chair pages, Yes (index 0) is marked as well, so every
        ' desk-height answer leads on to the legroom question.
        TrainingPages(PN).Questions(0).GoNextQ(0) = True
        TrainingPages(PN).Questions(0).GoNextQ(1) = True
        TrainingPages(PN).Questions(0).GoNextQ(2) = True

        ' The legroom question uses the Yes/No layout, and only "No" stores text.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0076", "Do you have, or can you make, enough legroom under your desk to sit in a good posture, and is the area free from obstructions that might affect how you sit?")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(1).ButtonText(1) = "-" & Form1.rma.MyGetString("nobutton", "No")
        TrainingPages(PN).Questions(1).StorageText(1) = "-" & Form1.rma.MyGetString("0077", "Your desk has insufficient legroom.  Restricted legroom is uncomfortable and can lead to accidents and injuries, and even to circulation problems in extreme cases.  ")
        ' Both answers are marked, so the comment question 2 always follows. Example: Yes to
        ' height then No to legroom stores only the legroom sentence (key "0077").
        TrainingPages(PN).Questions(1).GoNextQ(0) = True
        TrainingPages(PN).Questions(1).GoNextQ(1) = True

        ' This comment question is reached on every path through index 11.
        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0078", "Please note any problems with your desk below, together with what you plan to do to solve them:")
        TrainingPages(PN).Questions(2).ButtonText(0) = "-" & Form1.rma.MyGetString("submitbutton", "Submit")
        TrainingPages(PN).Questions(2).ButtonText(1) = "+" & Form1.rma.MyGetString("skipbutton", "Skip")
        TrainingPages(PN).Questions(2).PromptForComment = True


        '------------------------ page 13 -----------------------

        PN = PN + 1
        ' Index 12 chains a space question, a rearrange question and a comment question, each
        ' reached only by answering "No".
        TrainingPages(PN).Title = Form1.rma.MyGetString("0079", "Your Desk")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0080", "Your desk surface should provide sufficient space for your monitor, keyboard and mouse, plus any other equipment you need.  The screen and keyboard should always be directly in front of you; having them off to one side so that you have to twist your body to use them, as shown below, is a complete no-no")
        TrainingPages(PN).Picture = "twisting.jpg"

        ' Yes to this question records nothing and, being unmarked, leads to no further question
        ' on this page.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0081", "Do you have enough space to use your screen, mouse and keyboard in comfortable positions directly in front of you without twisting or stretching, and with room to rest your hands between typing or mousing?")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(0).ButtonText(1) = "-" & Form1.rma.MyGetString("nobutton", "No")
        TrainingPages(PN).Questions(0).StorageText(1) = "-" & Form1.rma.MyGetString("0082", "You do not have sufficient desk space.  ")
        ' Only "No" goes on, to the rearrange question 1.
        TrainingPages(PN).Questions(0).GoNextQ(1) = True

        ' This question is reached only after "No" to question 0, so any answer here follows a
        ' stored "not enough space" sentence.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0083", "Can you tidy or re-arrange your desk to make enough space?")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(1).ButtonText(1) = "-" & Form1.rma.MyGetString("nobutton", "No")
        TrainingPages(PN).Questions(1).StorageText(1) = "-" & Form1.rma.MyGetString("0084", "You cannot increase desk space by re-arranging your desk.  Restricted desk space can discourage good ergonomic workstation use (for example, use of mouse, keyboard and screen in the correct positions relative to the user) and so can potentially lead to musculoskeletal disorders.  ")
        ' Only "No" goes on to the comment question. Example: No then No stores both the "0082"
        ' and "0084" sentences. No then Yes stores only "0082" and ends the page's questions.
        TrainingPages(PN).Questions(1).GoNextQ(1) = True

        ' This comment question is reached only when both earlier answers were "No".
        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0085", "Please note further details about your desk space problem(s) below: ")
        TrainingPages(PN).Questions(2).ButtonText(0) = "-" & Form1.rma.MyGetString("submitbutton", "Submit")
        TrainingPages(PN).Questions(2).ButtonText(1) = "+" & Form1.rma.MyGetString("skipbutton", "Skip")
        TrainingPages(PN).Questions(2).PromptForComment = True


        '------------------------ page 14 -----------------------

        PN = PN + 1
        ' Index 13 is a single Yes/No question followed by a comment question that is reached only
        ' by "No".
        TrainingPages(PN).Title = Form1.rma.MyGetString("0086", "Your Screen")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0087", "Your screen should be set up so that it is directly facing you and at least arm's length away.  Any closer and you may find that your eyes quickly become tired through focusing too closely.  Farther away, and you may find yourself leaning forwards to read the screen")
        TrainingPages(PN).Picture = "screendistance.jpg"

        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0088", "Is your screen at the correct distance away, and directly in front of you?")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(0).ButtonText(1) = "-" & Form1.rma.MyGetString("nobutton", "No")
        TrainingPages(PN).Questions(0).StorageText(1) = "-" & Form1.rma.MyGetString("0089", "Your screen is not set-up in the correct position.  Having the screen at an angle can cause twisting of the trunk, whilst having a screen too close can contribute to visual fatigue and headaches.  Having a screen too far away can encourage leaning forwards and so-called 'vulture-necking'.  ")
        ' GoNextQ(1) sends a "No" answer on to the comment question 1. Yes ends the page's
        ' questions with nothing stored.
        TrainingPages(PN).Questions(0).GoNextQ(1) = True

        ' This comment question is reached only through the "No" answer on question 0.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0090", "Please note why you cannot set up your screen at the correct distance: ")
        TrainingPages(PN).Questions(1).ButtonText(0) = "-" & Form1.rma.MyGetString("submitbutton", "Submit")
        TrainingPages(PN).Questions(1).ButtonText(1) = "+" & Form1.rma.MyGetString("skipbutton", "Skip")
        TrainingPages(PN).Questions(1).PromptForComment = True


        '------------------------ page 15 -----------------------

        PN = PN + 1
        ' Index 14 has the same two-question shape as index 13: a Yes/No height question, then a
        ' comment question reached only by "No".
        TrainingPages(PN).Title = Form1.rma.MyGetString("0091", "Your Screen")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0092", "The height of your screen should be adjusted so that the top is approximately level with your eyes when you are sitting in a good posture.  If the screen does not have a built-in height adjustment you may need to raise your screen on a monitor stand or other secure base")
        TrainingPages(PN).Picture = "screenheight.jpg"

        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0093", "Have you adjusted your screen to the correct height as described?")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(0).ButtonText(1) = "-" & Form1.rma.MyGetString("nobutton", "No")
        ' Like the other problem sentences, this one ends with a full stop and two spaces before
        ' the next report entry.
        TrainingPages(PN).Questions(0).StorageText(1) = "-" & Form1.rma.MyGetString("0094", "Your screen is not adjusted to the correct height.  Having the screen too low or too high can affect your posture whilst working.  ")
        ' Only "No" is marked, so the comment question appears only for a screen that is not at
        ' the right height.
        TrainingPages(PN).Questions(0).GoNextQ(1) = True

        ' This comment question closes index 14 with the usual Submit/Skip pair.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0095", "Please describe why you cannot set your screen to the correct height, and suggest what can be done to solve this problem, such as purchasing a monitor stand:")
        TrainingPages(PN).Questions(1).ButtonText(0) = "-" & Form1.rma.MyGetString("submitbutton", "Submit")
        TrainingPages(PN).Questions(1).ButtonText(1) = "+" & Form1.rma.MyGetString("skipbutton", "Skip")
        TrainingPages(PN).Questions(1).PromptForComment = True


        '------------------------ page 16 -----------------------

        PN = PN + 1
        ' Index 15 is a two-question information chain with nothing stored.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0096", "Good Keyboard Technique")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0097", "Good keyboard technique will help you to avoid RSI and other health problems.  Even if your computer use is relatively light, good hand and wrist posture is important to minimise fatigue and the chances of developing aches and pains")
        TrainingPages(PN).Picture = "goodkeyboard.jpg"

        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0098", "You should try to type with your hands hovering lightly over the keyboard, with your wrists straight and your forearms parallel to the ground")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        ' Question 1's Next is left unmarked and ends the chain.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0099", "It's also important to try to type as lightly as possible, and to take regular breaks from the computer")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")


        '------------------------ page 17 -----------------------

        PN = PN + 1
        ' Index 16 walks through the four images in "badkeyboard.jpg" one question at a time. The
        ' question texts name their image position: top, 2nd down, 3rd down, bottom.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0100", "Poor Keyboard Technique")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0101", "Poor keyboard technique will increase tension and fatigue in your arms, wrists and fingers, and put you at increased risk of developing painful and debilitating repetitive strain injuries (RSI).  The images below illustrate some common poor typing habits that you should aim to avoid")
        TrainingPages(PN).Picture = "badkeyboard.jpg"

        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0102", "Top: your wrists should not be in contact with your desk or wrist rest whilst typing.  However, you should have space between the edge of your desk and the keyboard to rest your wrists when not typing")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0103", "2nd down: if the keyboard is too close to the edge of the desk, or you are leaning forwards, you may tend to bend your wrists backwards and/or rest them on the edge of the desk")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(1).GoNextQ(0) = True

        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0104", "3rd down: you should also avoid your keyboard being too low down, so that you have to reach down to type.  This will tend to fatigue your upper arms and shoulders")
        TrainingPages(PN).Questions(2).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(2).GoNextQ(0) = True

        ' This final Next is unmarked, like the other chain ends, but unlike them it carries
        ' StorageText(0).
        TrainingPages(PN).Questions(3).QText = Form1.rma.MyGetString("0105", "Bottom: if your keyboard is too far away from you, stretching to reach it can also fatigue your arms and shoulders, and encourage you to lean forwards or sit perched on the front of your chair")
        TrainingPages(PN).Questions(3).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        ' This is the only StorageText with a "+" sign. It is one of two places where a plain Next
        ' button stores report text, so reaching and pressing this button records that the user
        ' was shown correct typing posture.
        TrainingPages(PN).Questions(3).StorageText(0) = "+" & Form1.rma.MyGetString("0106", "The user has been informed about the correct hand and wrist posture to adopt when typing.  ")


        '------------------------ page 18 -----------------------

        PN = PN + 1
        ' Index 17 has two information questions, then a Yes/No question, then a comment question
        ' reached only by "No".
        TrainingPages(PN).Title = Form1.rma.MyGetString("0107", "Your Mouse")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0108", "To avoid fatigue building up in your upper arm and shoulders, you should position your mouse close to your body.  Try to keep your forearm parallel with the ground and your wrist straight and not in contact with the desk surface")
        TrainingPages(PN).Picture = "mousetechnique.jpg"

        ' Questions 0 and 1 are marked Next steps that lead into the Yes/No question 2.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0109", "Top image: you should use your mouse without stretching to reach it.  Your elbow should be tucked close to your body and ideally supported by the armrest of your chair")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0110", "Bottom image: stretching forwards or out to the side will lead to tension and fatigue in your upper arm and shoulder, and encourage you to lean forwards")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(1).GoNextQ(0) = True

        ' Yes is index 0 with "+" and no stored text. No is index 1 with "-" and the mouse
        ' sentence.
        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0111", "Can you use your mouse/pointing device in the position shown in the top image?")
        TrainingPages(PN).Questions(2).ButtonText(0) = "+" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(2).ButtonText(1) = "-" & Form1.rma.MyGetString("nobutton", "No")
        TrainingPages(PN).Questions(2).StorageText(1) = "-" & Form1.rma.MyGetString("0112", "You recorded that you cannot use your mouse/pointing device comfortably.  ")
        ' Only "No" goes on to the comment question 3, so Yes ends this page's questions.
        TrainingPages(PN).Questions(2).GoNextQ(1) = True

        ' Question 3 is the last filled on index 17 and uses the usual Submit at index 0 and Skip
        ' at index 1.
        TrainingPages(PN).Questions(3).QText = Form1.rma.MyGetString("0113", "Please note why you can't use your pointing device as described: ")
        TrainingPages(PN).Questions(3).ButtonText(0) = "-" & Form1.rma.MyGetString("submitbutton", "Submit")
        TrainingPages(PN).Questions(3).ButtonText(1) = "+" & Form1.rma.MyGetString("skipbutton", "Skip")
        TrainingPages(PN).Questions(3).PromptForComment = True


        '------------------------ page 19 -----------------------

        PN = PN + 1
        ' Index 18 asks whether the computer is a laptop. Only a "Yes" answer is marked to lead on
        ' to the three laptop-specific questions.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0114", "Laptop?")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0115", "Laptops are often used under less-than-ideal conditions; for example, in locations where ergonomic furniture is not available.  When using a laptop, you need to be extra careful to take regular breaks from the computer, try to maintain good posture and typing/mousing habits.  If the majority of your laptop work is done regularly in one place, you should use a docking station")
        TrainingPages(PN).Picture = "laptop.jpg"

        ' As with the glare question, Yes describes the case that needs recording, so it holds the
        ' "-" sign and the stored text at index 0.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0116", "Is your computer a laptop?")
        ' "Yes" at index 0 is the laptop answer and carries "-". "No" at index 1 carries "+" and
        ' stores nothing.
        TrainingPages(PN).Questions(0).ButtonText(0) = "-" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(0).ButtonText(1) = "+" & Form1.rma.MyGetString("nobutton", "No")
        ' Answering Yes stores the "0117" sentence about being a laptop user.
        TrainingPages(PN).Questions(0).StorageText(0) = "-" & Form1.rma.MyGetString("0117", "You are a laptop user.  Because you can work in a variety of environments with your laptop, you need to be particularly aware of healthy working practices.  ")
        ' Only Yes is marked. A "No" answer stops at question 0, and none of the later laptop text
        ' or questions are reached on this page.
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        ' This question is reached only after "Yes" to question 0, and its single Next button both
        ' stores text and is marked to go on.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0118", "Because of the increased risks associated with using a laptop, you should take  particular care to watch out for the early signs of developing health problems, such as minor aches and pains")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        ' This is the second place a plain Next stores text. Every user who confirmed a laptop and
        ' continues therefore collects both "0117" and "0119" in the report.
        TrainingPages(PN).Questions(1).StorageText(0) = "-" & Form1.rma.MyGetString("0119", "You should try to maintain good posture and habits wherever you work with your laptop, and also keep aware of any aches and pains that may be early warning signs of musculoskeletal disorders.  ")
        TrainingPages(PN).Questions(1).GoNextQ(0) = True

        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0120", "Wherever you use it, you should always try to set up your laptop as well as possible following the advice given earlier in this package")
        TrainingPages(PN).Questions(2).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(2).GoNextQ(0) = True

        ' Question 3 is reached through question 2's marked Next. Its answer order puts "No" first
        ' at index 0 with "+", followed by three "Yes" variants.
        TrainingPages(PN).Questions(3).QText = Form1.rma.MyGetString("0121", "You may want to consider purchasing a laptop stand and external keyboard to help you work more ergonomically in the place where you use your laptop most.  Do you need such items?")
        ' "No" at index 0 has no StorageText, so declining both items records nothing.
        TrainingPages(PN).Questions(3).ButtonText(0) = "+" & Form1.rma.MyGetString("nobutton", "No")
        TrainingPages(PN).Questions(3).ButtonText(1) = "-" & Form1.rma.MyGetString("0122", "Yes - keyboard")
        TrainingPages(PN).Questions(3).ButtonText(2) = "-" & Form1.rma.MyGetString("0123", "Yes - laptop stand")
        TrainingPages(PN).Questions(3).ButtonText(3) = "-" & Form1.rma.MyGetString("0124", "Yes - both")
        ' Each variant stores one sentence of its own. Example: "Yes - both" (index 3) stores only
        ' the combined "0127" sentence, not the "0125" and "0126" sentences together. None of the
        ' four answers has GoNextQ set, as no question follows.
        TrainingPages(PN).Questions(3).StorageText(1) = "-" & Form1.rma.MyGetString("0125", "You may benefit from an external keyboard for your laptop.  ")
        TrainingPages(PN).Questions(3).StorageText(2) = "-" & Form1.rma.MyGetString("0126", "You may benefit from an ergonomic stand for your laptop.  ")
        TrainingPages(PN).Questions(3).StorageText(3) = "-" & Form1.rma.MyGetString("0127", "You may benefit from an external keyboard and an ergonomic stand for your laptop.  ")


        '------------------------ page 20 -----------------------

        PN = PN + 1
        ' Index 19 has no Picture and is a four-question information chain, 0 to 1 to 2 to 3.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0128", "Healthy Working - Breaks")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0129", "You should remember to switch tasks or take regular short breaks away from your computer.  The more intensively you use your computer, the more often you should do this to avoid becoming fatigued")

        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0130", "Short, regular breaks are better for health, concentration and performance than long, occasional ones.  Ideally you should get up and move around, or take the opportunity to stretch.  Remember that breaks should be taken before tiredness sets in ")
        TrainingPages(PN).Questions(0).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0131", "If you work at a high intensity, you may find it useful to take micro-breaks every 10-20 minutes.  Micro-breaks are very short breaks of less than a minute, used to relax your muscles, think about your posture and relax your eyes by focusing them on a more distant object than the screen")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(1).GoNextQ(0) = True

        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0132", "If you are keen to protect and improve your health and posture, or already suffer from fatigue, stress or minor aches, stretch exercises may help.  There are many stretches that can be done discreetly at your desk without embarrassment")
        TrainingPages(PN).Questions(2).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(2).GoNextQ(0) = True

        ' Question 3 is unmarked and closes the chain for index 19.
        TrainingPages(PN).Questions(3).QText = Form1.rma.MyGetString("0133", "PostureMinder can help you to maintain good habits by reminding you to take regular breaks at intervals set by you.  It can also suggest discreet stretches for you to do during breaks")
        TrainingPages(PN).Questions(3).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")


        '------------------------ page 21 -----------------------

        PN = PN + 1
        ' Index 20 asks about headaches. Only "Yes" stores text and leads on.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0134", "Your health - Headaches")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0135", "Most people experience occasional headaches, but some find intensive computer use makes these more frequent or severe.  Headaches can be caused by various factors, such as stress, muscle tension, dehydration, screen glare or jitter, poor posture, tiredness or undiagnosed eyesight problems")
        TrainingPages(PN).Picture = "headache.jpg"

        ' The answer order is reversed as in other health questions: "Yes" is the problem answer
        ' at index 0.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0136", "Do you experience headaches that you feel are the direct result of using your computer?")
        ' "Yes" carries "-" and the "0137" sentence. "No" at index 1 carries "+" and stores
        ' nothing.
        TrainingPages(PN).Questions(0).ButtonText(0) = "-" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(0).ButtonText(1) = "+" & Form1.rma.MyGetString("nobutton", "No")
        TrainingPages(PN).Questions(0).StorageText(0) = "-" & Form1.rma.MyGetString("0137", "You recorded that you experience headaches as a direct result of using your computer.  Common causes of headaches include stress, screen glare or jitter, poor posture, visual fatigue or eyesight problems, tiredness or dehydration.  If you adopt good posture and working habits, but still find you have frequent headaches, you should seek medical advice.  ")
        ' Only Yes is marked, so the advice question 1 and the comment question 2 are reached only
        ' after reporting headaches.
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0138", "Sitting in a good posture, staying hydrated and taking regular breaks should help reduce your headaches.  If they don't, you should seek medical advice")
        TrainingPages(PN).Questions(1).ButtonText(0) = "+" & Form1.rma.MyGetString("nextbutton", "Next")
        TrainingPages(PN).Questions(1).GoNextQ(0) = True

        ' Question 1's marked Next leads here, so this comment question is the last step of the
        ' Yes path.
        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0139", "Please record details of the frequency and severity of your headaches and what you feel might be causing them:")
        TrainingPages(PN).Questions(2).ButtonText(0) = "-" & Form1.rma.MyGetString("submitbutton", "Submit")
        TrainingPages(PN).Questions(2).ButtonText(1) = "+" & Form1.rma.MyGetString("skipbutton", "Skip")
        TrainingPages(PN).Questions(2).PromptForComment = True


        '------------------------ page 22 -----------------------

        PN = PN + 1
        ' Index 21 has no Picture. It is a Yes/No question followed by a comment question reached
        ' only by "Yes".
        TrainingPages(PN).Title = Form1.rma.MyGetString("0140", "Your health - Eyesight")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0141", "If you use a computer on a daily basis, you should consider having regular eye tests.  If you use a computer at work, you may be entitled to have your eye test paid for by your employer.  If the optometrist feels it is necessary, they may suggest further tests at regular intervals")

        ' Yes at index 0 is the "-" answer that stores "0143". No at index 1 is "+" with no stored
        ' text.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0142", "Do you feel you need an eye test at this time?")
        TrainingPages(PN).Questions(0).ButtonText(0) = "-" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(0).ButtonText(1) = "+" & Form1.rma.MyGetString("nobutton", "No")
        TrainingPages(PN).Questions(0).StorageText(0) = "-" & Form1.rma.MyGetString("0143", "You recorded that you need an eyesight test.  ")
        ' Only Yes leads on to the comment question 1.
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        ' This comment question is reached only through the "Yes" answer to the eye-test question.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0144", "Please note why you feel an eye test would be of benefit and, if applicable, when you last had your eyes tested: ")
        TrainingPages(PN).Questions(1).ButtonText(0) = "-" & Form1.rma.MyGetString("submitbutton", "Submit")
        TrainingPages(PN).Questions(1).ButtonText(1) = "+" & Form1.rma.MyGetString("skipbutton", "Skip")
        TrainingPages(PN).Questions(1).PromptForComment = True


        '------------------------ page 23 -----------------------

        PN = PN + 1
        ' Index 22 is the last page Init fills. Its questions combine two answers into one report
        ' sentence.
        TrainingPages(PN).Title = Form1.rma.MyGetString("0145", "Your health - Aches and Pains")
        TrainingPages(PN).Header = Form1.rma.MyGetString("0146", "If you begin to experience any aches, pains or other health issues whilst using your computer, you should try to identify the cause and modify your posture and working habits straight away.  If the problem persists, remember that it is better to seek early medical or physiotherapy help rather than wait until the issue develops into a more serious problem")

        ' Yes at index 0 has a "-" sign but no StorageText, so it records nothing by itself. It is
        ' the only answer marked to go on to the severity question.
        TrainingPages(PN).Questions(0).QText = Form1.rma.MyGetString("0147", "Do you suffer from any aches, pains or other health issues using your computer, either currently or in the recent past?")
        TrainingPages(PN).Questions(0).ButtonText(0) = "-" & Form1.rma.MyGetString("yesbutton", "Yes")
        TrainingPages(PN).Questions(0).ButtonText(1) = "+" & Form1.rma.MyGetString("nobutton", "No")
        ' A "No" answer is unmarked, so the severity, frequency and comment questions are reached
        ' only after "Yes".
        TrainingPages(PN).Questions(0).GoNextQ(0) = True

        ' The severity question has three answers at indices 0 to 2, each with "-" and a stored
        ' fragment.
        TrainingPages(PN).Questions(1).QText = Form1.rma.MyGetString("0148", "How would you rate the severity of your problem in terms the level of pain or discomfort you suffer when using your computer?")
        TrainingPages(PN).Questions(1).ButtonText(0) = "-" & Form1.rma.MyGetString("0149", "Severe")
        TrainingPages(PN).Questions(1).ButtonText(1) = "-" & Form1.rma.MyGetString("0150", "Moderate")
        TrainingPages(PN).Questions(1).ButtonText(2) = "-" & Form1.rma.MyGetString("0151", "Minor")
        ' These fragments end in a space with no full stop, because they are the first half of a
        ' sentence completed by the frequency answer's StorageText in question 2.
        TrainingPages(PN).Questions(1).StorageText(0) = "-" & Form1.rma.MyGetString("0152", "You recorded suffering severe pain or discomfort ")
        TrainingPages(PN).Questions(1).StorageText(1) = "-" & Form1.rma.MyGetString("0153", "You recorded suffering moderate pain or discomfort ")
        TrainingPages(PN).Questions(1).StorageText(2) = "-" & Form1.rma.MyGetString("0154", "You recorded suffering minor pain or discomfort ")
        ' All three severity answers are marked, so the frequency question always follows and
        ' supplies the end of the sentence.
        TrainingPages(PN).Questions(1).GoNextQ(0) = True
        TrainingPages(PN).Questions(1).GoNextQ(1) = True
        TrainingPages(PN).Questions(1).GoNextQ(2) = True

        ' The frequency question has four answers at indices 0 to 3, each storing the closing
        ' fragment of the sentence begun by the severity answer.
        TrainingPages(PN).Questions(2).QText = Form1.rma.MyGetString("0155", "How often would you say you suffer from the problem when using your computer?")
        TrainingPages(PN).Questions(2).ButtonText(0) = "-" & Form1.rma.MyGetString("0156", "Every time")
        TrainingPages(PN).Questions(2).ButtonText(1) = "-" & Form1.rma.MyGetString("0157", "Most times")
        TrainingPages(PN).Questions(2).ButtonText(2) = "-" & Form1.rma.MyGetString("0158", "Occasionally")
        TrainingPages(PN).Questions(2).ButtonText(3) = "-" & Form1.rma.MyGetString("0159", "Rarely")
        ' Example: "Moderate" then "Occasionally" stores "0153" then "0162". Read in answer order,
        ' they form "You recorded suffering moderate pain or discomfort occasionally when you use
        ' your computer.", with each stored piece keeping its own leading "-".
        TrainingPages(PN).Questions(2).StorageText(0) = "-" & Form1.rma.MyGetString("0160", "every time you use your computer. ")
        TrainingPages(PN).Questions(2).StorageText(1) = "-" & Form1.rma.MyGetString("0161", "most times you use your computer. ")
        TrainingPages(PN).Questions(2).StorageText(2) = "-" & Form1.rma.MyGetString("0162", "occasionally when you use your computer. ")
        TrainingPages(PN).Questions(2).StorageText(3) = "-" & Form1.rma.MyGetString("0163", "rarely when you use your computer. ")
        ' All four frequency answers are marked, so the comment question 3 is reached on every
        ' path through the Yes answer.
        TrainingPages(PN).Questions(2).GoNextQ(0) = True
        TrainingPages(PN).Questions(2).GoNextQ(1) = True
        TrainingPages(PN).Questions(2).GoNextQ(2) = True
        TrainingPages(PN).Questions(2).GoNextQ(3) = True

        ' This is the final question of the last filled page. After this block PN is 22, and
        ' TrainingPages(23) through TrainingPages(100) keep their blank values.
        TrainingPages(PN).Questions(3).QText = Form1.rma.MyGetString("0164", "Please record any further details about your health problem(s) and anything you could do, or are already doing, to address it:")
        TrainingPages(PN).Questions(3).ButtonText(0) = "-" & Form1.rma.MyGetString("submitbutton", "Submit")
        TrainingPages(PN).Questions(3).ButtonText(1) = "+" & Form1.rma.MyGetString("skipbutton", "Skip")
        TrainingPages(PN).Questions(3).PromptForComment = True

    End Sub

End Module
