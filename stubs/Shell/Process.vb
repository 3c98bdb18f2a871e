' Stand-in for the Windows shell's opening of an address (Process.Start("mailto:…") or a web
' address). Mono's own shell execute finds the desktop's opener, xdg-open, but fails to start it
' ("Cannot find the specified file"). Compiled into the program off Windows, this class takes the
' program's Process.Start(address) calls and hands the address to xdg-open directly.
Imports System.Reflection

Namespace Global.System.Diagnostics

    Public Class Process

        Public Shared Sub Start(ByVal address As String)
            Dim info As New ProcessStartInfo("xdg-open", """" & address & """")
            info.UseShellExecute = False
            ' The framework's own Process, which this class hides inside the program.
            Dim real As Type = GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process")
            Try
                real.GetMethod("Start", New Type() {GetType(ProcessStartInfo)}).Invoke(Nothing, New Object() {info})
            Catch ex As TargetInvocationException
                Throw ex.InnerException
            End Try
        End Sub
    End Class

End Namespace
