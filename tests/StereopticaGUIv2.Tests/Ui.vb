' Shared by the tests: a fresh working folder whose Extra/ holds the stand-in renderer, the form
' made there as the program makes it, small pictures, and answers to the modal windows (MsgBox, the
' open and save dialogs) that an action brings up, as a user would give them.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Ui
    ''' <summary>The working folder of the latest form; the tests' pictures go here.</summary>
    Public Work As String

    ''' <summary>Makes a working folder, makes it the current directory, and returns its Extra folder.</summary>
    Function NewWorkFolder(ByVal blnFirstRun As Boolean) As String
        Dim strExtra As String = Path.Combine(Path.GetTempPath(), "stereo_" & Guid.NewGuid().ToString("N"), "Extra")
        Directory.CreateDirectory(strExtra)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Extra", "Stereoptica.exe"), Path.Combine(strExtra, "Stereoptica.exe"))
        If Not blnFirstRun Then File.WriteAllText(Path.Combine(strExtra, "Terms_of_Usage.txt"), "")
        Work = Path.GetDirectoryName(strExtra)
        ChDir(Work)
        Return strExtra
    End Function

    ''' <summary>The form, made and shown in a new working folder that is past its first run.</summary>
    Function NewForm() As frmStereoptica
        NewWorkFolder(False)
        Dim frm As New frmStereoptica
        frm.Show()
        Return frm
    End Function

    Function Ctl(Of T As Control)(ByVal frm As Form, ByVal strName As String) As T
        Return CType(frm.Controls.Find(strName, True)(0), T)
    End Function

    ''' <summary>Runs a control's protected event method, as the window does when a user acts.</summary>
    Sub Raise(ByVal ctl As Control, ByVal strMethod As String)
        ctl.GetType().GetMethod(strMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(ctl, {EventArgs.Empty})
    End Sub

    ''' <summary>A mouse click: a check box or option button changes, then its Click runs.</summary>
    Sub UserClick(ByVal ctl As Control)
        Raise(ctl, "OnClick")
    End Sub

    ''' <summary>Enters a number box, types a value and leaves it.</summary>
    Sub UserSetValue(ByVal num As NumericUpDown, ByVal decValue As Decimal)
        Raise(num, "OnEnter")
        num.Value = decValue
        Raise(num, "OnLeave")
    End Sub

    ''' <summary>Writes a one-colour PNG into the working folder and returns its full path.</summary>
    Function MakePicture(ByVal strName As String, ByVal intWidth As Integer, ByVal intHeight As Integer, ByVal clr As Color) As String
        Dim strFile As String = Path.Combine(Work, strName)
        Using bmp As New Bitmap(intWidth, intHeight), g As Graphics = Graphics.FromImage(bmp), fs As New FileStream(strFile, FileMode.Create)
            g.Clear(clr)
            bmp.Save(fs, Imaging.ImageFormat.Png)
        End Using
        Return strFile
    End Function

    ''' <summary>Reads a picture through a FileStream, as the form does.</summary>
    Function ReadPicture(ByVal strFile As String) As Bitmap
        Using fs As New FileStream(strFile, FileMode.Open, FileAccess.Read)
            Return New Bitmap(Image.FromStream(fs))
        End Using
    End Function

    ''' <summary>
    ''' Runs the action and answers each modal window it opens: a message box is read and closed with
    ''' OK; a file dialog gets the next of strFiles typed as its file name and its Open or Save button
    ''' pressed. Returns the messages in the order they were shown.
    ''' </summary>
    Function Answer(ByVal action As Action, ParamArray strFiles As String()) As List(Of String)
        Dim messages As New List(Of String)
        Dim files As New Queue(Of String)(strFiles)
        Dim ticksSeen As New Dictionary(Of Form, Integer)
        Dim tmr As New Timer With {.Interval = 20}
        AddHandler tmr.Tick,
            Sub()
                For Each frm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal And f.Visible).ToList()
                    ticksSeen(frm) = If(ticksSeen.ContainsKey(frm), ticksSeen(frm), 0) + 1
                    ' Answered once it has been up for a while: a file dialog closed while it is still
                    ' listing its folder hangs Mono.
                    If ticksSeen(frm) <> 10 Then Continue For
                    Dim fldText As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If fldText IsNot Nothing Then
                        messages.Add(CStr(fldText.GetValue(frm)))
                        frm.DialogResult = DialogResult.OK
                    Else
                        frm.ActiveControl.Text = files.Dequeue()
                        CType(frm.AcceptButton, Button).PerformClick()
                    End If
                Next
            End Sub
        tmr.Start()
        Try
            action()
        Finally
            tmr.Dispose()
        End Try
        Return messages
    End Function
End Module
