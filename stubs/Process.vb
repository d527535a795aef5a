' Stand-in for System.Diagnostics.Process.Start(file or address), the one runtime member that File >
' Open and the About and registration links need and that fails here: Mono 6.8's shell execute does
' not hand a document or an address to the desktop opener, it tries to run it and throws. Process.Start
' is still called first, as on Windows; when it throws, the path or address goes to xdg-open.
Friend Class Process
    Friend Shared Function Start(ByVal FileName As String) As System.Diagnostics.Process
        Try
            Return System.Diagnostics.Process.Start(FileName)
        Catch ex As System.ComponentModel.Win32Exception
            Return System.Diagnostics.Process.Start("xdg-open", """" & FileName & """")
        End Try
    End Function
End Class
