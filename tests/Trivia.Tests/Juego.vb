' Jobs 4, 5, 7 and 8: the game's set-up, the game, Reiniciar and Salir on the board.
Public Class Juego

    ''' <summary>
    ''' Most tests start here: Entrar is clicked on the start screen, and the board is returned once
    ''' it is shown.
    ''' </summary>
    Friend Shared Function Entrar(P As Programa) As Global.Trivia.TRIVIA
        P.Clic(P.Forma(Of Global.Trivia.WELCOME)().PictureBox_Entrar)
        Return P.Forma(Of Global.Trivia.TRIVIA)()
    End Function

    ' Answers the open BOX, after typing into the given field, with its Continuar or Si, and waits for it to close.
    Friend Shared Function Responder(P As Programa, Optional Campo As Func(Of Global.Trivia.BOX, TextBox) = Nothing, Optional Texto As String = Nothing, Optional Segundos As Integer = 10) As String
        ' This waits up to Segundos for a visible BOX, and the caller chooses how long each notice
        ' may take.
        Dim Box = P.Forma(Of Global.Trivia.BOX)(Segundos)
        ' The title is read before the click, because the BOX is disposed afterwards.
        Dim Titulo = P.EnPrograma(Box, Function() Box.Text)
        If Campo IsNot Nothing Then P.Escribir(Campo(Box), Texto)
        ' A BOX shows either Si or Continuar; whichever is visible, read on the program's thread,
        ' is the one clicked.
        P.Clic(If(P.EnPrograma(Box, Function() Box.PictureBox_Si.Visible), Box.PictureBox_Si, Box.PictureBox_Continuar))
        ' Waiting for disposal stops the next Forma call from finding this same BOX again.
        Programa.Esperar(Function() Box.IsDisposed)
        Return Titulo
    End Function

    ' Jugar: players, questions, seconds and each name.
    Friend Shared Sub Preparar(P As Programa, Tablero As Global.Trivia.TRIVIA, Preguntas As Integer, ParamArray Nombres() As String)
        ' After Jugar the BOXes come in a fixed order: players, questions, seconds, then one BOX
        ' for each name; each Responder waits for its own BOX.
        P.Clic(Tablero.PictureBox_Jugar)
        Responder(P, Function(B) B.TextBox_Jugadores, CStr(Nombres.Length))
        Responder(P, Function(B) B.TextBox_Preguntas, CStr(Preguntas))
        ' 15 is the lowest seconds value that Jugar_CadaCampoTieneSuRango finds inside the range.
        Responder(P, Function(B) B.TextBox_Segundos, "15")
        For Each Nombre In Nombres
            Responder(P, Function(B) B.TextBox_Nombre, Nombre)
        Next
        ' Iniciar becoming visible marks the end of the set-up.
        Programa.Esperar(Function() P.EnPrograma(Tablero, Function() Tablero.PictureBox_Iniciar.Visible))
    End Sub

    ' Salir on the board, answered Yes, ends the program.
    Friend Shared Sub Salir(P As Programa, Tablero As Global.Trivia.TRIVIA)
        P.Clic(Tablero.PictureBox_Salir)
        P.Mensaje(DialogResult.Yes)
        ' Termina waits up to its default of 10 seconds for the program's thread to end.
        Assert.True(P.Termina())
    End Sub

    ' Enters, sets up one question for the named players, and starts the game's only round.
    Friend Shared Function Iniciar(P As Programa, ParamArray Nombres() As String) As Global.Trivia.TRIVIA
        Dim Tablero = Entrar(P)
        Preparar(P, Tablero, 1, Nombres)
        P.Clic(Tablero.PictureBox_Iniciar)
        ' With a single question the round notice reads "Ronda No. 1 de 1"; Responder closes it
        ' and returns that title.
        Assert.Equal("Ronda No. 1 de 1 - Trivia", Responder(P))
        Return Tablero
    End Function

    Friend Shared Function Grilla(P As Programa, Tablero As Global.Trivia.TRIVIA) As String()
        ' Each row becomes "name score", for example "Ana 0" for a new player, in the order the
        ' grid shows them.
        Return P.EnPrograma(Tablero, Function() Tablero.DataGridView_Jugadores.Rows.Cast(Of DataGridViewRow)().Select(Function(R) CStr(R.Cells("Jugadores").Value & " " & R.Cells("Puntaje").Value)).ToArray())
    End Function

    ' A shipped question's answers, the right one first, as TriviaQ reads them.
    Friend Shared Function Respuestas(Pregunta As String) As String()
        ' The shipped file is read apart from the program, so the right answer is known without
        ' trusting the board.
        Dim TriviaQ As New Global.TriviaQ.TriviaQ_DLL()
        TriviaQ.F_TablaPreguntas(IO.Path.Combine(Programa.Carpeta, "Trivia/Preguntas.xml"))
        ' First throws when no row has this question text; Skip(1) drops the question and leaves
        ' the right answer followed by the three wrong ones.
        Return TriviaQ.Tabla1_Preguntas.Select().First(Function(R) CStr(R(0)) = Pregunta).ItemArray.Skip(1).Select(Function(O) CStr(O)).ToArray()
    End Function

    ' Waits for the turn's question and checks the right answer, a wrong one, or none; returns the result notice's title.
    Friend Shared Function Contestar(P As Programa, Tablero As Global.Trivia.TRIVIA, Bien As Boolean?) As String
        ' The turn notice comes first, and closing it brings up the question.
        Assert.StartsWith("El Turno es de: ", Responder(P))
        ' A visible Label_Timer marks that the question and its answers are on the board.
        Programa.Esperar(Function() P.EnPrograma(Tablero, Function() Tablero.Label_Timer.Visible))
        Dim Casillas = {Tablero.CheckBox_Respuesta1, Tablero.CheckBox_Respuesta2, Tablero.CheckBox_Respuesta3, Tablero.CheckBox_Respuesta4}
        Dim Textos = Casillas.Select(Function(C) P.EnPrograma(C, Function() C.Text)).ToArray()
        Dim Todas = Respuestas(P.EnPrograma(Tablero, Function() Tablero.Label_Pregunta.Text))
        ' Sorting both sides lets the board place the answers in any order, but it must show
        ' exactly the four from the file.
        Assert.Equal(Todas.OrderBy(Function(T) T), Textos.OrderBy(Function(T) T))
        ' With Bien True, FindIndex takes the box whose text equals Todas(0); with False, it takes
        ' the first box whose text differs from it; with Nothing, no box is clicked and the time
        ' runs out.
        If Bien.HasValue Then P.Clic(Casillas(Array.FindIndex(Textos, Function(T) (T = Todas(0)) = Bien.Value)))
        ' The wait is 20 seconds, longer than the 15 seconds per question, so an unanswered
        ' question ends before this wait does.
        Return Responder(P, Segundos:=20)
    End Function

    <Fact>
    Public Sub Iniciar_PuntuaOrdenaYColoreaAlGanador()
        Using P As New Programa()
            Dim Tablero = Iniciar(P, "Ana", "Beto")
            ' Ana answers wrongly and Beto rightly, which leaves Beto with 2 and Ana with -1.
            Assert.Equal("Ana no responde correctamente - Trivia", Contestar(P, Tablero, False))
            Assert.Equal("Beto responde correctamente - Trivia", Contestar(P, Tablero, True))
            ' Beto wins, so the program offers to publish his score; the offer is answered No.
            Assert.Equal("Formulario de Control para Trivia | Beto" & vbCrLf & vbCrLf & "¿Estás de acuerdo en Publicar tu puntaje? Puedes cancelar la acción en cualquier momento.", P.Mensaje(DialogResult.No))
            ' Beto comes first, so the grid is ordered by score and not by the order of the names.
            Assert.Equal({"Beto 2", "Ana -1"}, Grilla(P, Tablero))
            Assert.Equal("¡¡¡ GANA EL JUGADOR QUE OBTENGA MÁS PUNTOS !!!", P.EnPrograma(Tablero, Function() Tablero.Label_Pregunta.Text))
            ' Only the winner's score cell turns GreenYellow; the other stays White.
            Assert.Equal({Color.GreenYellow, Color.White}, P.EnPrograma(Tablero, Function() Tablero.DataGridView_Jugadores.Rows.Cast(Of DataGridViewRow)().Select(Function(R) R.Cells(1).InheritedStyle.ForeColor).ToArray()))
            Salir(P, Tablero)
        End Using
    End Sub

    <Fact>
    Public Sub Jugar_CadaJugadorNombradoTieneSuFila()
        Using P As New Programa()
            Dim Tablero = Entrar(P)
            Preparar(P, Tablero, 2, "Ana", "Beto")
            ' Each name gets a row starting at 0, in the order the names were given.
            Assert.Equal({"Ana 0", "Beto 0"}, Grilla(P, Tablero))
            Salir(P, Tablero)
        End Using
    End Sub

    <Fact>
    Public Sub Iniciar_SinRespuestaRestaDosYNadieGana()
        Using P As New Programa()
            Dim Tablero = Iniciar(P, "Ana")
            ' An unanswered question costs 2, so Ana ends at -2.
            Assert.Equal("Ana no respondió - Trivia", Contestar(P, Tablero, Nothing))
            ' With a score below zero no player wins, and the board says so in place of the
            ' question.
            Programa.Esperar(Function() P.EnPrograma(Tablero, Function() Tablero.Label_Pregunta.Text) = "NO GANA EL JUGADOR0 CON MENOS DE CERO PUNTOS !!!")
            Assert.Equal({"Ana -2"}, Grilla(P, Tablero))
            Salir(P, Tablero)
        End Using
    End Sub

    ' Each set-up field keeps Continuar hidden outside its range, and Enter then gives the error message.
    <Fact>
    Public Sub Jugar_CadaCampoTieneSuRango()
        Using P As New Programa()
            Dim Tablero = Entrar(P)
            P.Clic(Tablero.PictureBox_Jugar)
            ' Each entry holds a field, values outside its range, and values inside it; the last
            ' inside value stays in the field, so the game is set up with 2 players, 1 question,
            ' 15 seconds and Ana.
            Dim Rangos = {
                (Campo:=New Func(Of Global.Trivia.BOX, TextBox)(Function(B) B.TextBox_Jugadores), Fuera:={"0", "101"}, Dentro:={"100", "2"}),
                (Campo:=New Func(Of Global.Trivia.BOX, TextBox)(Function(B) B.TextBox_Preguntas), Fuera:={"0", "26"}, Dentro:={"25", "1"}),
                (Campo:=New Func(Of Global.Trivia.BOX, TextBox)(Function(B) B.TextBox_Segundos), Fuera:={"14", "61"}, Dentro:={"60", "15"}),
                (Campo:=New Func(Of Global.Trivia.BOX, TextBox)(Function(B) B.TextBox_Nombre), Fuera:={""}, Dentro:={"Ana"})}
            For Each Rango In Rangos
                Dim Box = P.Forma(Of Global.Trivia.BOX)()
                Dim Caja = Rango.Campo(Box)
                For Each Valor In Rango.Fuera
                    P.Escribir(Caja, Valor)
                    Assert.False(P.EnPrograma(Box, Function() Box.PictureBox_Continuar.Visible), Valor)
                    ' Enter on an out-of-range value brings up a message, which is answered OK
                    ' while the BOX stays open.
                    P.Enter(Caja)
                    P.Mensaje(DialogResult.OK)
                Next
                For Each Valor In Rango.Dentro
                    P.Escribir(Caja, Valor)
                    Assert.True(P.EnPrograma(Box, Function() Box.PictureBox_Continuar.Visible), Valor)
                Next
                ' Enter on an in-range value closes the BOX and moves on to the next field.
                P.Enter(Caja)
                Programa.Esperar(Function() Box.IsDisposed)
            Next
            ' Jugadores was left at 2, so one more name BOX follows.
            Responder(P, Function(B) B.TextBox_Nombre, "Beto")
            Assert.Equal({"Ana 0", "Beto 0"}, Grilla(P, Tablero))
            Salir(P, Tablero)
        End Using
    End Sub

    <Fact>
    Public Sub Reiniciar_VuelveAUnaBienvenidaNueva()
        Using P As New Programa()
            Dim Tablero = Entrar(P)
            Preparar(P, Tablero, 1, "Ana")
            P.Clic(Tablero.PictureBox_Reiniciar)
            P.Mensaje(DialogResult.Yes)
            ' Only after the old board is disposed can Entrar find the new WELCOME.
            Programa.Esperar(Function() Tablero.IsDisposed)
            Dim Nuevo = Entrar(P)
            Assert.NotSame(Tablero, Nuevo)
            ' The new board starts with Jugar visible and no players.
            Assert.True(P.EnPrograma(Nuevo, Function() Nuevo.PictureBox_Jugar.Visible AndAlso Nuevo.DataGridView_Jugadores.Rows.Count = 0))
            Salir(P, Nuevo)
        End Using
    End Sub

    <Fact>
    Public Sub Salir_TerminaTambienConUnaPreguntaEsperando()
        Using P As New Programa()
            Dim Tablero = Iniciar(P, "Ana")
            ' This closes the turn notice, so the question is running when Salir is clicked.
            Responder(P)
            Programa.Esperar(Function() P.EnPrograma(Tablero, Function() Tablero.Label_Timer.Visible))
            P.Clic(Tablero.PictureBox_Salir)
            P.Mensaje(DialogResult.No)
            ' Answering No to Salir leaves the running question in place, with its timer still
            ' shown.
            Assert.True(P.EnPrograma(Tablero, Function() Tablero.Label_Timer.Visible))
            Salir(P, Tablero)
        End Using
    End Sub
End Class
