' Jobs 1 to 3: the start screen, its Salir and its Entrar.
Public Class Bienvenida

    <Fact>
    Public Sub Arranca_ConLosArchivosDelPrograma()
        ' The sound output file is deleted first, so the last wait can pass only on sound written
        ' during this start.
        IO.File.Delete(Programa.Sonido)
        Using P As New Programa()
            Dim Welcome = P.Forma(Of Global.Trivia.WELCOME)()
            ' The test polls until the title has its "Trivia - " prefix, and only then reads the
            ' labels.
            Programa.Esperar(Function() P.EnPrograma(Welcome, Function() Welcome.Text).StartsWith("Trivia - "))
            ' The label must count the questions in the shipped question file, which has 45 of
            ' them.
            Assert.Equal("Trivia: 45 Preguntas activas", P.EnPrograma(Welcome, Function() Welcome.Label_Preguntas.Text))
            Assert.Equal("Creador original: BrariLio", P.EnPrograma(Welcome, Function() Welcome.Label_Creador.Text))
            ' This passes once playing the welcome sound has left non-empty output in the file.
            Programa.Esperar(Function() IO.File.Exists(Programa.Sonido) AndAlso New IO.FileInfo(Programa.Sonido).Length > 0)
        End Using
    End Sub

    ' The real start, `mono Trivia.exe` in the program's folder, with its version in the title.
    <Fact>
    Public Sub Arranca_ComoPrograma()
        ' This start runs as a separate mono process, unlike Programa, which runs the program
        ' inside the test's own process.
        Using Proceso = Arrancar(Programa.Carpeta)
            Try
                ' Ventana returns "" until an X window has exactly this title; the wait allows up
                ' to 30 seconds.
                Programa.Esperar(Function() Ventana("Trivia - 3.0.0446") <> "", 30)
                ' A window alone is not enough: the process must still be running once the window
                ' is there.
                Assert.False(Proceso.HasExited)
            Finally
                ' Kill sits in Finally, so a failed assertion never leaves the program running.
                Proceso.Kill()
            End Try
        End Using
    End Sub

    ' The same start in a copy of the program's folder, with a library removed from Trivia/DLLs/ or replaced there by another.
    <Theory>
    <InlineData("TriviaS.dll", Nothing)>
    <InlineData("TriviaC.dll", "TriviaS.dll")>
    Public Sub Arranca_SinLaLibreria_OConOtraVersion(Libreria As String, En_Su_Lugar As String)
        ' Each run gets a new folder under the temp path, so removing a library never touches the
        ' program's own folder.
        Dim Copia = IO.Path.Combine(IO.Path.GetTempPath(), "trivia-" & Guid.NewGuid().ToString("N"))
        My.Computer.FileSystem.CopyDirectory(Programa.Carpeta, Copia)
        Dim Archivo = IO.Path.Combine(Copia, "Trivia/DLLs", Libreria)
        IO.File.Delete(Archivo)
        ' In the second case TriviaC.dll is still present, but it holds a copy of TriviaS.dll.
        If En_Su_Lugar IsNot Nothing Then IO.File.Copy(IO.Path.Combine(Copia, "Trivia/DLLs", En_Su_Lugar), Archivo)
        Using Proceso = Arrancar(Copia)
            Try
                Dim Error_Ventana = ""
                Programa.Esperar(Function()
                                     ' The result is the ids that xdotool found for the error
                                     ' window, or "" while there are none.
                                     Error_Ventana = Ventana("Error - Trivia")
                                     Return Error_Ventana <> ""
                                 End Function, 30)
                ' Enter, again while the message is not yet taking keys; the program then ends.
                Dim Termina = False
                For Intento = 1 To 10
                    ' Split() with no arguments splits on whitespace, so only the first id is
                    ' used; --sync waits for the focus before Return is sent.
                    Process.Start("xdotool", $"windowfocus --sync {Error_Ventana.Split()(0)} key Return").WaitForExit()
                    ' Return is pressed up to ten times, with one second each time for the process
                    ' to end.
                    Termina = Proceso.WaitForExit(1000)
                    If Termina Then Exit For
                Next
                Assert.True(Termina)
            Finally
                ' The process is killed only if it did not end by itself, which also covers a
                ' failure before the loop.
                If Not Proceso.HasExited Then Proceso.Kill()
            End Try
        End Using
    End Sub

    Private Shared Function Arrancar(Carpeta As String) As Process
        ' The given folder becomes the working directory, because the program finds its files
        ' under Trivia/ by relative paths.
        Return Process.Start(New ProcessStartInfo("mono", "Trivia.exe") With {.WorkingDirectory = Carpeta, .UseShellExecute = False})
    End Function

    ' The X windows with the given title.
    Private Shared Function Ventana(Titulo As String) As String
        ' The ^ and $ anchors make the title match whole; the output lists the ids one per line,
        ' trimmed.
        Return Process.Start(New ProcessStartInfo("xdotool", $"search --name ""^{Titulo}$""") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd().Trim()
    End Function

    <Fact>
    Public Sub Salir_PreguntaYTerminaConSi()
        Using P As New Programa()
            Dim Welcome = P.Forma(Of Global.Trivia.WELCOME)()
            ' The first Salir is answered No, and the program must still be running one second
            ' later.
            P.Clic(Welcome.PictureBox_Salir)
            Assert.Equal("Salir - Trivia | ¿Preferirias tomar un descanso?", P.Mensaje(DialogResult.No))
            Assert.False(P.Termina(1))
            P.Clic(Welcome.PictureBox_Salir)
            P.Mensaje(DialogResult.Yes)
            Assert.True(P.Termina())
        End Using
    End Sub

    <Fact>
    Public Sub Entrar_AbreTriviaYCierraWelcome()
        Using P As New Programa()
            Dim Welcome = P.Forma(Of Global.Trivia.WELCOME)()
            P.Clic(Welcome.PictureBox_Entrar)
            Dim Tablero = P.Forma(Of Global.Trivia.TRIVIA)()
            ' WELCOME is disposed once TRIVIA shows, and Termina(1) then proves that closing it
            ' did not end the program.
            Programa.Esperar(Function() Welcome.IsDisposed)
            Assert.False(P.Termina(1))
            ' The board's own Salir ends the program before Dispose.
            Juego.Salir(P, Tablero)
        End Using
    End Sub
End Class
