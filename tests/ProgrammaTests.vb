''' <summary>
''' Runs the built DXRTerminal.exe under mono and checks its windows through the titles that wmctrl
''' -l lists. Attendi polls that listing every 100 ms for up to 60 seconds until a condition holds,
''' and returns false on timeout so the assertion fails. A window titled frmStart must appear alone,
''' then the main title must replace it; closing that window by title must end the process within 30
''' seconds with exit code 0. TitoloPrincipale must match the title the main form takes from
''' VersioneSoftware, and the Finally kills the process if it is still running.
''' </summary>
Public Class ProgrammaTests

    Private Const TitoloPrincipale As String = "DxR Terminal v. 1.03"

    ' The titles of the windows open on the display, one a line, as wmctrl lists them.
    Private Shared Function Finestre() As String
        Dim info As New ProcessStartInfo("wmctrl", "-l") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using wmctrl As Process = Process.Start(info)
            Dim elenco As String = wmctrl.StandardOutput.ReadToEnd()
            wmctrl.WaitForExit()
            Return elenco
        End Using
    End Function

    Private Shared Function Attendi(ByVal condizione As Func(Of String, Boolean)) As Boolean
        Dim limite As Date = Date.Now.AddSeconds(60)
        Do While Date.Now < limite
            If condizione(Finestre()) Then Return True
            Threading.Thread.Sleep(100)
        Loop
        Return False
    End Function

    <Fact>
    Public Sub SplashThenMainWindowAndClosingItEndsTheProgram()
        Dim exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DXRTerminal.exe")
        Using programma As Process = Process.Start("mono", """" & exe & """")
            Try
                Assert.True(Attendi(Function(w) w.Contains("frmStart") AndAlso Not w.Contains(TitoloPrincipale)), "splash not shown first")
                Assert.True(Attendi(Function(w) w.Contains(TitoloPrincipale) AndAlso Not w.Contains("frmStart")), "main window not shown in place of the splash")
                Process.Start("wmctrl", "-c """ & TitoloPrincipale & """").WaitForExit()
                Assert.True(programma.WaitForExit(30000), "program still running after its main window closed")
                Assert.Equal(0, programma.ExitCode)
            Finally
                If Not programma.HasExited Then programma.Kill()
            End Try
        End Using
    End Sub

End Class
