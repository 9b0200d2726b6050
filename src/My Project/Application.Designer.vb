Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.StereopticaGUIv2.frmStereoptica
        End Sub
    End Class
End Namespace
