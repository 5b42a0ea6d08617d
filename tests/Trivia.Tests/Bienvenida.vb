' Jobs 1 to 3: the start screen, its Salir and its Entrar.
Public Class Bienvenida

    <Fact>
    Public Sub Arranca_ConLosArchivosDelPrograma()
        IO.File.Delete(Programa.Sonido)
        Using P As New Programa()
            Dim Welcome = P.Forma(Of Global.Trivia.WELCOME)()
            Programa.Esperar(Function() P.EnPrograma(Welcome, Function() Welcome.Text).StartsWith("Trivia - "))
            Assert.Equal("Trivia: 45 Preguntas activas", P.EnPrograma(Welcome, Function() Welcome.Label_Preguntas.Text))
            Assert.Equal("Creador original: BrariLio", P.EnPrograma(Welcome, Function() Welcome.Label_Creador.Text))
            Programa.Esperar(Function() IO.File.Exists(Programa.Sonido) AndAlso New IO.FileInfo(Programa.Sonido).Length > 0)
        End Using
    End Sub

    ' The real start, `mono Trivia.exe` in the program's folder: its libraries from Trivia/DLLs/ and its version in the title.
    <Fact>
    Public Sub Arranca_ComoPrograma()
        Dim Inicio As New ProcessStartInfo("mono", "Trivia.exe") With {.WorkingDirectory = Programa.Carpeta, .UseShellExecute = False}
        Using Proceso = Process.Start(Inicio)
            Try
                Programa.Esperar(Function() Process.Start(New ProcessStartInfo("xdotool", "search --name ""^Trivia - 3.0.0446$""") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd() <> "", 30)
                Assert.False(Proceso.HasExited)
            Finally
                Proceso.Kill()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("TriviaQ.dll", Nothing, "Error - Trivia | Trivia/DLLs/TriviaQ.dll")>
    <InlineData("TriviaC.dll", "TriviaS.dll", "Error - Trivia | Trivia/DLLs/TriviaC.dll Versión Incorrecta: 1.0.0.3.")>
    Public Sub Arranca_SinLaLibreria_OConOtraVersion(Libreria As String, En_Su_Lugar As String, Error_Esperado As String)
        Dim Copia = IO.Path.Combine(IO.Path.GetTempPath(), "trivia-" & Guid.NewGuid().ToString("N"))
        My.Computer.FileSystem.CopyDirectory(IO.Path.Combine(Programa.Carpeta, "Trivia"), IO.Path.Combine(Copia, "Trivia"))
        Dim Archivo = IO.Path.Combine(Copia, "Trivia/DLLs", Libreria)
        IO.File.Delete(Archivo)
        If En_Su_Lugar IsNot Nothing Then IO.File.Copy(IO.Path.Combine(Copia, "Trivia/DLLs", En_Su_Lugar), Archivo)
        Using P As New Programa(Copia)
            Assert.Equal(Error_Esperado, P.Mensaje(DialogResult.OK))
            Assert.True(P.Termina())
        End Using
    End Sub

    <Fact>
    Public Sub Salir_PreguntaYTerminaConSi()
        Using P As New Programa()
            Dim Welcome = P.Forma(Of Global.Trivia.WELCOME)()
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
            Programa.Esperar(Function() Welcome.IsDisposed)
            Assert.False(P.Termina(1))
            Juego.Salir(P, Tablero)
        End Using
    End Sub
End Class
