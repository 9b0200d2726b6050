' Stand-in for the renderer Extra\Stereoptica.exe, which cannot be had here. It reads the key=value
' arguments that the form's Preview and chkBatch_Click send and does the work for real: countf
' counts the numbered frames, and otherwise it draws a stereogram (trims and a coloured gap) or an
' anaglyph (red adjustment, monochrome), applies brightness, chroma, reverse hues and cycle hues,
' and marks every picture it writes with a "Trial" watermark. Disable enhance, adjustments A and B
' and the conversion to 256 colours are read and left without effect: a plain stand-in cannot model
' them.
Module Program
    Private Opts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Function Main(ByVal args As String()) As Integer
        For Each strArg As String In args
            Dim intEq As Integer = strArg.IndexOf("="c)
            If intEq < 0 Then Opts(strArg) = "" Else Opts(strArg.Substring(0, intEq)) = strArg.Substring(intEq + 1)
        Next
        Dim frames As List(Of String()) = FindFrames(Opts("l"), Opts("r"))
        If Opts.ContainsKey("countf") Then
            File.WriteAllText("info.txt", frames.Count & Environment.NewLine)
        ElseIf Opts.ContainsKey("frames") Then
            Dim intCount As Integer = CInt(Opts("frames"))
            If intCount = 0 Or intCount > frames.Count Then intCount = frames.Count
            For i As Integer = 0 To intCount - 1
                Render(frames(i)(0), frames(i)(1), Opts("o") & frames(i)(2) & "." & Opts("f"))
            Next
        Else
            Render(Opts("l"), Opts("r"), Opts("o") & "." & Opts("f"))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Splits a file into folder and name before the number, the number's digits (the run that ends
    ''' the name before the extension, maybe empty) and the extension.
    ''' </summary>
    Private Function SplitFrame(ByVal strFile As String) As String()
        Dim strName As String = Path.GetFileNameWithoutExtension(strFile)
        Dim i As Integer = strName.Length
        While i > 0 AndAlso Char.IsDigit(strName(i - 1))
            i -= 1
        End While
        Return {Path.Combine(Path.GetDirectoryName(strFile), strName.Substring(0, i)), strName.Substring(i), Path.GetExtension(strFile)}
    End Function

    ''' <summary>
    ''' The frames from the given left and right files on, while both sides have the next number
    ''' with the same digit count: left file, right file and the left's digits for each. A picture
    ''' with no number is one frame.
    ''' </summary>
    Private Function FindFrames(ByVal strLeft As String, ByVal strRight As String) As List(Of String())
        Dim frames As New List(Of String())
        Dim partL As String() = SplitFrame(strLeft)
        Dim partR As String() = SplitFrame(strRight)
        If partL(1) = "" Or partR(1) = "" Then
            frames.Add({strLeft, strRight, ""})
            Return frames
        End If
        Dim lngLeft As Long = CLng(partL(1))
        Dim lngRight As Long = CLng(partR(1))
        Do
            Dim strDigitsL As String = lngLeft.ToString(New String("0"c, partL(1).Length))
            Dim strDigitsR As String = lngRight.ToString(New String("0"c, partR(1).Length))
            Dim strFileL As String = partL(0) & strDigitsL & partL(2)
            Dim strFileR As String = partR(0) & strDigitsR & partR(2)
            If strDigitsL.Length <> partL(1).Length Or strDigitsR.Length <> partR(1).Length Then Exit Do
            If Not (File.Exists(strFileL) And File.Exists(strFileR)) Then Exit Do
            frames.Add({strFileL, strFileR, strDigitsL})
            lngLeft += 1
            lngRight += 1
        Loop
        Return frames
    End Function

    Private Function Num(ByVal strKey As String) As Double
        Return CDbl(Opts(strKey))
    End Function

    Private Function Clamp(ByVal dblValue As Double) As Integer
        Return CInt(Math.Max(0, Math.Min(255, dblValue)))
    End Function

    Private Function Argb(ByVal intRed As Integer, ByVal intGreen As Integer, ByVal intBlue As Integer) As Integer
        Return &HFF000000 Or (intRed << 16) Or (intGreen << 8) Or intBlue
    End Function

    Private Function Grey(ByVal intPixel As Integer) As Integer
        Dim intGrey As Integer = Clamp(0.299 * ((intPixel >> 16) And 255) + 0.587 * ((intPixel >> 8) And 255) + 0.114 * (intPixel And 255))
        Return Argb(intGrey, intGrey, intGrey)
    End Function

    ''' <summary>Reads a picture through a FileStream into 32-bit ARGB pixels, row by row.</summary>
    Private Function Load(ByVal strFile As String, ByRef intWidth As Integer, ByRef intHeight As Integer) As Integer()
        Using fs As New FileStream(strFile, FileMode.Open, FileAccess.Read), bmp As New Bitmap(Image.FromStream(fs))
            intWidth = bmp.Width
            intHeight = bmp.Height
            Dim pixels(intWidth * intHeight - 1) As Integer
            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, intWidth, intHeight), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            For y As Integer = 0 To intHeight - 1
                Runtime.InteropServices.Marshal.Copy(data.Scan0 + y * data.Stride, pixels, y * intWidth, intWidth)
            Next
            bmp.UnlockBits(data)
            Return pixels
        End Using
    End Function

    Private Sub Render(ByVal strLeft As String, ByVal strRight As String, ByVal strOut As String)
        Dim intWL, intHL, intWR, intHR, intW, intH As Integer
        Dim pixL As Integer() = Load(strLeft, intWL, intHL)
        Dim pixR As Integer() = Load(strRight, intWR, intHR)
        Dim pixels As Integer()

        If Opts("t") = "anaglyph" Then
            ' Red from the left picture, scaled by the red adjustment; green and blue from the right.
            intW = Math.Min(intWL, intWR)
            intH = Math.Min(intHL, intHR)
            Dim blnMono As Boolean = CBool(Opts("mono"))
            Dim dblRed As Double = Num("red")
            ReDim pixels(intW * intH - 1)
            For y As Integer = 0 To intH - 1
                For x As Integer = 0 To intW - 1
                    Dim intL As Integer = pixL(y * intWL + x)
                    Dim intR As Integer = pixR(y * intWR + x)
                    If blnMono Then
                        intL = Grey(intL)
                        intR = Grey(intR)
                    End If
                    pixels(y * intW + x) = Argb(Clamp(((intL >> 16) And 255) * dblRed), (intR >> 8) And 255, intR And 255)
                Next
            Next
        Else
            ' Each picture loses trim outside at its outer edge and trim inside at its inner edge;
            ' the gap between them, and any rows below the shorter one, take the gap colour.
            Dim intIn As Integer = CInt(Num("trimin"))
            Dim intOut As Integer = CInt(Num("trimout"))
            Dim intGap As Integer = CInt(Num("gap"))
            Dim intPartL As Integer = intWL - intIn - intOut
            Dim intPartR As Integer = intWR - intIn - intOut
            Dim intGapColour As Integer = Argb(CInt(Num("gapr")), CInt(Num("gapg")), CInt(Num("gapb")))
            intW = intPartL + intGap + intPartR
            intH = Math.Max(intHL, intHR)
            ReDim pixels(intW * intH - 1)
            For y As Integer = 0 To intH - 1
                For x As Integer = 0 To intW - 1
                    Dim intPixel As Integer = intGapColour
                    If x < intPartL Then
                        If y < intHL Then intPixel = pixL(y * intWL + intOut + x)
                    ElseIf x >= intPartL + intGap Then
                        If y < intHR Then intPixel = pixR(y * intWR + intIn + x - intPartL - intGap)
                    End If
                    pixels(y * intW + x) = intPixel
                Next
            Next
        End If

        Dim dblBright As Double = Num("bright")
        Dim dblChroma As Double = Num("chroma")
        Dim dblCycle As Double = Num("cyclehues")
        For i As Integer = 0 To pixels.Length - 1
            pixels(i) = Adjust(pixels(i), dblBright, dblChroma, CBool(Opts("revhues")), dblCycle)
        Next

        Using bmp As New Bitmap(intW, intH, PixelFormat.Format32bppArgb)
            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, intW, intH), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
            For y As Integer = 0 To intH - 1
                Runtime.InteropServices.Marshal.Copy(pixels, y * intW, data.Scan0 + y * data.Stride, intW)
            Next
            bmp.UnlockBits(data)
            ' The trial marks every picture; no option removes it.
            Using g As Graphics = Graphics.FromImage(bmp), fnt As New Font(FontFamily.GenericSansSerif, Math.Max(6, intH \ 6), FontStyle.Bold, GraphicsUnit.Pixel)
                Dim szText As SizeF = g.MeasureString("Trial", fnt)
                g.DrawString("Trial", fnt, New SolidBrush(Color.FromArgb(160, Color.White)), (intW - szText.Width) / 2, (intH - szText.Height) / 2)
            End Using
            Dim fmt As ImageFormat = ImageFormat.Png
            Select Case Opts("f")
                Case "bmp" : fmt = ImageFormat.Bmp
                Case "gif" : fmt = ImageFormat.Gif
                Case "jpg" : fmt = ImageFormat.Jpeg
            End Select
            Using fs As New FileStream(strOut, FileMode.Create)
                bmp.Save(fs, fmt)
            End Using
        End Using
    End Sub

    ''' <summary>Brightness, then chroma, then reverse hues and cycle hues, on one pixel.</summary>
    Private Function Adjust(ByVal intPixel As Integer, ByVal dblBright As Double, ByVal dblChroma As Double, ByVal blnReverse As Boolean, ByVal dblCycle As Double) As Integer
        Dim dblRGB As Double() = {(intPixel >> 16) And 255, (intPixel >> 8) And 255, intPixel And 255}
        Dim dblGrey As Double = (dblRGB(0) + dblRGB(1) + dblRGB(2)) / 3 * dblBright
        Dim c As Integer() = New Integer(2) {}
        For i As Integer = 0 To 2
            c(i) = Clamp(dblGrey + (dblRGB(i) * dblBright - dblGrey) * dblChroma)
        Next
        Dim intMax As Integer = Math.Max(c(0), Math.Max(c(1), c(2)))
        Dim intMin As Integer = Math.Min(c(0), Math.Min(c(1), c(2)))
        If intMax = intMin Then Return Argb(c(0), c(1), c(2))

        ' Hue on a 0 to 6 scale: a reversed hue is mirrored, and cycle hues turns it by its value.
        Dim intRange As Integer = intMax - intMin
        Dim dblHue As Double
        If intMax = c(0) Then
            dblHue = (c(1) - c(2)) / intRange
        ElseIf intMax = c(1) Then
            dblHue = 2 + (c(2) - c(0)) / intRange
        Else
            dblHue = 4 + (c(0) - c(1)) / intRange
        End If
        If blnReverse Then dblHue = -dblHue
        dblHue = ((dblHue + dblCycle) Mod 6 + 6) Mod 6
        Dim intMid As Integer = intMin + CInt(intRange * (1 - Math.Abs(dblHue Mod 2 - 1)))
        Select Case Int(dblHue)
            Case 0 : Return Argb(intMax, intMid, intMin)
            Case 1 : Return Argb(intMid, intMax, intMin)
            Case 2 : Return Argb(intMin, intMax, intMid)
            Case 3 : Return Argb(intMin, intMid, intMax)
            Case 4 : Return Argb(intMid, intMin, intMax)
            Case Else : Return Argb(intMax, intMin, intMid)
        End Select
    End Function
End Module
