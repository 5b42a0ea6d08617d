' Jobs 6, 9 and 10: publishing a winner's score, Acerca de and Actualizar, against the stand-in site (stubs/Sitio),
' which the program reaches through TRIVIA_WEBSITE and, for the scores page, through http_proxy; Mono trusts the
' stand-in's certificate from the folder that XDG_CONFIG_HOME names.
Public Class Web
    Implements IDisposable

    ''' <summary>
    ''' One port serves both TRIVIA_WEBSITE and http_proxy; since tests run one at a time, each
    ''' test's Sitio can bind it in turn.
    ''' </summary>
    Private Const Puerto = 8422
    ''' <summary>
    ''' The certificate folder is shared, so the certificate is made only once, in the static
    ''' constructor.
    ''' </summary>
    Private Shared ReadOnly Certificados As String = IO.Path.Combine(IO.Path.GetTempPath(), "trivia-certificados-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own site folder and record
    ''' file.
    ''' </summary>
    Private ReadOnly Carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "trivia-sitio-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Registro As String = IO.Path.Combine(Carpeta, "Puntajes.txt")
    Private ReadOnly Sitio As Global.Sitio.Sitio

    Shared Sub New()
        ' The variables are set in this process, where Programa runs the program, before any test
        ' starts it.
        Environment.SetEnvironmentVariable("TRIVIA_WEBSITE", $"http://127.0.0.1:{Puerto}/")
        Environment.SetEnvironmentVariable("http_proxy", $"http://127.0.0.1:{Puerto}")
        ' The certificate script is found relative to the program's folder and writes into
        ' Certificados, including the scores.example.pfx that the constructor loads.
        Process.Start("bash", $"""{IO.Path.Combine(Programa.Carpeta, "../../../../stubs/Sitio/certificado")}"" ""{Certificados}""").WaitForExit()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Certificados)
    End Sub

    Public Sub New()
        IO.Directory.CreateDirectory(Carpeta)
        ' Sitio starts listening when it is built, and Dispose stops it.
        Sitio = New Global.Sitio.Sitio(Puerto, Carpeta, Registro, IO.Path.Combine(Certificados, "scores.example.pfx"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Sitio.Detener()
    End Sub

    Private Shared Function Version() As String
        ' This is the version the record line must end with.
        Return FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
    End Function

    Private Sub Versionar(Version As String)
        ' The file is written into the site's folder, so Sitio serves it at /Trivia.xml, where
        ' Actualizar reads TriviaVersion, TriviaNovedades and TriviaArreglos.
        IO.File.WriteAllText(IO.Path.Combine(Carpeta, "Trivia.xml"), $"<Trivia><TriviaVersion>{Version}</TriviaVersion><TriviaNovedades>Más preguntas</TriviaNovedades><TriviaArreglos>El reloj</TriviaArreglos></Trivia>")
    End Sub

    <Theory>
    <InlineData(True, "La información ha sido publicada correctamente")>
    <InlineData(False, "No está en la WEB" & vbCrLf & vbCrLf & "El Puntaje del jugador no pudo ser publicado.")>
    Public Sub Publicar_ElPuntajeDelGanador(Sitio_Arriba As Boolean, Aviso As String)
        ' Stopping the site before the game makes the program's post fail, which gives the second
        ' notice.
        If Not Sitio_Arriba Then Sitio.Detener()
        Using P As New Programa()
            Dim Tablero = Juego.Iniciar(P, "Ana")
            Juego.Contestar(P, Tablero, True)
            P.Mensaje(DialogResult.Yes)
            Assert.Equal("Formulario de Control para Trivia | Ana" & vbCrLf & vbCrLf & Aviso, P.Mensaje(DialogResult.OK))
            ' For one player answering one question rightly, the record is Ana, 1, 0, 0, 2 and the
            ' version, joined by tabs in Sitio's field order; when the site is down, no record
            ' file exists.
            Assert.Equal(If(Sitio_Arriba, String.Join(vbTab, "Ana", 1, 0, 0, 2, Version()) & vbLf, Nothing), If(IO.File.Exists(Registro), IO.File.ReadAllText(Registro), Nothing))
            Juego.Salir(P, Tablero)
        End Using
    End Sub

    ' Two rounds for a name with "&" and accents: the scores page gets the whole name, the counts of both rounds and
    ' the version under its own field name.
    <Fact>
    Public Sub Publicar_DosRondas_UnNombreConSignos()
        Using P As New Programa()
            Dim Tablero = Juego.Entrar(P)
            ' The "&" must be escaped in the posted form, because Publicar splits the form on "&"
            ' before it unescapes the values.
            Juego.Preparar(P, Tablero, 2, "José & Ana")
            P.Clic(Tablero.PictureBox_Iniciar)
            Assert.Equal("Ronda No. 1 de 2 - Trivia", Juego.Responder(P))
            Juego.Contestar(P, Tablero, True)
            ' The second round's notice says "Última" rather than "Ronda No.".
            Assert.Equal("Última 2 de 2 - Trivia", Juego.Responder(P))
            Juego.Contestar(P, Tablero, False)
            P.Mensaje(DialogResult.Yes)
            Assert.EndsWith("La información ha sido publicada correctamente", P.Mensaje(DialogResult.OK))
            ' One right and one wrong answer give 2 + (-1) = 1 as the score.
            Assert.Equal(String.Join(vbTab, "José & Ana", 1, 1, 0, 1, Version()) & vbLf, IO.File.ReadAllText(Registro))
            Juego.Salir(P, Tablero)
        End Using
    End Sub

    <Fact>
    Public Sub Actualizar_LaMismaVersion_OtraVersion_OSinArchivo()
        Using P As New Programa()
            Dim Tablero = Juego.Entrar(P)
            Versionar(Version())
            P.Clic(Tablero.ToolStripMenuItem_Actualizar)
            Assert.Contains("Actualmente tienes descargado el sistema más reciente.", P.Mensaje(DialogResult.OK))

            Versionar("9.9.9")
            P.Clic(Tablero.ToolStripMenuItem_Actualizar)
            ' Yes asks to download the newer version.
            Assert.StartsWith("Formulario de Control para Trivia | Nueva versión disponible: 9.9.9" & vbCrLf & "Novedades: Más preguntas" & vbCrLf & "Arreglos: El reloj", P.Mensaje(DialogResult.Yes))
            Dim Descarga = P.Forma(Of Global.Trivia.BOX)()
            ' The site's folder holds nothing to download, so Sitio answers 404, and the program
            ' shows that error.
            Assert.Contains("(404) Not Found", P.Mensaje(DialogResult.OK))
            Programa.Esperar(Function() P.EnPrograma(Descarga, Function() Descarga.PictureBox_Continuar.Visible))
            ' The BOX's link points at the site that TRIVIA_WEBSITE names.
            Assert.StartsWith($"http://127.0.0.1:{Puerto}/", P.EnPrograma(Descarga, Function() Descarga.TextBox_Enlace.Text))
            Juego.Responder(P)

            ' With the site stopped, Actualizar cannot read Trivia.xml, and a different notice
            ' follows.
            Sitio.Detener()
            P.Clic(Tablero.ToolStripMenuItem_Actualizar)
            Dim Dias = Math.Round((Date.Today - New Date(2020, 1, 1)).TotalDays)
            ' The title must carry the day count that Dias holds.
            Assert.StartsWith($"Formulario de Control para Trivia - {Dias} días | Llevas 7 días o más sin Actualizaciones.", P.Mensaje(DialogResult.No))
            Juego.Salir(P, Tablero)
        End Using
    End Sub

    <Fact>
    Public Sub AcercaDe_InformaYOfreceLaPagina()
        Using P As New Programa()
            Dim Tablero = Juego.Entrar(P)
            P.Clic(Tablero.ToolStripMenuItem_About)
            ' About is answered No, so the page is not opened.
            Dim Aviso = P.Mensaje(DialogResult.No)
            Assert.StartsWith("Acerca de Trivia | Visita la Página del Programador para tener información Trivia", Aviso)
            Assert.EndsWith("¿Deseas visitar la página del Programador?", Aviso)
            Juego.Salir(P, Tablero)
        End Using
    End Sub
End Class
