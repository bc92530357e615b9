' Starts the application only when the process has administrator rights; otherwise it shows a
' message and exits before opening the main form.
Imports System.Security.Principal
Public Class Program
    <STAThread()> _
    Shared Sub Main()
        If Not IsUserAdministrator() Then
            MessageBox.Show("Please run this program as administrator.")
            Return
        End If

        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New frmMain)
        
    End Sub


    Private Shared Function IsUserAdministrator() As Boolean
        ' With a debugger attached, the role check is skipped and treated as passed.
        If System.Diagnostics.Debugger.IsAttached = True Then Return True

        Try
            Dim identity = WindowsIdentity.GetCurrent
            Dim principal As New WindowsPrincipal(identity)
            Return principal.IsInRole(WindowsBuiltInRole.Administrator)

        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
