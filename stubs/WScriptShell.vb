' Stand-in for Windows' WScript.Shell, which does not exist off Windows. CreateObject("WScript.Shell")
' finds this class by its ProgId; it holds only Run, the one member the form calls.
<System.Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WScriptShell
    ''' <summary>
    ''' Starts the quoted program at the head of the command line, with the rest as its
    ''' arguments in the current directory, and returns its exit code when waited for.
    ''' </summary>
    Public Function Run(ByVal command As String, Optional ByVal windowStyle As Integer = 1, Optional ByVal waitOnReturn As Boolean = False) As Integer
        Dim intEnd As Integer = command.IndexOf(""""c, 1)
        Dim psi As New ProcessStartInfo(command.Substring(1, intEnd - 1).Replace("\", "/"), command.Substring(intEnd + 1).Trim())
        psi.UseShellExecute = False
        psi.WorkingDirectory = Environment.CurrentDirectory
        psi.CreateNoWindow = (windowStyle = 0)
        Using proc As Process = Process.Start(psi)
            If Not waitOnReturn Then Return 0
            proc.WaitForExit()
            Return proc.ExitCode
        End Using
    End Function
End Class
