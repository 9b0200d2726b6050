' The form drives an external renderer, Stereoptica.exe, which it keeps in an Extra folder under
' the starting directory. It collects two source pictures and many numeric and check options,
' builds a command line from them, and runs the renderer hidden, waiting until it finishes. It
' then loads the rendered files from Extra\Preview into the output picture box. In single mode one
' file named stereo_out plus the chosen extension is read back. Batch mode first asks the renderer
' to count frames through info.txt, then renders them, and the First, Previous, Next and Last
' buttons walk the Preview files whose names contain stereo_out, in Dir order. Save copies
' whatever the last render produced.
Option Explicit On
Imports System.IO

Public Class frmStereoptica
    ''' <summary>
    ''' Value of the numeric control that last received focus, kept as text so Num_control_change
    ''' can tell whether it changed.
    ''' </summary>
    Private strNumCurrentValue As String
    ''' <summary>
    ''' Computed once when the form is created, from the current directory at that moment; later
    ''' ChDir calls do not change it, e.g. starting in C:\App gives C:\App\Extra\.
    ''' </summary>
    Private strProgramPath As String = CurDir() + "\Extra\"
    Private strPreviewPath As String = strProgramPath + "Preview\"
    Private strOutputName As String = "stereo_out"
    ''' <summary>
    ''' Base path with no extension; the renderer receives it as o=, and Preview appends "." plus
    ''' the format box text to read the single output back.
    ''' </summary>
    Private strOutFullFile As String = strPreviewPath + strOutputName

    ''' <summary>
    ''' Full path of the frame that cmdFirst_Click or cmdLast_Click last showed.
    ''' </summary>
    Private strOutputFile As String
    ''' <summary>
    ''' Shared cursor for the Dir walks in Preview and cmdSave_Click.
    ''' </summary>
    Private strCheckFile As String
    Private strCliArgs As String

    ''' <summary>
    ''' Late-bound WScript.Shell object, created again before every renderer run.
    ''' </summary>
    Private wsh As Object
    ''' <summary>
    ''' Each output picture is loaded through this stream, which is opened read-only and closed once
    ''' the sizes have been read.
    ''' </summary>
    Private fs As FileStream    'Required for filestream to stop from locking file
    Declare Sub Sleep Lib "kernel32" Alias "Sleep" (ByVal dwMilliseconds As Long)

    ''' <summary>
    ''' Checks the folder layout before anything else runs, so every later path built from
    ''' strProgramPath can assume Extra and Stereoptica.exe exist.
    ''' </summary>
    Private Sub frmStereoptica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' png is the default; this text is both the f= option and the extension Preview reads
        ' back.
        cboOutputFormat.Text = "png"
        ' End stops the whole application at once, so the form never shows without its Extra
        ' folder or executable.
        If Not My.Computer.FileSystem.DirectoryExists(strProgramPath) Then
            MsgBox("The Extras folder cannot be found. Please download the application again from stereo-tools.example")
            End
        Else
            If Not My.Computer.FileSystem.FileExists(strProgramPath + "Stereoptica.exe") Then
                MsgBox("Stereoptica.exe cannot be found. Please download the application again from stereo-tools.example")
                End
            End If
            ' The renderer writes its output here, so the folder must exist before the first
            ' preview.
            If Not My.Computer.FileSystem.DirectoryExists(strProgramPath + "Preview") Then
                MkDir(strProgramPath + "Preview")
            End If
        End If
        Dim strTOU As String = "Terms_of_Usage.txt"        'Display message since some people haven't read my txt files
        ' The terms file acts as a first-run marker: the About box appears only when the file is
        ' missing, and deleting it brings the box back at the next start.
        If Not My.Computer.FileSystem.FileExists(strProgramPath + strTOU) Then
            My.Computer.FileSystem.WriteAllText(strProgramPath + strTOU, Terms_of_Use, False)
            About()
        End If

    End Sub

    ''' <summary>
    ''' The per-channel gap controls are greyed out while the overall gap is 0, but their values are
    ''' still passed on every command line.
    ''' </summary>
    Private Sub numGap_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numGap.ValueChanged
        If numGap.Value = 0 Then
            numGapRed.Enabled = False
            numGapGreen.Enabled = False
            numGapBlue.Enabled = False
        Else
            numGapRed.Enabled = True
            numGapGreen.Enabled = True
            numGapBlue.Enabled = True
        End If
    End Sub

    Private Sub Num_current_value(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBrightness.Enter, numChroma.Enter, numCycleHues.Enter, numGap.Enter, numGapBlue.Enter, numGapGreen.Enter, numGapRed.Enter, numTrimInside.Enter, numTrimOutside.Enter, numRedElement.Enter, numAdjustmentA.Enter, numAdjustmentB.Enter
        'This sub is used to detect if the value changed. The mouse leave events were causing unecessary 
        '  numeric control processing when they loose focus and nothing changed
        strNumCurrentValue = sender.Value
    End Sub

    Private Sub Num_control_change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBrightness.Leave, numChroma.Leave, numCycleHues.Leave, numGap.Leave, numGapBlue.Leave, numGapGreen.Leave, numGapRed.Leave, numTrimInside.Leave, numTrimOutside.Leave, numRedElement.Leave, numAdjustmentA.Leave, numAdjustmentB.Leave, numGap.MouseUp, numGapBlue.MouseUp, numGapGreen.MouseUp, numGapRed.MouseUp, numTrimInside.MouseUp, numTrimOutside.MouseUp, numRedElement.MouseUp, numAdjustmentA.MouseUp, numAdjustmentB.MouseUp, numBrightness.MouseUp, numChroma.MouseUp, numCycleHues.MouseUp
        ' With Option Strict off the decimal Value is compared against the stored string; e.g.
        ' entering at 1.4 and leaving at 1.5 triggers a preview, while leaving still at 1.4 does
        ' not. When realtime is off nothing runs and the stored value is left unchanged.
        If sender.value <> strNumCurrentValue And chkRealtime.Checked Then          'If the value changes
            ' The stored value is updated so that a later Leave or MouseUp with no new change does
            ' not render again.
            strNumCurrentValue = sender.Value
            Preview()
        End If
    End Sub

    Private Sub Chk_control_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReverseHues.Click, chkMono.Click, chkDisableEnhance.Click, chkDisableEnhance.Click
        ' Check box clicks render at once, when realtime is on, because they have no Enter/Leave
        ' pair to compare.
        If chkRealtime.Checked Then Preview()
    End Sub

    ''' <summary>
    ''' Loading either picture leaves batch mode and disables frame navigation, so Save and the
    ''' preview go back to the single-file path.
    ''' </summary>
    Private Sub cmdLeftRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeft.Click, cmdRight.Click
        Dim blnCatch As Boolean
        Dim imgOld As Image

        Dim dlgBrowse As New OpenFileDialog
        Try
            chkBatch.Checked = False
            chkRealtime.Enabled = True
            cmdFirst.Enabled = False
            cmdPrevious.Enabled = False
            cmdNext.Enabled = False
            cmdLast.Enabled = False
            With dlgBrowse
                .AddExtension = True                            '(Append file extension name if not included in user's selected file name. +  Works with .Filter)
                .Multiselect = False                            '(User can select more than 1 file to open)
                .Filter = "Graphic files(*.bmp;*.gif;*.jpg;*.png)|*.gif;*.jpg;*.png;*.bmp|All files|*.*"
            End With
            Dim Result As DialogResult = dlgBrowse.ShowDialog

            If Result = System.Windows.Forms.DialogResult.OK Then
                ' These are dialog settings, which default to True, so this test passes whenever
                ' the user pressed OK; the dialog itself enforces that the file exists.
                If dlgBrowse.CheckFileExists And dlgBrowse.CheckPathExists Then

                    Dim strPath As String = dlgBrowse.FileName()
                    ' The button's Name decides which side receives the picture, since one handler
                    ' serves both buttons.
                    If CType(sender, Button).Name = "cmdLeft" Then
                        lblLeftFPath.Text = strPath
                        imgOld = picLeft.Image
                        picLeft.Image = System.Drawing.Image.FromFile(strPath)

                        ' For bitmap formats PhysicalDimension gives the size in pixels.
                        lblLHeight.Text = "Height = " & picLeft.Image.PhysicalDimension.Height
                        lblLWidth.Text = "Width = " & picLeft.Image.PhysicalDimension.Width
                    Else
                        lblRightFPath.Text = strPath
                        imgOld = picRight.Image
                        picRight.Image = System.Drawing.Image.FromFile(strPath)

                        lblRHeight.Text = "Height = " & picRight.Image.PhysicalDimension.Height
                        lblRWidth.Text = "Width = " & picRight.Image.PhysicalDimension.Width
                    End If
                    ' The replaced picture is released, so its file is no longer held.
                    If imgOld IsNot Nothing Then imgOld.Dispose()
                End If
            End If
        Catch ex As AccessViolationException
            ' The stack trace is shown first; the flag makes Finally add the general message only
            ' after a caught error.
            MsgBox(ex.StackTrace.ToString)
            blnCatch = True
        Catch ex As Exception
            MsgBox(ex.StackTrace.ToString)
            blnCatch = True
        Finally
            If blnCatch Then MsgBox("There is an error. Please contact the developer.")

        End Try
    End Sub

    ''' <summary>
    ''' Each side is reloaded from the other side's recorded path rather than by exchanging Image
    ''' objects. An empty path clears the opposite side and its label.
    ''' </summary>
    Private Sub cmdSwap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwap.Click
        Try
            Dim strLeftPath As String = lblLeftFPath.Text
            Dim strRightPath As String = lblRightFPath.Text
            ' The old images are captured before reloading so they can be disposed only after both
            ' sides have new pictures.
            Dim imgLeft As Image = picLeft.Image, imgRight As Image = picRight.Image

            If strLeftPath <> "" Then
                picRight.Image = System.Drawing.Image.FromFile(strLeftPath)
                lblRightFPath.Text = strLeftPath
            Else
                picRight.Image = Nothing
                lblRightFPath.Text = ""
            End If
            If strRightPath <> "" Then
                picLeft.Image = System.Drawing.Image.FromFile(strRightPath)
                lblLeftFPath.Text = strRightPath
            Else
                picLeft.Image = Nothing
                lblLeftFPath.Text = ""
            End If
            ' Both sides are reloaded, so the pictures shown before are released.
            If imgLeft IsNot Nothing Then imgLeft.Dispose()
            If imgRight IsNot Nothing Then imgRight.Dispose()
            ' A swap changes which picture is l= and which is r=, so a realtime preview runs
            ' again.
            If chkRealtime.Checked Then Preview()
        Catch ex As Exception
            MsgBox("There is an error. Try reloading the pictures or contact the developer")
        End Try
    End Sub

    Private Sub chkBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBatch.Click
        ' The renderer runs with Extra as its working directory, which is where info.txt is read
        ' from afterwards.
        ChDir(strProgramPath)

        If chkBatch.Checked Then
            If lblLeftFPath.Text = "" Or lblRightFPath.Text = "" Then
                chkBatch.Checked = False
                MsgBox("Please open first left and right frames above.")
            Else
                ' The count run passes only the two paths and the countf flag, e.g.
                ' "...\Stereoptica.exe" l="C:\a\L1.jpg" r="C:\a\R1.jpg" countf.
                strCliArgs = """" + strProgramPath + "Stereoptica.exe"" l=""" & lblLeftFPath.Text _
                    & """ r=""" & lblRightFPath.Text _
                    & """ countf"

                wsh = CreateObject("WScript.Shell")
                ' Window style 0 hides the renderer, and the true wait flag blocks until it exits,
                ' so info.txt is complete before it is read.
                wsh.Run(strCliArgs, 0, 1)
                Dim objStreamReader As StreamReader
                Dim intFrames As Integer
                objStreamReader = New StreamReader(strProgramPath & "\info.txt")
                ' The first line holds the frame count; an empty or other line counts as no frames.
                intFrames = Val(objStreamReader.ReadLine)
                objStreamReader.Close()
                ' Fewer than two frames counts as nothing to step through; e.g. a count of 1 turns
                ' batch off again.
                If intFrames < 2 Then
                    chkBatch.Checked = False
                    MsgBox("No frames for Previewing found. Check Help for frame naming convention.")
                    cmdFirst.Enabled = False
                    cmdPrevious.Enabled = False
                    cmdNext.Enabled = False
                    cmdLast.Enabled = False
                Else
                    ' Realtime preview is switched off and locked while batch is on; it is
                    ' re-enabled when batch is unchecked or a picture is loaded.
                    chkRealtime.Enabled = False         'No real time Preview
                    chkRealtime.Checked = False

                    ' The value of numFrames is passed as frames= on every batch preview.
                    numFrames.Enabled = True    'Enable numFrames
                    MsgBox(intFrames & " frames found to Preview.")
                End If
            End If
        Else
            chkRealtime.Enabled = True

            numFrames.Enabled = False
            ' Leaving batch resets the frame count and disables navigation, which returns Save to
            ' its single-file copy.
            numFrames.Value = 0
            cmdFirst.Enabled = False
            cmdPrevious.Enabled = False
            cmdNext.Enabled = False
            cmdLast.Enabled = False
        End If
    End Sub
    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Preview()
    End Sub

    ''' <summary>
    ''' Renders the current pictures and options into the Preview folder and shows the result, or
    ''' in batch mode the first of the rendered frames.
    ''' </summary>
    Private Sub Preview()
        Dim blnCatch As Boolean
        Try
            ' Both paths are required because the command line always carries l= and r=.
            If lblLeftFPath.Text = "" Or lblRightFPath.Text = "" Then
                MsgBox("Please first open your pictures above to Preview.")
            Else
                ' Runs the renderer with Extra as the working directory, as chkBatch_Click does.
                ChDir(strProgramPath)
                ' Paths are quoted and options follow as key=value pairs. Booleans appear as True
                ' or False and numbers as their text, e.g. gap=0 gapr=0 noenhance=False red=1.4.
                ' IIf selects anaglyph when that option is checked and stereogram otherwise.
                strCliArgs = """" + strProgramPath + "Stereoptica.exe"" l=""" & lblLeftFPath.Text _
                    & """ r=""" & lblRightFPath.Text _
                    & """ o=""" & strOutFullFile _
                    & """ f=" & cboOutputFormat.Text _
                    & " t=" & IIf(optAnaglyph.Checked, "anaglyph", "stereogram") _
                    & " gap=" & numGap.Value & " gapr=" & numGapRed.Value & " gapg=" & numGapGreen.Value & " gapb=" & numGapBlue.Value _
                    & " noenhance=" & chkDisableEnhance.Checked & " mono=" & chkMono.Checked _
                    & " red=" & numRedElement.Value & " adja=" & numAdjustmentA.Value & " adjb=" & numAdjustmentB.Value _
                    & " trimin=" & numTrimInside.Value & " trimout=" & numTrimOutside.Value _
                    & " c256=" & chkConvert256.Checked & " revhues=" & chkReverseHues.Checked _
                    & " cyclehues=" & numCycleHues.Value & " chroma=" & numChroma.Value & " bright=" & numBrightness.Value
                If chkBatch.Checked Then
                    ' frames= is added only in batch mode.
                    strCliArgs = strCliArgs & " frames=" & numFrames.Value
                    ' Only this batch's frames may stay in the Preview folder for the frame buttons
                    ' and Save.
                    If Dir(strPreviewPath + "*" + strOutputName + "*") <> "" Then Kill(strPreviewPath + "*" + strOutputName + "*")
                End If

                wsh = CreateObject("WScript.Shell")
                ' The renderer runs hidden and the call waits for it to finish, so the output
                ' files exist before they are read below.
                wsh.Run(strCliArgs, 0, 1)

                If chkBatch.Checked Then
                    ' First and last come from the same Dir walk that the frame buttons use.
                    Dim strFirstFrame As String = ""
                    ' Dir with the Normal attribute lists the files in the Preview folder in the
                    ' order the file system returns them. The first matching name becomes the
                    ' first frame, and each later match overwrites the last-frame label.
                    strCheckFile = Dir(strPreviewPath, FileAttribute.Normal)
                    While strCheckFile <> ""
                        If InStr(strCheckFile, strOutputName) > 0 Then
                            If strFirstFrame = "" Then strFirstFrame = strPreviewPath + strCheckFile
                            lblLastFrame.Text = strPreviewPath + strCheckFile
                        End If
                        strCheckFile = Dir()
                    End While
                    lblFirstFrame.Text = strFirstFrame
                    ' The first frame is shown by calling the First button's handler, which also
                    ' sets the navigation buttons; if no file matched, the empty path makes the
                    ' stream open fail and the Catch reports it.
                    cmdFirst_Click(cmdFirst, EventArgs.Empty)
                Else
                    ' Single mode reads strOutFullFile plus "." plus the format, e.g.
                    ' ...\Preview\stereo_out.png for png, so the format text must match the
                    ' extension the renderer writes.
                    fs = New FileStream(strOutFullFile + "." + cboOutputFormat.Text, FileMode.Open, FileAccess.Read)
                    picOutput.Image = Image.FromStream(fs)

                    lblOutputHeight.Text = "Height = " & picOutput.Image.PhysicalDimension.Height
                    lblOutputWidth.Text = "Width = " & picOutput.Image.PhysicalDimension.Width
                    fs.Close()
                End If
                ' Save becomes available only after a run that reached this point without an
                ' exception.
                cmdSave.Enabled = True
            End If
        Catch ex As AccessViolationException
            MsgBox(ex.StackTrace.ToString)
            blnCatch = True
        Catch ex As Exception
            MsgBox(ex.StackTrace.ToString)
            blnCatch = True
        Finally
            If blnCatch Then MsgBox("There is an error. Please contact the developer.")
        End Try
    End Sub
    Private Sub lnkPelvizo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPelvizo.LinkClicked
        Call System.Diagnostics.Process.Start("http://www.stereo-tools.example")
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Call System.Diagnostics.Process.Start("http://www.stereo-tools.example/software/stereoptica/help/help2.html")
    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        About()
    End Sub
    Private Sub About()
        ' The message ends with the same terms text that Load writes to file.
        MsgBox("Stereoptica, the program and GUI are copyright Jordan Ellery 2008. All Rights Reserved." & vbCrLf & _
               "You are using the Trial version (v2.2). This is unrestricted apart from an image watermark." & vbCrLf & _
               "Click the 'Buy' button to purchase the full version." & vbCrLf & vbCrLf & _
               Terms_of_Use)
    End Sub

    ''' <summary>
    ''' Builds the terms text used both for the first-run file and for the About box.
    ''' </summary>
    Private Function Terms_of_Use() As String
        Dim strTOU As String
        strTOU = "- TERMS OF USE:" & vbCrLf & _
        "- THIS SOFTWARE IS PROVIDED BY JORDAN ELLERY 'AS IS' AND ANY" & vbCrLf & _
        "- EXPRESS OR IMPLIED WARRANTIES, INCLUDING, BUT NOT LIMITED TO, THE IMPLIED" & vbCrLf & _
        "- WARRANTIES OF MERCHANTABILITY AND FITNESS FOR A PARTICULAR PURPOSE ARE" & vbCrLf & _
        "- DISCLAIMED. IN NO EVENT SHALL JORDAN ELLERY BE LIABLE FOR ANY DIRECT," & vbCrLf & _
        "- INDIRECT, INCIDENTAL, SPECIAL, EXEMPLARY, OR CONSEQUENTIAL DAMAGES (INCLUDING," & vbCrLf & _
        "- BUT NOT LIMITED TO, PROCUREMENT OF SUBSTITUTE GOODS OR SERVICES; LOSS OF USE," & vbCrLf & _
        "- DATA, OR PROFITS; OR BUSINESS INTERRUPTION) HOWEVER CAUSED AND ON ANY THEORY" & vbCrLf & _
        "- OF LIABILITY, WHETHER IN CONTRACT, STRICT LIABILITY, OR TORT (INCLUDING" & vbCrLf & _
        "- NEGLIGENCE OR OTHERWISE) ARISING IN ANY WAY OUT OF THE USE OF THIS SOFTWARE." & vbCrLf & _
        "- BY USING THIS SOFTWARE YOU AGREE UNRESERVEDLY TO THESE TERMS." & vbCrLf & vbCrLf & _
        "This software uses the FreeImage open source image library. See http://freeimage.sourceforge.net for details." & vbCrLf & _
        "FreeImage is used under the (GNU GPL or FIPL), version (license version)."

        Return strTOU
    End Function


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The current settings are rendered again first, so the saved file matches what the
        ' controls show.
        Preview()           'Don't need this but does ensure save
        Dim blnCatch As Boolean
        Dim dlgSave As New SaveFileDialog
        Dim fname As Object
        Try
            If lblLeftFPath.Text = "" Or lblRightFPath.Text = "" Then
                MsgBox("Please first open your pictures above to Preview.")
            Else
                With dlgSave
                    ' The suggested name uses the current format as its extension, e.g.
                    ' 3D_Image_Output.png.
                    .FileName = "3D_Image_Output." & cboOutputFormat.Text
                    ' Any format text other than these four leaves the dialog filter unset.
                    Select Case cboOutputFormat.Text
                        Case "bmp"
                            .Filter = "Bitmap(*.bmp)|*.BMP"
                        Case "jpg"
                            .Filter = "Jpeg(*.jpg)|*.JPG"
                        Case "gif"
                            .Filter = "gifs(*.gif)|*.GIF"
                        Case "png"
                            .Filter = "PNG(*.png)|*.PNG"
                    End Select

                    Dim Result As DialogResult = dlgSave.ShowDialog          'Display SaveFileDialog
                    If Result = System.Windows.Forms.DialogResult.OK Then
                        ' With First and Last both disabled the form is in single mode; batch
                        ' navigation always leaves at least one of them enabled. The copy
                        ' overwrites an existing target.
                        If cmdFirst.Enabled = False And cmdLast.Enabled = False Then
                            My.Computer.FileSystem.CopyFile(strOutFullFile + "." + cboOutputFormat.Text, dlgSave.FileName, True)
                        Else                                'We are saving multiple files in a directory
                            ' The last four characters are cut off, which assumes a dot and a
                            ' three-letter extension, e.g. C:\out\scene.png becomes C:\out\scene.
                            fname = Microsoft.VisualBasic.Left(dlgSave.FileName, (Len(dlgSave.FileName)) - 4)
                            strCheckFile = Dir(strPreviewPath, FileAttribute.Normal)
                            While strCheckFile <> ""
                                If InStr(strCheckFile, strOutputName) > 0 Then
                                    ' The output name inside each file name is replaced by that
                                    ' prefix, so a Preview file named stereo_out_2.png is copied
                                    ' to C:\out\scene_2.png.
                                    FileCopy(strPreviewPath + strCheckFile, Replace(strCheckFile, strOutputName, fname))
                                End If
                                strCheckFile = Dir()
                            End While
                            MsgBox("Completed!")
                        End If
                    End If
                End With
            End If
        Catch ex As AccessViolationException
            MsgBox(ex.StackTrace.ToString)
            blnCatch = True
        Catch ex As Exception
            MsgBox(ex.StackTrace.ToString)
            blnCatch = True
        Finally
            If blnCatch Then MsgBox("There is an unexpected error. Please contact the developer with the details.")
        End Try
    End Sub

    Private Sub cmdBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuy.Click
        Call System.Diagnostics.Process.Start("http://www.stereo-tools.example/software/stereoptica/")
    End Sub

    Private Sub chkRealtime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRealtime.Click
        ' A preview runs on every click of this box, including when it is unchecked.
        Preview()
    End Sub

    Private Sub cmdRestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreDefaults.Click
        ' Setting these values raises ValueChanged but not Leave, so the only render here is the
        ' Preview call at the end; setting numGap to 0 also greys out the channel gaps.
        numRedElement.Value = 1.4
        numAdjustmentA.Value = 1.2
        numAdjustmentB.Value = 0.2
        chkDisableEnhance.Checked = False
        chkMono.Checked = False
        numTrimInside.Value = 0
        numTrimOutside.Value = 0
        chkConvert256.Checked = False
        chkReverseHues.Checked = False
        numCycleHues.Value = 0
        numChroma.Value = 1
        numBrightness.Value = 1
        numGap.Value = 0
        numGapRed.Value = 0
        numGapBlue.Value = 0
        numGapGreen.Value = 0
        ' This preview runs whether or not realtime is checked.
        Preview()
    End Sub

    ''' <summary>
    ''' Also called directly by Preview after a batch run, to show the first frame.
    ''' </summary>
    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        strOutputFile = lblFirstFrame.Text

        lblCurrentFrame.Text = strOutputFile        'Why remember the first one?

        fs = New FileStream(strOutputFile, FileMode.Open, FileAccess.Read)
        picOutput.Image = Image.FromStream(fs)
        cmdFirst.Enabled = False
        cmdPrevious.Enabled = False
        ' Next stays disabled when the first frame is also the last, i.e. when only one file
        ' matched.
        cmdNext.Enabled = strOutputFile <> lblLastFrame.Text
        cmdLast.Enabled = True

        lblOutputHeight.Text = "Height = " & picOutput.Image.PhysicalDimension.Height
        lblOutputWidth.Text = "Width = " & picOutput.Image.PhysicalDimension.Width

        fs.Close()
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        Dim strCurrentFrame As String
        Dim strPreviousFrame As String

        ' The Dir walk restarts from the top on every click, because Dir keeps no position between
        ' calls to this handler.
        strCurrentFrame = Dir(strPreviewPath, FileAttribute.Normal)         'No tic ()
        ' The walk stops at the current frame, and the last matching name seen before it is the
        ' previous frame; e.g. with order a, b, c and c current, it passes a and b and picks b.
        Do While strPreviewPath & strCurrentFrame <> lblCurrentFrame.Text
            If InStr(strCurrentFrame, strOutputName) > 0 Then
                strPreviousFrame = strPreviewPath + strCurrentFrame      'Start with first as previous would be less than it
            End If
            strCurrentFrame = Dir()
        Loop
        lblCurrentFrame.Text = strPreviousFrame

        fs = New FileStream(lblCurrentFrame.Text, FileMode.Open, FileAccess.Read)
        picOutput.Image = Image.FromStream(fs)
        cmdNext.Enabled = True
        cmdLast.Enabled = True

        ' Back at the first frame of the walk, the backward buttons are disabled.
        If lblCurrentFrame.Text = lblFirstFrame.Text Then
            cmdPrevious.Enabled = False
            cmdFirst.Enabled = False
        End If

        lblOutputHeight.Text = "Height = " & picOutput.Image.PhysicalDimension.Height
        lblOutputWidth.Text = "Width = " & picOutput.Image.PhysicalDimension.Width
        fs.Close()
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim strCurrentFrame As String
        Dim strNextFrame As String

        strCurrentFrame = Dir(strPreviewPath, FileAttribute.Normal)         'No tic ()
        ' The walk advances until it reaches the current frame; the next Dir result becomes the
        ' new frame.
        Do While strPreviewPath & strCurrentFrame <> lblCurrentFrame.Text
            strCurrentFrame = Dir()
        Loop
        ' This entry is taken without the name filter that the other walks apply.
        strNextFrame = Dir()
        lblCurrentFrame.Text = strPreviewPath + strNextFrame
        fs = New FileStream(lblCurrentFrame.Text, FileMode.Open, FileAccess.Read)
        picOutput.Image = Image.FromStream(fs)

        cmdFirst.Enabled = True
        cmdPrevious.Enabled = True
        ' Reaching the recorded last frame disables the forward buttons.
        If lblCurrentFrame.Text = lblLastFrame.Text Then
            cmdNext.Enabled = False
            cmdLast.Enabled = False
        End If
        lblOutputHeight.Text = "Height = " & picOutput.Image.PhysicalDimension.Height
        lblOutputWidth.Text = "Width = " & picOutput.Image.PhysicalDimension.Width

        fs.Close()
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        strOutputFile = lblLastFrame.Text

        lblCurrentFrame.Text = strOutputFile

        fs = New FileStream(strOutputFile, FileMode.Open, FileAccess.Read)
        picOutput.Image = Image.FromStream(fs)

        cmdFirst.Enabled = True
        ' Previous stays disabled when the last frame is also the first.
        cmdPrevious.Enabled = strOutputFile <> lblFirstFrame.Text
        cmdNext.Enabled = False
        cmdLast.Enabled = False

        lblOutputHeight.Text = "Height = " & picOutput.Image.PhysicalDimension.Height
        lblOutputWidth.Text = "Width = " & picOutput.Image.PhysicalDimension.Width

        fs.Close()

    End Sub

    Private Sub cmdExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExpand.Click
        ' The button's own caption holds the expanded or collapsed state.
        If sender.text = "Expand" Then
            sender.text = "Collapse"
            panUpper.Visible = False
            ' Collapsing hides the upper panel, moves the lower panel into its place and enlarges
            ' the output picture; the other branch puts back the fixed positions and sizes.
            panLower.Location = panUpper.Location
            panLower.Height = 650
            picOutput.Height = 455
        Else
            sender.text = "Expand"
            panUpper.Visible = True
            panLower.Top = 256
            panLower.Height = 760
            picOutput.Height = 210
        End If
    End Sub

    ''' <summary>
    ''' Shows the option panel for the chosen output type, which also decides t= on the command
    ''' line, and renders again when realtime is on.
    ''' </summary>
    Private Sub optStereogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStereogram.Click, optAnaglyph.Click
        If optStereogram.Checked Then
            panAnaglyph.Hide()
            panStereogram.Show()
        End If
        If optAnaglyph.Checked Then
            panStereogram.Hide()
            panAnaglyph.Show()
        End If
        If chkRealtime.Checked Then Preview()
    End Sub
End Class
