' Stand-in for Windows' WScript.Shell, which does not exist off Windows. CreateObject("WScript.Shell")
' finds this class by its ProgId; it holds only Run, the one member the form calls.
<System.Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WScriptShell
    ''' <summary>
    ''' Starts the program at the head of the command line, quoted or not, with the rest as its
    ''' arguments in the current directory, and returns its exit code when waited for.
    ''' </summary>
    Public Function Run(ByVal command As String, Optional ByVal windowStyle As Integer = 1, Optional ByVal waitOnReturn As Boolean = False) As Integer
        Dim strProgram As String
        Dim strArgs As String
        Dim intEnd As Integer
        command = command.Trim()
        If command.StartsWith("""") Then
            intEnd = command.IndexOf(""""c, 1)
            strProgram = command.Substring(1, intEnd - 1)
        Else
            intEnd = command.IndexOf(" "c)
            If intEnd < 0 Then intEnd = command.Length
            strProgram = command.Substring(0, intEnd)
        End If
        strArgs = command.Substring(Math.Min(intEnd + 1, command.Length)).Trim()

        Dim psi As New ProcessStartInfo(strProgram.Replace("\", "/"), strArgs)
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
