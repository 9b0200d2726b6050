' One test a job of the window, then the rules those jobs rest on; each drives frmStereoptica
' through its controls, with the stand-in renderer in the working folder's Extra.
Public Class WindowTests
    ''' <summary>
    ''' Fixed colours let the anaglyph checks work out exact pixels: the left gives red 100 (and
    ''' grey 62), the right gives green 40, blue 200 (and grey 52).
    ''' </summary>
    Private Shared ReadOnly LeftColour As Color = Color.FromArgb(100, 50, 20)
    Private Shared ReadOnly RightColour As Color = Color.FromArgb(20, 40, 200)

    ''' <summary>
    ''' Looks up a control by name through Ctl, which searches nested containers too; an unknown
    ''' name throws because the first element of an empty result is read.
    ''' </summary>
    Private Shared Function Num(ByVal frm As Form, ByVal strName As String) As NumericUpDown
        Return Ctl(Of NumericUpDown)(frm, strName)
    End Function

    Private Shared Function Chk(ByVal frm As Form, ByVal strName As String) As CheckBox
        Return Ctl(Of CheckBox)(frm, strName)
    End Function

    ''' <summary>
    ''' Clicks the button inside Answer, so any message box it raises is closed with OK and each
    ''' file dialog gets the next of strFiles in turn; returns the messages in order, so an empty
    ''' list means the click brought up no message.
    ''' </summary>
    Private Shared Function Press(ByVal frm As Form, ByVal strButton As String, ParamArray strFiles As String()) As List(Of String)
        Return Answer(Sub() Ctl(Of Button)(frm, strButton).PerformClick(), strFiles)
    End Function

    ''' <summary>
    ''' The output box's image as a Bitmap, or Nothing while no preview has been shown, as the
    ''' missing-pictures case asserts.
    ''' </summary>
    Private Shared Function Output(ByVal frm As Form) As Bitmap
        Return CType(Ctl(Of PictureBox)(frm, "picOutput").Image, Bitmap)
    End Function

    ''' <summary>A new form with a 30x20 left and a 24x20 right picture open.</summary>
    Private Shared Function Opened() As frmStereoptica
        ' The tests expect a 54-pixel stereogram from these two pictures at the designer's values,
        ' that is 30 + 24, so trims and gap start at zero there.
        Dim frm As frmStereoptica = NewForm()
        Press(frm, "cmdLeft", MakePicture("left.png", 30, 20, LeftColour))
        Press(frm, "cmdRight", MakePicture("right.png", 24, 20, RightColour))
        Return frm
    End Function

    ''' <summary>A new form in batch mode on two sequences of three frames; frame i's left is red i*60.</summary>
    Private Shared Function Batch(ByRef messages As List(Of String)) As frmStereoptica
        ' Each frame name ends in three digits, so the renderer's frame search starts at 001 and
        ' steps to 002 and 003; it stops at 004 because no such file exists, which gives three
        ' frames.
        Dim frm As frmStereoptica = NewForm()
        For i As Integer = 1 To 3
            ' Only red varies, 60, 120 or 180, so pixel (1,1) of a rendered stereogram, taken from
            ' the left picture, tells which frame is shown; the right pictures carry no red.
            MakePicture("L00" & i & ".png", 16, 10, Color.FromArgb(i * 60, 0, 0))
            MakePicture("R00" & i & ".png", 16, 10, Color.FromArgb(0, 0, i * 60))
        Next
        Press(frm, "cmdLeft", Path.Combine(Work, "L001.png"))
        Press(frm, "cmdRight", Path.Combine(Work, "R001.png"))
        ' Checking batch makes the form count frames; its messages go back through the ByRef
        ' argument, and callers that do not need them pass Nothing.
        messages = Answer(Sub() UserClick(Chk(frm, "chkBatch")))
        Return frm
    End Function

    Private Shared Function PreviewFiles() As String()
        ' File names only, sorted, so they can be compared with an expected array whatever order
        ' the folder lists them in.
        Return Directory.GetFiles(Path.Combine(Work, "Extra", "Preview")).Select(AddressOf Path.GetFileName).OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub Start_MakesPreviewFolder_AndShowsAboutOnlyOnFirstRun()
        ' True leaves out Terms_of_Usage.txt, so the first form starts as a first run; Answer
        ' around Show catches the About message it raises.
        Dim strExtra As String = NewWorkFolder(True)
        Using frm As New frmStereoptica
            Dim messages As List(Of String) = Answer(AddressOf frm.Show)
            Assert.StartsWith("Stereoptica, the program and GUI", Assert.Single(messages))
            Assert.True(Directory.Exists(Path.Combine(strExtra, "Preview")))
            Assert.Contains("TERMS OF USE", File.ReadAllText(Path.Combine(strExtra, "Terms_of_Usage.txt")))
        End Using
        ' The same folder is still current, and the first form has written the terms file, so the
        ' second start raises no message.
        Using frm As New frmStereoptica
            Assert.Empty(Answer(AddressOf frm.Show))
        End Using
    End Sub

    <Fact>
    Public Sub OpenPictures_ShowsEachWithItsPathAndSize()
        Using frm As frmStereoptica = Opened()
            Assert.Equal(Path.Combine(Work, "left.png"), Ctl(Of Label)(frm, "lblLeftFPath").Text)
            Assert.Equal(30, Ctl(Of PictureBox)(frm, "picLeft").Image.Width)
            Assert.Equal("Width = 30", Ctl(Of Label)(frm, "lblLWidth").Text)
            Assert.Equal("Height = 20", Ctl(Of Label)(frm, "lblLHeight").Text)
            Assert.Equal(Path.Combine(Work, "right.png"), Ctl(Of Label)(frm, "lblRightFPath").Text)
            Assert.Equal(24, Ctl(Of PictureBox)(frm, "picRight").Image.Width)
            Assert.Equal("Width = 24", Ctl(Of Label)(frm, "lblRWidth").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Swap_ExchangesPicturesAndPaths_AndAnEmptySideEmptiesTheOther()
        Using frm As frmStereoptica = Opened()
            ' Swap opens no dialog, so no file names are passed.
            Press(frm, "cmdSwap")
            Assert.Equal(Path.Combine(Work, "right.png"), Ctl(Of Label)(frm, "lblLeftFPath").Text)
            Assert.Equal(24, Ctl(Of PictureBox)(frm, "picLeft").Image.Width)
            Assert.Equal(Path.Combine(Work, "left.png"), Ctl(Of Label)(frm, "lblRightFPath").Text)
            Assert.Equal(30, Ctl(Of PictureBox)(frm, "picRight").Image.Width)
        End Using
        ' With only the left side open, swapping moves that picture right and leaves the left path
        ' and picture empty.
        Using frm As frmStereoptica = NewForm()
            Press(frm, "cmdLeft", MakePicture("left.png", 30, 20, LeftColour))
            Press(frm, "cmdSwap")
            Assert.Equal("", Ctl(Of Label)(frm, "lblLeftFPath").Text)
            Assert.Null(Ctl(Of PictureBox)(frm, "picLeft").Image)
            Assert.Equal(30, Ctl(Of PictureBox)(frm, "picRight").Image.Width)
        End Using
    End Sub

    <Fact>
    Public Sub ThreeDType_ShowsTheOptionsOfTheCheckedType()
        Using frm As frmStereoptica = NewForm()
            ' UserClick raises OnClick, so the option button is checked and its Click handler
            ' runs, as with a mouse click.
            UserClick(Ctl(Of RadioButton)(frm, "optAnaglyph"))
            Assert.True(Ctl(Of Panel)(frm, "panAnaglyph").Visible)
            Assert.False(Ctl(Of Panel)(frm, "panStereogram").Visible)
            UserClick(Ctl(Of RadioButton)(frm, "optStereogram"))
            Assert.False(Ctl(Of Panel)(frm, "panAnaglyph").Visible)
            Assert.True(Ctl(Of Panel)(frm, "panStereogram").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Gap_EnablesTheColourGapsAboveZero_AndKeepsTheirValues()
        Using frm As frmStereoptica = NewForm()
            ' Any gap above zero enables the three gap colour boxes.
            UserSetValue(Num(frm, "numGap"), 3)
            Assert.True(Num(frm, "numGapRed").Enabled And Num(frm, "numGapGreen").Enabled And Num(frm, "numGapBlue").Enabled)
            UserSetValue(Num(frm, "numGapRed"), 7)
            ' Setting the gap back to zero disables them but keeps the value already typed, 7.
            UserSetValue(Num(frm, "numGap"), 0)
            Assert.False(Num(frm, "numGapRed").Enabled Or Num(frm, "numGapGreen").Enabled Or Num(frm, "numGapBlue").Enabled)
            Assert.Equal(7D, Num(frm, "numGapRed").Value)
        End Using
    End Sub

    <Fact>
    Public Sub Preview_ShowsTheStereogramOrAnaglyph_AndAsksForMissingPictures()
        Using frm As frmStereoptica = Opened()
            ' Stereogram width is 30 + 5 + 24 = 59, and height is the taller picture's 20.
            UserSetValue(Num(frm, "numGap"), 5)
            Assert.Empty(Press(frm, "cmdPreview"))
            Assert.Equal(New Size(59, 20), Output(frm).Size)
            Assert.Equal("Width = 59", Ctl(Of Label)(frm, "lblOutputWidth").Text)
            Assert.Equal("Height = 20", Ctl(Of Label)(frm, "lblOutputHeight").Text)
            Assert.True(Ctl(Of Button)(frm, "cmdSave").Enabled)

            UserClick(Ctl(Of RadioButton)(frm, "optAnaglyph"))
            Press(frm, "cmdPreview")
            ' An anaglyph is as wide as the narrower picture: the smaller of 30 and 24.
            Assert.Equal(24, Output(frm).Width)
            ' Red is the left's, times the red adjustment 1.4; green and blue are the right's.
            Assert.Equal(Color.FromArgb(140, 40, 200).ToArgb(), Output(frm).GetPixel(1, 1).ToArgb())
        End Using
        Using frm As frmStereoptica = NewForm()
            Press(frm, "cmdLeft", MakePicture("left.png", 30, 20, LeftColour))
            ' Previewing with one side missing shows only a message: no output, no file in
            ' Preview, and Save stays disabled.
            Assert.Equal({"Please first open your pictures above to Preview."}, Press(frm, "cmdPreview"))
            Assert.Null(Output(frm))
            Assert.Empty(PreviewFiles())
            Assert.False(Ctl(Of Button)(frm, "cmdSave").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RealtimeRendering_RendersOnEachChangeOnlyWhileChecked()
        Using frm As frmStereoptica = Opened()
            ' Checking realtime renders at once (54 wide), and a gap of 4 renders again to 58;
            ' once it is unchecked, a gap of 9 leaves the last output, still 58.
            UserClick(Chk(frm, "chkRealtime"))
            Assert.Equal(54, Output(frm).Width)
            UserSetValue(Num(frm, "numGap"), 4)
            Assert.Equal(58, Output(frm).Width)
            UserClick(Chk(frm, "chkRealtime"))
            UserSetValue(Num(frm, "numGap"), 9)
            Assert.Equal(58, Output(frm).Width)
        End Using
    End Sub

    <Fact>
    Public Sub RestoreDefaults_ReturnsEveryOptionToTheDesignersValue()
        Using frm As frmStereoptica = Opened()
            ' The values at start are the designer's; every box is then set straight to 2 and
            ' every check box checked, so restoring must undo each change.
            Dim numbers As NumericUpDown() = {"numRedElement", "numAdjustmentA", "numAdjustmentB", "numTrimInside", "numTrimOutside", "numCycleHues", "numChroma", "numBrightness", "numGap", "numGapRed", "numGapGreen", "numGapBlue"}.Select(Function(s) Num(frm, s)).ToArray()
            Dim checks As CheckBox() = {"chkDisableEnhance", "chkMono", "chkConvert256", "chkReverseHues"}.Select(Function(s) Chk(frm, s)).ToArray()
            Dim decDesigner As Decimal() = numbers.Select(Function(n) n.Value).ToArray()
            For Each n As NumericUpDown In numbers
                n.Value = 2
            Next
            For Each c As CheckBox In checks
                c.Checked = True
            Next
            Press(frm, "cmdRestoreDefaults")
            Assert.Equal(decDesigner, numbers.Select(Function(n) n.Value).ToArray())
            Assert.All(checks, Sub(c) Assert.False(c.Checked))
            ' Restoring the gap to its designer value of zero also disables the gap colour boxes.
            Assert.False(Num(frm, "numGapRed").Enabled Or Num(frm, "numGapGreen").Enabled Or Num(frm, "numGapBlue").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub BatchProcess_CountsTheFrames_OrLeavesBatchModeWithoutThem()
        Dim messages As List(Of String) = Nothing
        Using frm As frmStereoptica = Batch(messages)
            ' Three frames, because 004 is missing; batch mode enables the frame count and
            ' disables realtime rendering.
            Assert.Equal({"3 frames found to Preview."}, messages)
            Assert.True(Num(frm, "numFrames").Enabled)
            Assert.False(Chk(frm, "chkRealtime").Enabled)
        End Using
        Using frm As frmStereoptica = Opened()
            ' left.png and right.png carry no frame number, so the form reports no frames and
            ' unchecks batch.
            Assert.Equal({"No frames for Previewing found. Check Help for frame naming convention."}, Answer(Sub() UserClick(Chk(frm, "chkBatch"))))
            Assert.False(Chk(frm, "chkBatch").Checked)
        End Using
        Using frm As frmStereoptica = Opened()
            ' A renderer that fails leaves an info file whose first line is empty.
            Dim strRenderer As String = Path.Combine(Work, "Extra", "Stereoptica.exe")
            ' The renderer is replaced by a shell script that writes only an empty line to
            ' info.txt; chmod makes it executable, so this case needs a Unix shell.
            File.WriteAllText(strRenderer, "#!/bin/sh" & vbLf & "echo > info.txt" & vbLf)
            Diagnostics.Process.Start("chmod", "+x " & strRenderer).WaitForExit()
            Assert.Equal({"No frames for Previewing found. Check Help for frame naming convention."}, Answer(Sub() UserClick(Chk(frm, "chkBatch"))))
            Assert.False(Chk(frm, "chkBatch").Checked)
        End Using
        Using frm As frmStereoptica = NewForm()
            ' With no pictures open, batch asks for frames first and does not stay checked.
            Assert.Equal({"Please open first left and right frames above."}, Answer(Sub() UserClick(Chk(frm, "chkBatch"))))
            Assert.False(Chk(frm, "chkBatch").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub BatchPreview_RendersTheFrames_AndTheFrameButtonsStepThroughThem()
        Using frm As frmStereoptica = Batch(Nothing)
            ' Buttons in the order first, previous, next and last; Enabled reports them in that
            ' order, so at the first frame only next and last are on.
            Dim buttons As Button() = {"cmdFirst", "cmdPrevious", "cmdNext", "cmdLast"}.Select(Function(s) Ctl(Of Button)(frm, s)).ToArray()
            Dim Reds As Func(Of Integer) = Function() Output(frm).GetPixel(1, 1).R
            Dim Enabled As Func(Of Boolean()) = Function() buttons.Select(Function(b) b.Enabled).ToArray()
            Assert.Empty(Press(frm, "cmdPreview"))
            Assert.Equal({"stereo_out001.png", "stereo_out002.png", "stereo_out003.png"}, PreviewFiles())
            Assert.Equal({False, False, True, True}, Enabled())

            ' The three reds are only checked as a set, 60, 120 and 180, so the test does not fix
            ' which frame is shown first, only that stepping shows each one once.
            Dim shown As New List(Of Integer) From {Reds()}
            Press(frm, "cmdNext")
            shown.Add(Reds())
            Assert.Equal({True, True, True, True}, Enabled())
            Press(frm, "cmdNext")
            shown.Add(Reds())
            Assert.Equal({True, True, False, False}, Enabled())
            Assert.Equal({60, 120, 180}, shown.OrderBy(Function(r) r).ToArray())

            Press(frm, "cmdPrevious")
            Assert.Equal(shown(1), Reds())
            Press(frm, "cmdFirst")
            Assert.Equal(shown(0), Reds())
            Assert.Equal({False, False, True, True}, Enabled())
            Press(frm, "cmdLast")
            Assert.Equal(shown(2), Reds())
            Assert.Equal({True, True, False, False}, Enabled())

            ' One frame rendered: no step leads past it.
            UserSetValue(Num(frm, "numFrames"), 1)
            Press(frm, "cmdPreview")
            Assert.Equal({False, False, False, True}, Enabled())
            Press(frm, "cmdLast")
            Assert.Equal({True, False, False, False}, Enabled())
        End Using
    End Sub

    <Fact>
    Public Sub Save_CopiesThePicture_OrEveryFrameUnderTheChosenName()
        Using frm As frmStereoptica = Opened()
            Press(frm, "cmdPreview")
            Dim strSaved As String = Path.Combine(Work, "saved.png")
            ' A single picture is saved under the typed name at the previewed size, 54 by 20, with
            ' no message.
            Assert.Empty(Press(frm, "cmdSave", strSaved))
            Assert.Equal(New Size(54, 20), ReadPicture(strSaved).Size)
        End Using
        Using frm As frmStereoptica = Batch(Nothing)
            Press(frm, "cmdPreview")
            ' In batch mode each frame is saved under the chosen name with its frame digits before
            ' the extension (seq001.png and so on), followed by one Completed message.
            Assert.Equal({"Completed!"}, Press(frm, "cmdSave", Path.Combine(Work, "seq.png")))
            For i As Integer = 1 To 3
                Assert.Equal(i * 60, ReadPicture(Path.Combine(Work, "seq00" & i & ".png")).GetPixel(1, 1).R)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ExpandAndCollapse_GrowAndShrinkTheOutput_AndHideAndShowTheUpperPanel()
        Using frm As frmStereoptica = NewForm()
            ' Expand makes the output taller, hides the upper panel and relabels the button; a
            ' second press undoes each of these.
            Dim intHeight As Integer = Ctl(Of PictureBox)(frm, "picOutput").Height
            Press(frm, "cmdExpand")
            Dim intExpanded As Integer = Ctl(Of PictureBox)(frm, "picOutput").Height
            Assert.True(intExpanded > intHeight)
            Assert.False(Ctl(Of Panel)(frm, "panUpper").Visible)
            Assert.Equal("Collapse", Ctl(Of Button)(frm, "cmdExpand").Text)
            Press(frm, "cmdExpand")
            Assert.True(Ctl(Of PictureBox)(frm, "picOutput").Height < intExpanded)
            Assert.True(Ctl(Of Panel)(frm, "panUpper").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub EveryRenderedOption_ReachesThePicture()
        Using frm As frmStereoptica = Opened()
            ' Trims and the gap colour: (30-5) + 4 + (24-5) pixels, the gap in its colour.
            UserSetValue(Num(frm, "numTrimInside"), 2)
            UserSetValue(Num(frm, "numTrimOutside"), 3)
            UserSetValue(Num(frm, "numGap"), 4)
            UserSetValue(Num(frm, "numGapRed"), 10)
            UserSetValue(Num(frm, "numGapGreen"), 200)
            UserSetValue(Num(frm, "numGapBlue"), 30)
            Press(frm, "cmdPreview")
            ' Trims of 2 and 3 leave 25 and 19 columns, so the gap fills columns 25 to 28 and
            ' pixel 26 shows the gap colour.
            Assert.Equal(48, Output(frm).Width)
            Assert.Equal(Color.FromArgb(10, 200, 30).ToArgb(), Output(frm).GetPixel(26, 1).ToArgb())

            ' Each image option changes the stereogram's left half.
            Press(frm, "cmdRestoreDefaults")
            Dim intPlain As Integer = Output(frm).GetPixel(1, 1).ToArgb()
            ' Defaults are restored before each change, so each preview differs from intPlain in
            ' one option only.
            For Each change As Action In New Action() {
                    Sub() UserSetValue(Num(frm, "numBrightness"), 0.5D),
                    Sub() UserSetValue(Num(frm, "numChroma"), 0.5D),
                    Sub() UserSetValue(Num(frm, "numCycleHues"), 2),
                    Sub() UserClick(Chk(frm, "chkReverseHues"))}
                Press(frm, "cmdRestoreDefaults")
                change()
                Press(frm, "cmdPreview")
                Assert.NotEqual(intPlain, Output(frm).GetPixel(1, 1).ToArgb())
            Next

            ' Anaglyph: red adjustment and monochrome.
            Press(frm, "cmdRestoreDefaults")
            UserClick(Ctl(Of RadioButton)(frm, "optAnaglyph"))
            UserSetValue(Num(frm, "numRedElement"), 2)
            UserClick(Chk(frm, "chkMono"))
            Press(frm, "cmdPreview")
            ' The grey weights used by the renderer: 61.53 rounds to 62 on the left, doubled by
            ' the red adjustment to 124; 52.26 rounds to 52 on the right.
            Dim intGreyLeft As Integer = CInt(0.299 * 100 + 0.587 * 50 + 0.114 * 20)
            Dim intGreyRight As Integer = CInt(0.299 * 20 + 0.587 * 40 + 0.114 * 200)
            Assert.Equal(Color.FromArgb(2 * intGreyLeft, intGreyRight, intGreyRight).ToArgb(), Output(frm).GetPixel(1, 1).ToArgb())

            ' Output format.
            Ctl(Of ComboBox)(frm, "cboOutputFormat").Text = "bmp"
            Press(frm, "cmdPreview")
            Assert.Contains("stereo_out.bmp", PreviewFiles())
        End Using
    End Sub

    <Fact>
    Public Sub BatchFrames_RendersOnlyTheFramesAsked_AndDropsTheEarlierOnes()
        Using frm As frmStereoptica = Batch(Nothing)
            Press(frm, "cmdPreview")
            ' The first preview wrote three frames; after asking for two, only 001 and 002 remain
            ' in Preview.
            UserSetValue(Num(frm, "numFrames"), 2)
            Press(frm, "cmdPreview")
            Assert.Equal({"stereo_out001.png", "stereo_out002.png"}, PreviewFiles())
        End Using
    End Sub
End Class
