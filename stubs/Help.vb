' STAND-IN: the help host. Under Mono, Help.ShowHelpIndex does nothing, so the rulebook never opens
' from Help > Index. This class, compiled into the program, stands before System.Windows.Forms.Help
' and hands the rulebook, with the topic where one is asked for, to the viewer program named in
' MONO_HELP_VIEWER, as Mono does for a topic. Neither a viewer nor the rulebook can be had here: the
' README's start command names stubs/help-viewer, which records each request.
Namespace Global.System.Windows.Forms

    Friend NotInheritable Class Help

        Public Shared Sub ShowHelpIndex(ByVal parent As Control, ByVal url As String)
            OpenViewer("""" & url & """")
        End Sub

        Public Shared Sub ShowHelp(ByVal parent As Control, ByVal url As String, ByVal keyword As String)
            OpenViewer("""" & url & "::/" & keyword & """")
        End Sub

        Private Shared Sub OpenViewer(ByVal Arguments As String)
            Try
                Dim Viewer As New Diagnostics.ProcessStartInfo(If(Environment.GetEnvironmentVariable("MONO_HELP_VIEWER"), "chmsee"), Arguments)
                Viewer.UseShellExecute = False
                Diagnostics.Process.Start(Viewer).Dispose()
            Catch ex As Exception
                MessageBox.Show("The help viewer could not load: " & ex.Message)
            End Try
        End Sub
    End Class
End Namespace
