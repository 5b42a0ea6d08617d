Public Class TRIVIA
    Dim Seconds As Integer
    Dim Tabla2_Preguntas As New DataTable
    Dim Wait_Stop = False
    Dim Wait_Running = False
    Dim Reiniciar = False
    Dim Salir = False
    Dim PreguntasConDecimal As String
    Dim PreguntasSinDecimal() As String
    Public PlayerNumberWrite As Integer = 0
    Public PlayerPuntaje As Double = 0
    Public Players As Integer = 0
    Public PlayerQuestions As Integer = 0
    Public Questions As Integer = 0
    Public QuestionSeconds As Integer = 0
    Dim TriviaXML = WELCOME.WebsiteSSL & "Trivia.xml"
    Dim DateTime_Today = ""
    ' The key passed to every TriviaS call, as "-" is passed to TriviaC.F_Regalo.
    Dim Beep_File = "-"
    Dim TriviaQ As New TriviaQ.TriviaQ_DLL
    Dim TriviaC As New TriviaC.TriviaC_DLL
    Dim TriviaS As New TriviaS.TriviaS_DLL

    '**********************************************************************************************************************************************
    'Utilizamos esta función para ejecutar el Código. 
    '1. - Cerramos formulario WELCOME
    '2. - Desactivamos los botones de control de la ventana
    '3. - Posicionamos el Botón Jugar en el Centro del Form
    '4. - Agregamos columnas a la tabla DATA TABLA2_Preguntas
    '5. - Llamamos la función F_TablaPreguntas de la librería TriviaQ para generar el listado de Preguntas
    '6. - Recorremos la tabla Tabla1_Preguntas de TRIVIAQ y llenamos la tabla TABLA2_PREGUNTAS
    '7. - En el Text del TRIVIA colocamos el Title del formulario WELCOME y la Versión del Programa
    '**********************************************************************************************************************************************
    Private Sub TRIVIA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WELCOME.Close()
        ControlBox = False
        ' / gives a Double, and assigning it to the Integer Top rounds halves to even. Example:
        ' with the designer sizes, (557 / 2) − (134 / 2) = 211.5, so Top = 212, and (780 / 2) −
        ' (346 / 2) gives Left = 217.
        PictureBox_Jugar.Top = ((ClientSize.Height / 2) - (PictureBox_Jugar.Height / 2))
        PictureBox_Jugar.Left = ((ClientSize.Width / 2) - (PictureBox_Jugar.Width / 2))
        Tabla2_Preguntas.Columns.Add("Pregunta", GetType(String))
        Tabla2_Preguntas.Columns.Add("Respuesta 1", GetType(String))
        Tabla2_Preguntas.Columns.Add("Respuesta 2", GetType(String))
        Tabla2_Preguntas.Columns.Add("Respuesta 3", GetType(String))
        Tabla2_Preguntas.Columns.Add("Respuesta 4", GetType(String))
        ' Rows are copied into Tabla2_Preguntas so that asked questions can be removed there
        ' without changing TriviaQ.Tabla1_Preguntas. Item 1 of each source row must hold the
        ' correct answer, because scoring treats "Respuesta 1" as correct.
        TriviaQ.F_TablaPreguntas(WELCOME.ProgramaXML)

        For Each row As DataRow In Me.TriviaQ.Tabla1_Preguntas.Rows
            Me.Tabla2_Preguntas.Rows.Add(New Object() {row.Item(0).ToString(),
            row.Item(1).ToString(),
            row.Item(2).ToString(),
            row.Item(3).ToString(),
            row.Item(4).ToString()})
        Next
        ' The same FileVersion text is compared in the update check and sent when publishing.
        Me.Text = WELCOME.Title & " - " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
    End Sub

    '**********************************************************************************************************************************************
    'Utilizamos esta función para Ordenar el DatagridView_Jugadores de forma Descendente
    '**********************************************************************************************************************************************
    Private Function DataGridView_Jugadores_Sort()
        ' The sort uses column index 2, which is Puntaje in the designer order. Moving the columns
        ' changes what this sorts by.
        DataGridView_Jugadores.Sort(DataGridView_Jugadores.Columns(2), System.ComponentModel.ListSortDirection.Descending)
    End Function

    '**********************************************************************************************************************************************
    'Utilizamos esta función para hacer que el tiempo de respuesta de cada pregunta corra de forma independiente sin que se detenga la ejecución del código
    '1. - Activamos la variable global Wait_Running con 'True'
    '2. - Activamos la propiedad Visible del LABEL_TIMER
    '3. - Generamos un For (Contador) de centésimas de segundo hasta el tiempo predefinido y calculamos los segundos restantes
    '4. - Si el valor de los segundos restantes es menor o igual a '5', cambia el color del LABEL_TIMER a ROJO, entre '6' y '10' cambia a ORANGE, de lo contrario cambia a GREENYELLOW
    '5. - Le damos el valor de los segundos restantes al Texto del Label_Timer
    '6. - Si se ha contestado la pregunta o se detuvo la espera, cancelamos el Ciclo antes de que termine el Tiempo
    '7. - Hacemos EVENTOS que permiten la interacción con el Usuario (APPLICATION.DOEVENTS)
    '8. - La propiedad VISIBLE del LABEL_TIMER se DesActiva
    '**********************************************************************************************************************************************
    Private Sub Wait_Pregunta(maxSeconds As Integer)
        Dim SecondsLeft = 0
        Wait_Running = True
        Label_Timer.Visible = True
        For i As Integer = 0 To (maxSeconds * 100)
            ' The loop runs maxSeconds × 100 steps of about 10 ms each. Math.Round rounds halves
            ' to even. Example: maxSeconds = 20 and i = 1240 give 20 − 12 = 8 seconds left, which
            ' shows in orange.
            SecondsLeft = maxSeconds - Math.Round(i / 100, 0)
            ' Colour bands: 5 or fewer seconds is red, 6 to 10 is orange, more than 10 is
            ' green-yellow.
            If SecondsLeft <= 5 Then
                Label_Timer.ForeColor = Color.Red
            End If
            If SecondsLeft <= 10 And SecondsLeft >= 6 Then
                Label_Timer.ForeColor = Color.Orange
            End If
            If SecondsLeft > 10 Then
                Label_Timer.ForeColor = Color.GreenYellow
            End If
            Label_Timer.Text = SecondsLeft
            ' Any checked answer or a stop request ends the wait early. Wait_Running goes back to
            ' False only on this early exit, so a full timeout leaves it True until the next Wait
            ' ends.
            If (CheckBox_Respuesta1.Checked Or CheckBox_Respuesta2.Checked Or CheckBox_Respuesta3.Checked Or CheckBox_Respuesta4.Checked Or Wait_Stop = True) Then
                Wait_Running = False
                Exit For
            End If
            System.Threading.Thread.Sleep(10)
            ' Without DoEvents the checkbox clicks and the Reiniciar and Salir clicks would not be
            ' handled until the loop ended, and the countdown label would not repaint.
            Application.DoEvents()
        Next
        Label_Timer.Visible = False
    End Sub

    '**********************************************************************************************************************************************
    'Usamos esta función para hacer que el sistema espere hasta que se provoque un Evento, en este caso, hasta que se cierre el formulario BOX
    '1. - Activamos la variable global Wait_Running con 'True'
    '2. - Repetimos el ciclo hasta que la variable BOX_Exit del formulario BOX o la variable Wait_Stop tengan un valor verdadero, en ese momento desactivamos la variable Wait_Running y salimos
    '3. - En cada ciclo, el programa realiza 10 milisegundos de espera
    '4. - La función APPLICATION.DOEVENTS se utiliza para hacer el programa dinámico en el tiempo de espera
    '**********************************************************************************************************************************************
    Private Sub Wait()
        Wait_Running = True
        Dim x As Integer = 0
        ' x goes back to 0 at the top of every pass and never gets past 1, so the Until test never
        ' ends this loop. Only BOX_Exit or Wait_Stop returns control to the caller.
        Do
            x = 0
            ' Wait_Stop is never set back to False in this class. After a restart or exit request,
            ' every later Wait returns at once.
            If BOX.BOX_Exit = True Or Wait_Stop = True Then
                Wait_Running = False
                Exit Sub
            End If
            System.Threading.Thread.Sleep(10)
            Application.DoEvents()
            x = x + 1
        Loop Until x > 5
    End Sub

    '**********************************************************************************************************************************************
    'Si hacemos 'MouseHover' (Mover el Mouse por encima sin hacer click) en PictureBox_Jugar
    '1. - Cambiamos la imagen del PictureBox_Jugar a la imagen del BOTÓN pero invertida (Con sombras)
    '2. - Y colocamos un ToolTip
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Jugar_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox_Jugar.MouseHover
        PictureBox_Jugar.Image = New Bitmap(My.Resources.Img_Jugar2)
        ToolTip.SetToolTip(PictureBox_Jugar, "Botón para Iniciar el Programa. También sirve como Around (ASALTO)")
    End Sub
    '**********************************************************************************************************************************************
    'Si salimos del Área del PictureBox_Jugar con el MOUSE cargamos el Botón original
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Jugar_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox_Jugar.MouseLeave
        PictureBox_Jugar.Image = New Bitmap(My.Resources.Img_Jugar)
    End Sub

    '**********************************************************************************************************************************************
    'Cuando se hace click en "PictureBox_Jugar"
    '1. - Activamos la Función usada para emitir sonidos (BEEP)
    '2. - Desactivamos el PictureBox_Jugar
    '3. - Activamos el PictureBox_Reiniciar
    '4. - Colocamos el Texto predefinido en el formato y visibilidad de los Labels del formulario BOX para obtener la cantidad de Jugadores
    '5. - Mostramos el Formulario BOX, esperamos que se cierre y volvemos al Formulario PRINCIPAL
    '6. - Si hay un solo Jugador, el número máximo de Preguntas es 100
    '7. - De lo contrario, dividimos el número total de preguntas por la cantidad de jugadores y lo guardamos como texto en 'PreguntasConDecimal'
    '8. - Si la división tiene punto ó coma, separamos el texto con la función SPLIT y tomamos solo la parte entera
    '9. - La parte entera la convertimos a NÚMERO y la agregamos a la variable global PlayerQuestions (Integer)
    '10. - Si la división da un resultado sin punto ó coma lo insertamos directamente a la variable PlayerQuestions
    '11. - Llamamos al Formulario BOX para obtener la cantidad de Preguntas, mostrando el número máximo
    '12. - Llamamos al Formulario BOX para obtener los Segundos para contestar
    '13. - Mostramos el DataGridView_Jugadores
    '14. - Llamamos al Formulario BOX una vez por cada Jugador para obtener su Nombre
    '15. - Limpiamos la selección del DataGridView_Jugadores
    '16. - Activamos la Propiedad VISIBLE de PictureBox_Iniciar
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Jugar_Click(sender As Object, e As EventArgs) Handles PictureBox_Jugar.Click
        ' Under Mono the clicked picture keeps the mouse until its handler returns, so BOX would get no clicks.
        PictureBox_Jugar.Capture = False
        TriviaS.F_Beep(Beep_File)
        PictureBox_Jugar.Visible = False
        PictureBox_Reiniciar.Visible = True
        BOX.Text = "Formulario de Control para " & WELCOME.Title
        BOX.Label_Text0.ForeColor = Color.BlueViolet
        BOX.Label_Text0.Text = "¿Cuántos Jugadores?"
        BOX.Label_Text0.Visible = True
        BOX.Label_Text1.ForeColor = Color.BlueViolet
        BOX.Label_Text1.Text = " - "
        BOX.Label_Text1.Visible = True
        BOX.TextBox_Jugadores.Visible = True
        BOX.Label_Text6.ForeColor = Color.BlueViolet
        BOX.Label_Text6.Text = " - "
        BOX.Label_Text6.Visible = True
        BOX.Label_Text7.ForeColor = Color.BlueViolet
        BOX.Label_Text7.Text = "Insertar CANTIDAD de Jugadores"
        BOX.Label_Text7.Visible = True
        ' The main form is hidden while BOX is shown without being modal. Wait keeps this handler
        ' paused until BOX.BOX_Exit or Wait_Stop becomes True.
        Me.Hide()
        BOX.Show()
        Me.Wait()
        BOX.Close()
        Me.Show()
        ' A single player always gets a limit of 100, whatever the table holds. With more players
        ' the limit is the row count divided by Players, so limit × Players never exceeds the rows
        ' left in Tabla2_Preguntas. Example: 3 × 16 = 48 of 50.
        If Players = 1 Then
            PlayerQuestions = 100
        Else
            ' Dividing two whole numbers with / gives a Double, and CStr formats it with the
            ' current culture, so the decimal separator may be a point or a comma. Both cases are
            ' split and only the whole part is kept, which truncates. Example: 50 questions and 3
            ' players give 16.666…, shown as "16,6666666666667" under a comma culture, so
            ' PlayerQuestions = 16.
            PreguntasConDecimal = CStr(Tabla2_Preguntas.Rows.Count / Players)
            If (PreguntasConDecimal.Contains(".") Or PreguntasConDecimal.Contains(",")) = True Then
                If PreguntasConDecimal.Contains(".") Then
                    PreguntasSinDecimal = Split(PreguntasConDecimal, ".")
                    PlayerQuestions = Int32.Parse(PreguntasSinDecimal(0))
                End If
                If PreguntasConDecimal.Contains(",") Then
                    PreguntasSinDecimal = Split(PreguntasConDecimal, ",")
                    PlayerQuestions = Int32.Parse(PreguntasSinDecimal(0))
                End If
            Else
                PlayerQuestions = Int32.Parse(PreguntasConDecimal)
            End If
        End If
        BOX.Text = "Formulario de Control para " & WELCOME.Title
        BOX.Label_Text0.ForeColor = Color.BlueViolet
        BOX.Label_Text0.Text = "Campo inhabilitado "
        BOX.Label_Text0.Visible = True
        BOX.Label_Text1.ForeColor = Color.BlueViolet
        BOX.Label_Text1.Text = " - "
        BOX.Label_Text1.Visible = True
        BOX.TextBox_Preguntas.Visible = True
        BOX.Label_Text6.ForeColor = Color.BlueViolet
        BOX.Label_Text6.Text = " - "
        BOX.Label_Text6.Visible = True
        BOX.Label_Text7.ForeColor = Color.BlueViolet
        BOX.Label_Text7.Text = "Número máximo de Preguntas es:  " & PlayerQuestions
        BOX.Label_Text7.Visible = True

        Me.Hide()
        BOX.Show()
        Me.Wait()
        BOX.Close()
        Me.Show()
        BOX.Text = "Formulario de Control para " & WELCOME.Title
        BOX.Label_Text0.ForeColor = Color.BlueViolet
        BOX.Label_Text0.Text = "¿Cuántos segundos para contestar?"
        BOX.Label_Text0.Visible = True
        BOX.Label_Text1.ForeColor = Color.BlueViolet
        BOX.Label_Text1.Text = " - "
        BOX.Label_Text1.Visible = True
        BOX.TextBox_Segundos.Visible = True
        BOX.Label_Text6.ForeColor = Color.BlueViolet
        BOX.Label_Text6.Text = " - "
        BOX.Label_Text6.Visible = True
        BOX.Label_Text7.ForeColor = Color.BlueViolet
        BOX.Label_Text7.Text = "Insertar SEGUNDOS máximos"
        BOX.Label_Text7.Visible = True
        Me.Hide()
        BOX.Show()
        Me.Wait()
        BOX.Close()
        Me.Show()
        DataGridView_Jugadores.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView_Jugadores.Visible = True
        For i As Integer = 1 To Players Step 1
            ' PlayerNumberWrite is raised before each name prompt, so it holds the number of the
            ' player being named.
            PlayerNumberWrite = PlayerNumberWrite + 1
            BOX.Text = "Formulario de Control para " & WELCOME.Title
            BOX.Label_Text0.ForeColor = Color.BlueViolet
            BOX.Label_Text0.Text = "Escribe el nombre del Jugador: "
            BOX.Label_Text0.Visible = True
            BOX.Label_Text1.ForeColor = Color.White
            BOX.Label_Text1.Text = "Jugador No. " & i
            BOX.Label_Text1.Visible = True
            BOX.TextBox_Nombre.Visible = True
            Me.Hide()
            BOX.Show()
            Me.Wait()
            BOX.Close()
            Me.Show()
            DataGridView_Jugadores.ClearSelection()
        Next
        DataGridView_Jugadores.ClearSelection()
        PictureBox_Iniciar.Visible = True
    End Sub

    '**********************************************************************************************************************************************
    'Usamos esta función para mostrar el Formulario BOX para indicar la Ronda Actual
    '1. - FR_P (FR_Players es la variable Players usada como Parámetro)
    '2. - FR_A (FR_Actual es la Ronda Actual)
    '3. - FR_T (FR_Total es la cantidad de Rondas Totales)
    '4. - Colocamos el Texto predefinido en el formato y visibilidad de los Labels del formulario BOX
    '5. - Mostramos el Formulario BOX
    '6. - Esperamos que se produzca el Close / Cancel del Formulario BOX
    '7. - Cierra el Formulario BOX
    '8. - Llamamos al Formulario PRINCIPAL
    '********************************************************************************************************************************************** 
    Private Function F_Round(FR_P As Integer, FR_A As Integer, FR_T As Integer)
        ' The result is True once BOX has been shown and closed. It stays False if any step
        ' throws, and callers in this class ignore it.
        Dim Resultado As Object = False
        Try
            ' A single-round game always shows "Ronda No.". With more rounds, the last one is
            ' shown as "Última".
            If FR_T = 1 Then
                BOX.Text = "Ronda No. " & FR_A & " de " & FR_T & " - " & WELCOME.Title
            ElseIf FR_A = FR_T Then
                BOX.Text = "Última " & FR_A & " de " & FR_T & " - " & WELCOME.Title
            Else
                BOX.Text = "Ronda No. " & FR_A & " de " & FR_T & " - " & WELCOME.Title
            End If
            BOX.Label_Text0.ForeColor = Color.White
            If FR_T = 1 Then
                BOX.Label_Text0.Text = "Ronda No. " & FR_A & " de " & FR_T
            ElseIf FR_A = FR_T Then
                BOX.Label_Text0.Text = "Última " & FR_A & " de " & FR_T
            Else
                BOX.Label_Text0.Text = "Ronda No. " & FR_A & " de " & FR_T
            End If
            BOX.Label_Text0.Visible = True
            BOX.Label_Text1.ForeColor = Color.BlueViolet
            If FR_P = 1 Then
                BOX.Label_Text1.Text = "El JUGADOR SUBE"
            Else
                BOX.Label_Text1.Text = "Los JUGADORES SUBEN"
            End If
            BOX.Label_Text1.Visible = True
            BOX.Label_Text2.ForeColor = Color.BlueViolet
            If FR_P = 1 Then
                BOX.Label_Text2.Text = " - "
            Else
                BOX.Label_Text2.Text = "¡¡ MANOS A LA OBRA !!"
            End If
            BOX.Label_Text2.Visible = True
            BOX.PictureBox_Si.Visible = True
            Me.Hide()
            BOX.Show()
            Me.Wait()
            BOX.Close()
            Me.Show()
            Resultado = True
        Catch ex As Exception
        End Try
        Return Resultado
    End Function

    '**********************************************************************************************************************************************
    'Usamos esta función para indicar el Turno del Jugador
    '1. - FT_N (FT_Name es el Nombre del Jugador Mostrado en el Formulario principal)
    '2. - Colocamos el Texto predefinido en el formato y visibilidad de los Labels del formulario BOX
    '3. - Mostramos el Formulario BOX
    '4. - Esperamos que se produzca el Close / Cancel del Formulario BOX
    '5. - Cierra el Formulario BOX
    '6. - Llamamos al Formulario PRINCIPAL
    '**********************************************************************************************************************************************
    Private Function F_Turn(FT_N As String)
        Dim Resultado As Object = False
        Try
            BOX.Text = "El Turno es de: " & FT_N & " - " & WELCOME.Title
            BOX.Label_Text0.ForeColor = Color.BlueViolet
            BOX.Label_Text0.Text = "El Turno Actual Corresponde a:"
            BOX.Label_Text0.Visible = True
            BOX.Label_Text1.ForeColor = Color.BlueViolet
            BOX.Label_Text1.Text = "Jugadores"
            BOX.Label_Text1.Visible = True
            BOX.Label_Text2.ForeColor = Color.Orange
            BOX.Label_Text2.Font = New Font(BOX.Label_Text2.Font, FontStyle.Bold)
            BOX.Label_Text2.Text = FT_N
            BOX.Label_Text2.Visible = True
            BOX.Label_Text3.ForeColor = Color.BlueViolet
            BOX.Label_Text3.Text = "¿¡Comenzar!?"
            BOX.Label_Text3.Visible = True
            BOX.PictureBox_Si.Visible = True
            Me.Hide()
            BOX.Show()
            Me.Wait()
            BOX.Close()
            Me.Show()
            Resultado = True
        Catch ex As Exception
        End Try
        Return Resultado
    End Function

    '**********************************************************************************************************************************************
    'Inicia el Programa y ejecuta las Preguntas
    '1. - Activamos la función Usada para Emitir Sonidos (BEEP)
    '2. - Desactivamos la propiedad VISIBLE de PictureBox_INICIAR
    '3. - Creamos un For para recorrer las Rondas
    '4. - Llamamos la función F_Round (Ronda de Jugadores) Enviándole la variables Players (Total de Jugadores) e i (Ronda Actual)
    '5. - Cambiamos la propiedad TEXT de label_Ronda mostrando la ronda actual y la ronda final
    '6. - Colocamos la propiedad VISIBLE a TRUE
    '7. - Creamos un FOR desde el '0' Hasta la cantidad de Jugadores menos uno
    '8. - Ejecutamos la función F_TURN (Turno del Jugador) Enviándole el Nombre del Jugador
    '9. - Limpiamos la Selección del Formulario DataGridView_Jugadores
    '10. - Seleccionamos la Fila del Jugador Correspondiente
    '11. - Reiniciamos las Correctas e Incorrectas del Jugador
    '12. - Cambiamos el Color y el Estilo de la Letra del Label_Jugador       
    '13. - Modificamos el Texto del Label_Jugador y lo hacemos VISIBLE
    '14. - Elegimos de forma Aleatoria una Pregunta de la Tabla2_Preguntas
    '15. - Creamos objetos de tipo LISTBOX: LISTBOX_ORIGINAL guarda el orden original (la primera es la Correcta) y LISTBOX_ALEATORIA las Respuestas en forma Aleatoria
    '16. - Ejecutamos Wait_Pregunta (Espera tiempo de respuesta por pregunta)
    '17. - Si se contesta la pregunta, evaluamos si es correcta o no para poder sumarle o restarle los Puntos
    '18. - O Si se cae el Tiempo porque no marcaron ninguna, le restamos los Puntos
    '19. - Quitamos la Pregunta usada de la Tabla2_Preguntas
    '20. - Al terminar ordenamos el DataGridView_Jugadores y mostramos el Resultado
    '21. - Si se ha salido del programa, cerramos el Formulario WELCOME y el Formulario Principal
    '22. - Si se ha reiniciado el programa, cerramos el Formulario Principal y llamamos el Formulario WELCOME
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Iniciar_Click(sender As Object, e As EventArgs) Handles PictureBox_Iniciar.Click
        PictureBox_Iniciar.Capture = False
        TriviaS.F_Beep(Beep_File)
        PictureBox_Iniciar.Visible = False
        ' Each round asks every player one question, so Questions is the number of rounds.
        Dim Rondas As Integer = Questions
        For i = 1 To Rondas Step 1
            F_Round(Players, i, Rondas)
            Label_Ronda.Text = "Ronda No. " & i.ToString & " de " & Rondas.ToString
            Label_Ronda.Visible = True
            ' Players are taken in grid row order, so the grid must already hold at least Players
            ' rows.
            For x As Integer = 0 To (Players - 1) Step 1
                If x = 0 Then
                    F_Turn(DataGridView_Jugadores.Rows(0).Cells("Jugadores").Value.ToString)
                End If
                If x <> 0 Then
                    F_Turn(DataGridView_Jugadores.Rows(x).Cells("Jugadores").Value.ToString)
                End If
                DataGridView_Jugadores.ClearSelection()
                DataGridView_Jugadores.Rows(x).Selected = True
                ' Correctas and Incorrectas are reset in the first round only, so they count the
                ' whole game. These are the values F_Publish sends.
                If i = 1 Then
                    DataGridView_Jugadores.Rows(x).Cells("Correctas").Value = 0
                    DataGridView_Jugadores.Rows(x).Cells("Incorrectas").Value = 0
                End If
                Label_Jugador.ForeColor = Color.Orange
                Label_Jugador.Font = New Font(Label_Jugador.Font, FontStyle.Bold)
                Label_Jugador.Text = DataGridView_Jugadores.Rows(x).Cells("Jugadores").Value.ToString
                Label_Jugador.Visible = True
                Dim T2_Filas As Integer
                ' T2_Filas stays 0 when the table is empty. Rows(randomNumber) needs at least one
                ' row left.
                If Me.Tabla2_Preguntas.Rows.Count > 0 Then
                    T2_Filas = Me.Tabla2_Preguntas.Rows.Count
                End If
                ' Rnd is in [0, 1) and Int truncates, so the index runs from 0 to Count − 1.
                ' Example: 5 rows give T2_Filas = 5 and an index of 0 to 4.
                Dim randomNumber As Single = Int(T2_Filas * Rnd())

                Label_Pregunta.Text = Tabla2_Preguntas.Rows(randomNumber)("Pregunta")
                Label_Pregunta.Visible = True
                ' listbox_Original keeps the stored order, where item 0 ("Respuesta 1") is the correct
                ' answer. listbox_Aleatoria gets the same four texts and is then shuffled.
                Dim listbox_Original As New ListBox
                listbox_Original.Items.Add(Tabla2_Preguntas.Rows(randomNumber)("Respuesta 1"))
                listbox_Original.Items.Add(Tabla2_Preguntas.Rows(randomNumber)("Respuesta 2"))
                listbox_Original.Items.Add(Tabla2_Preguntas.Rows(randomNumber)("Respuesta 3"))
                listbox_Original.Items.Add(Tabla2_Preguntas.Rows(randomNumber)("Respuesta 4"))
                Dim listbox_Aleatoria As New ListBox
                listbox_Aleatoria.Items.Add(Tabla2_Preguntas.Rows(randomNumber)("Respuesta 1"))
                listbox_Aleatoria.Items.Add(Tabla2_Preguntas.Rows(randomNumber)("Respuesta 2"))
                listbox_Aleatoria.Items.Add(Tabla2_Preguntas.Rows(randomNumber)("Respuesta 3"))
                listbox_Aleatoria.Items.Add(Tabla2_Preguntas.Rows(randomNumber)("Respuesta 4"))
                Try
                    Dim Loop1 As Integer = 0
                    Dim RandomInt As Integer
                    Dim RandomString As String = ""
                    ' Sorted must stay False. A sorted ListBox would reorder each appended item
                    ' alphabetically and undo the shuffle.
                    listbox_Aleatoria.Sorted = False
                    listbox_Aleatoria.BeginUpdate()
                    Do
                        For Loop2 As Integer = 0 To (listbox_Aleatoria.Items.Count - 1)
                            ' Randomize with no argument reseeds from the system timer on each
                            ' step.
                            Randomize()
                            ' CInt rounds, so the index ranges from 0 to Loop2. The chosen item is
                            ' taken out and appended at the end. Example: A,B,C,D with Loop2 = 2
                            ' and Rnd = 0.8 give CInt(1.6) = 2, so C moves to the end: A,B,D,C.
                            ' With Loop2 = 0 the first item always moves to the end.
                            RandomInt = CInt(Loop2 * Rnd())
                            RandomString = CType(listbox_Aleatoria.Items.Item(RandomInt), String)
                            listbox_Aleatoria.Items.RemoveAt(RandomInt)
                            listbox_Aleatoria.Items.Add(RandomString)
                        Next
                        Loop1 = Loop1 + 1
                    Loop Until Loop1 = 3
                    listbox_Aleatoria.EndUpdate()
                Catch ex As Exception
                End Try
                CheckBox_Respuesta1.Text = listbox_Aleatoria.Items.Item(0)
                CheckBox_Respuesta2.Text = listbox_Aleatoria.Items.Item(1)
                CheckBox_Respuesta3.Text = listbox_Aleatoria.Items.Item(2)
                CheckBox_Respuesta4.Text = listbox_Aleatoria.Items.Item(3)
                ' The boxes must be cleared before Wait_Pregunta. A box still checked from the
                ' last question would end the countdown at once.
                CheckBox_Respuesta1.Checked = False
                CheckBox_Respuesta2.Checked = False
                CheckBox_Respuesta3.Checked = False
                CheckBox_Respuesta4.Checked = False
                CheckBox_Respuesta1.Visible = True
                CheckBox_Respuesta2.Visible = True
                CheckBox_Respuesta3.Visible = True
                CheckBox_Respuesta4.Visible = True
                CheckBox_Respuesta1.Select()
                ' This returns when a box is checked, the time runs out, or Wait_Stop is raised.
                Wait_Pregunta(QuestionSeconds)
                Dim respuesta_marcada As String = ""
                ' The checks run 1 to 4 and each one overwrites the last, so if several boxes are
                ' checked the highest number counts.
                If CheckBox_Respuesta1.Checked = True Then
                    respuesta_marcada = "1"
                End If
                If CheckBox_Respuesta2.Checked = True Then
                    respuesta_marcada = "2"
                End If
                If CheckBox_Respuesta3.Checked = True Then
                    respuesta_marcada = "3"
                End If
                If CheckBox_Respuesta4.Checked = True Then
                    respuesta_marcada = "4"
                End If
                If (Reiniciar = False And Salir = False) Then
                    If respuesta_marcada <> "" Then
                        Try
                            Dim RespuestaInt As Integer = Int32.Parse(respuesta_marcada)
                            ' The checked box number 1–4 maps to listbox_Aleatoria index 0–3. Correctness
                            ' is decided by comparing text with the correct answer, so an answer
                            ' whose text equals the correct one also scores.
                            If listbox_Aleatoria.Items.Item(RespuestaInt - 1) = listbox_Original.Items.Item(0) Then
                                DataGridView_Jugadores.Rows(x).Cells("Puntaje").Value = DataGridView_Jugadores.Rows(x).Cells("Puntaje").Value + 2
                                BOX.Text = (DataGridView_Jugadores.Rows(x).Cells("Jugadores").Value.ToString) & " responde correctamente - " & WELCOME.Title
                                BOX.Label_Text0.ForeColor = Color.Orange
                                BOX.Label_Text0.Font = New Font(BOX.Label_Text0.Font, FontStyle.Bold)
                                BOX.Label_Text0.Text = DataGridView_Jugadores.Rows(x).Cells("Jugadores").Value.ToString
                                BOX.Label_Text0.Visible = True
                                BOX.Label_Text1.ForeColor = Color.White
                                BOX.Label_Text1.Text = "Respondió "
                                BOX.Label_Text1.Visible = True
                                BOX.Label_Text2.ForeColor = Color.GreenYellow
                                BOX.Label_Text2.Text = CStr(listbox_Aleatoria.Items.Item(RespuestaInt - 1))
                                BOX.Label_Text2.Visible = True
                                BOX.PictureBox_Continuar.Visible = True
                                Me.Hide()
                                BOX.Show()
                                Me.Wait()
                                BOX.Close()
                                Me.Show()
                                DataGridView_Jugadores.Rows(x).Cells("Correctas").Value = DataGridView_Jugadores.Rows(x).Cells("Correctas").Value + 1
                            Else
                                DataGridView_Jugadores.Rows(x).Cells("Puntaje").Value = DataGridView_Jugadores.Rows(x).Cells("Puntaje").Value - 1
                                BOX.Text = (DataGridView_Jugadores.Rows(x).Cells("Jugadores").Value.ToString) & " no responde correctamente - " & WELCOME.Title
                                BOX.Label_Text0.ForeColor = Color.Orange
                                BOX.Label_Text0.Font = New Font(BOX.Label_Text0.Font, FontStyle.Bold)
                                BOX.Label_Text0.Text = DataGridView_Jugadores.Rows(x).Cells("Jugadores").Value.ToString
                                BOX.Label_Text0.Visible = True
                                BOX.Label_Text1.ForeColor = Color.White
                                BOX.Label_Text1.Text = "No respondió "
                                BOX.Label_Text1.Visible = True
                                BOX.Label_Text2.ForeColor = Color.Red
                                BOX.Label_Text2.Text = CStr(listbox_Aleatoria.Items.Item(RespuestaInt - 1))
                                BOX.Label_Text2.Visible = True
                                BOX.Label_Text4.ForeColor = Color.White
                                BOX.Label_Text4.Text = "Correcta es "
                                BOX.Label_Text4.Visible = True
                                BOX.Label_Text5.ForeColor = Color.GreenYellow
                                BOX.Label_Text5.Text = CStr(listbox_Original.Items.Item(0))
                                BOX.Label_Text5.Visible = True
                                BOX.PictureBox_Continuar.Visible = True
                                Me.Hide()
                                BOX.Show()
                                Me.Wait()
                                BOX.Close()
                                Me.Show()
                                DataGridView_Jugadores.Rows(x).Cells("Incorrectas").Value = DataGridView_Jugadores.Rows(x).Cells("Incorrectas").Value + 1
                            End If
                        Catch ex As Exception
                        End Try
                    Else
                        DataGridView_Jugadores.Rows(x).Cells("Puntaje").Value = DataGridView_Jugadores.Rows(x).Cells("Puntaje").Value - 2
                        BOX.Text = (DataGridView_Jugadores.Rows(x).Cells("Jugadores").Value.ToString) & " no respondió - " & WELCOME.Title
                        BOX.Label_Text0.ForeColor = Color.Orange
                        BOX.Label_Text0.Font = New Font(BOX.Label_Text0.Font, FontStyle.Bold)
                        BOX.Label_Text0.Text = DataGridView_Jugadores.Rows(x).Cells("Jugadores").Value.ToString
                        BOX.Label_Text0.Visible = True
                        BOX.Label_Text1.ForeColor = Color.White
                        BOX.Label_Text1.Text = "No respondió. Se cayó el Tiempo "
                        BOX.Label_Text1.Visible = True
                        BOX.Label_Text3.ForeColor = Color.White
                        BOX.Label_Text3.Text = "Correcta es "
                        BOX.Label_Text3.Visible = True
                        BOX.Label_Text4.ForeColor = Color.GreenYellow
                        BOX.Label_Text4.Text = CStr(listbox_Original.Items.Item(0))
                        BOX.Label_Text4.Visible = True
                        BOX.PictureBox_Continuar.Visible = True
                        Me.Hide()
                        BOX.Show()
                        Me.Wait()
                        BOX.Close()
                        Me.Show()
                        DataGridView_Jugadores.Rows(x).Cells("Incorrectas").Value = DataGridView_Jugadores.Rows(x).Cells("Incorrectas").Value + 1
                    End If

                End If
                ' Removing the asked row keeps it from being drawn again in this game. Each round
                ' uses Players rows, so a full game uses Questions × Players rows.
                Tabla2_Preguntas.Rows.Remove(Tabla2_Preguntas.Rows(randomNumber))
                If Wait_Stop = True Then
                    Exit For
                End If
            Next
            If (i = Rondas Or Wait_Stop = True) Then
                Exit For
            End If
        Next
        Label_Ronda.Visible = False
        Label_Jugador.Visible = False
        Label_Pregunta.Visible = False
        CheckBox_Respuesta1.Visible = False
        CheckBox_Respuesta2.Visible = False
        CheckBox_Respuesta3.Visible = False
        CheckBox_Respuesta4.Visible = False
        ' After this descending sort by Puntaje, row 0 holds the top score. The winner test and
        ' F_ScoreColors depend on that.
        DataGridView_Jugadores_Sort()
        DataGridView_Jugadores.ClearSelection()
        ' The final ranking and sounds appear only when the game ended without a restart or exit
        ' request.
        If (Reiniciar = False And Salir = False) Then
            TriviaS.F_Stop(Beep_File)
            ' A winner is announced only if the top score is above zero. A top score of zero or
            ' less gives the no-winner message and sound.
            If DataGridView_Jugadores.Rows(0).Cells("Puntaje").Value > 0 Then
                Label_Pregunta.ForeColor = Color.Red
                Label_Pregunta.Text = "¡¡¡ GANA EL JUGADOR QUE OBTENGA MÁS PUNTOS !!!"
                Label_Pregunta.Visible = True
                TriviaS.F_Good(Beep_File)
                F_ScoreColors()
            Else
                Label_Pregunta.ForeColor = Color.Red
                Label_Pregunta.Text = "NO GANA EL JUGADOR0 CON MENOS DE CERO PUNTOS !!!"
                Label_Pregunta.Visible = True
                TriviaS.F_Bad(Beep_File)
            End If
        End If
        ' These closes happen here because the Reiniciar or Salir handler ran while a wait loop
        ' was active and left the closing to this point.
        If (Wait_Stop = True And Reiniciar = False And Salir = True) Then
            WELCOME.Close()
            Me.Close()
        End If
        If (Wait_Stop = True And Reiniciar = True And Salir = False) Then
            WELCOME.Show()
            Me.Close()
        End If
    End Sub

    '**********************************************************************************************************************************************
    'Cuando se hace 'MouseHover' (Pasar el Mouse por Encima) al PictureBox_Iniciar le hacemos un Inverso al Texto y le colocamos un ToolTip
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Iniciar_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox_Iniciar.MouseHover
        PictureBox_Iniciar.Image = New Bitmap(My.Resources.Img_Iniciar2)
        ToolTip.SetToolTip(PictureBox_Iniciar, "Iniciar Juego. Mala Praxis por Acción")
    End Sub
    '**********************************************************************************************************************************************
    'Cuando se hace 'MouseLeave' (Sacar el Mouse del Área de Cursor) le mostramos la Imagen normal
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Iniciar_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox_Iniciar.MouseLeave
        PictureBox_Iniciar.Image = New Bitmap(My.Resources.Img_Iniciar)
    End Sub

    '**********************************************************************************************************************************************
    'Reinicia el Programa y Coloca la Variable Global REINICIAR en TRUE
    '1. - Activamos la función Usada para Emitir Sonidos (BEEP)
    '2. - Activamos la función para mostrar el mensaje con Botones YES/NO
    '3. - ACTIVAMOS (TRUE) la VARIABLE GLOBAL REINICIAR
    '4. - ACTIVAMOS (TRUE) la VARIABLE GLOBAL WAIT_STOP
    '5. - En caso que la variable WAIT_RUNNING (Esperar) esté en FALSO cerramos esta Ventana y abrimos la ventana del WELCOME
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Reiniciar_Click(sender As Object, e As EventArgs) Handles PictureBox_Reiniciar.Click
        TriviaS.F_Beep(Beep_File)
        If (MsgBox("Al reiniciar se perderá toda la información del Juego." & vbCrLf & "¿Estás seguro de REINICIAR?", MsgBoxStyle.YesNo, "Formulario de Control de " & WELCOME.Title & "") = MsgBoxResult.Yes) Then
            Reiniciar = True
            Wait_Stop = True
            ' Wait_Running False means no wait loop is on the stack, so the form can close now.
            ' Otherwise only Wait_Stop is raised. The running loop then unwinds, and
            ' PictureBox_Iniciar_Click closes the forms at its end.
            If Wait_Running = False Then
                WELCOME.Show()
                Me.Close()
            End If
        End If
    End Sub
    '**********************************************************************************************************************************************
    'Cuando se hace 'MouseHover' (Pasar el Mouse por Encima) al PictureBox_Reiniciar le hacemos un Inverso al Texto y le colocamos un ToolTip
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Reiniciar_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox_Reiniciar.MouseHover
        PictureBox_Reiniciar.Image = New Bitmap(My.Resources.Img_Reiniciar2)
        ToolTip.SetToolTip(PictureBox_Reiniciar, "Reiniciar juego. Limpia todos los campos usados para empezar desde Cero")
    End Sub
    '**********************************************************************************************************************************************
    'Cuando se hace 'MouseLeave' (Sacar el Mouse del Área de Cursor) le mostramos la Imagen normal de este botón
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Reiniciar_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox_Reiniciar.MouseLeave
        PictureBox_Reiniciar.Image = New Bitmap(My.Resources.Img_Reiniciar)
    End Sub

    '**********************************************************************************************************************************************
    'Termina el Programa y Coloca la Variable Global SALIR en TRUE
    '1. - Activamos la función Usada para Emitir Sonidos (BEEP)
    '2. - Activamos la función para mostrar el mensaje con Botones YES/NO
    '3. - ACTIVAMOS (TRUE) la VARIABLE GLOBAL SALIR
    '4. - ACTIVAMOS (TRUE) la VARIABLE GLOBAL WAIT_STOP
    '5. - Si la variable Wait_Running es Falsa (No se está esperando ningún evento), cerramos el Formulario WELCOME y el Formulario Principal
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Salir_Click(sender As Object, e As EventArgs) Handles PictureBox_Salir.Click
        TriviaS.F_Beep(Beep_File)
        If (MsgBox("Al salir puede perder toda la información de los Jugadores, Puntos y Aciertos." & vbCrLf & "¿Estás seguro de SALIR?", MsgBoxStyle.YesNo, "Formulario de Control de " & WELCOME.Title & "") = MsgBoxResult.Yes) Then
            Salir = True
            Wait_Stop = True
            ' Same rule as the restart handler. While a wait is running, the forms are closed by
            ' PictureBox_Iniciar_Click after the loops exit, not here.
            If Wait_Running = False Then
                WELCOME.Close()
                Me.Close()
            End If
        End If
    End Sub
    '**********************************************************************************************************************************************
    'Cuando se hace 'MouseHover' (Pasar el Mouse por Encima) al PictureBox_Salir le hacemos un Inverso al Texto y le colocamos un ToolTip
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Salir_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox_Salir.MouseHover
        PictureBox_Salir.Image = New Bitmap(My.Resources.Img_Salir2)
        ToolTip.SetToolTip(PictureBox_Salir, "Salir. Termina la Aplicación y se reinician los datos para poder empezar a jugar de nuevo.")
    End Sub
    '**********************************************************************************************************************************************
    'Cuando se hace 'MouseLeave' (Sacar el Mouse del Área de Cursor) le mostramos la Imagen normal
    '**********************************************************************************************************************************************
    Private Sub PictureBox_Salir_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox_Salir.MouseLeave
        PictureBox_Salir.Image = New Bitmap(My.Resources.Img_Salir)
    End Sub

    '**********************************************************************************************************************************************
    'Mostramos la Versión del Programa en el MENUSTRIP (Seleccionar ACERCA DE)
    '1. - Activamos la función Usada para Emitir Sonidos (BEEP)
    '2. - Si la función F_Regalo es Verdadera, mostramos solo la información del programa
    '3. - En caso de ser Falso, mostramos la información completa y preguntamos si se pasa a la página del programa
    '4. - Si selecciona SI abrimos la página Web del Programa
    '**********************************************************************************************************************************************
    Private Sub ToolStripMenuItem_About_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_About.Click
        TriviaS.F_Beep(Beep_File)
        ' When F_Regalo("-") returns True only the information is shown, with no offer to open the
        ' website.
        If (TriviaC.F_Regalo("-")) = True Then
            MsgBox("Visita la Página del Programador para tener información " & WELCOME.Fecha_Version & vbCrLf & vbCrLf & _
               "Para mostrar la página del Programador no siga el LINK :" & vbCrLf & _
               "Visita la Página del Programador y consigue un Software de ajedrez." & vbCrLf & _
               "Actualmente tienes descargado el sistema." & vbCrLf & vbCrLf & _
               "P.D.: ¡¡ Para info y descargas de programación 4 Clicks Derecho !!", MsgBoxStyle.OkOnly, "Acerca de " & WELCOME.Title & "")
        Else
            If MsgBox("Visita la Página del Programador para tener información " & WELCOME.Fecha_Version & vbCrLf & vbCrLf & _
                "Para mostrar la página del Programador no siga el LINK :" & vbCrLf & _
                "Para Actualizar el Programa Presiona el Botón OK" & vbCrLf & _
                "Actualmente tienes descargado el sistema." & vbCrLf & vbCrLf & _
                "P.D.: ¡¡ Para info y descargas de programación 4 Clicks Derecho !!" & vbCrLf & vbCrLf & _
                "¿Deseas visitar la página del Programador?", MsgBoxStyle.YesNo, "Acerca de " & WELCOME.Title & "") = MsgBoxResult.Yes Then
                Process.Start(CStr(WELCOME.WebsiteSSL))
            End If
        End If
    End Sub

    '**********************************************************************************************************************************************
    'Me permite mostrar la Última Versión del Programa
    '1. - Activa la función Emitir sonidos (BEEP)
    '2. - Leemos el archivo XML de versiones para obtener la Versión, las Novedades y los Arreglos
    '3. - Si TRIVIA_VER es Diferente a '---' y a '-----' (El Archivo XML fue descargado y leido) comparamos las versiones
    '4. - Si en el archivo hay una versión DIFERENTE a la que se está usando, desplegamos un mensaje con los cambios y mostramos el Formulario BOX de descarga
    '5. - Si las versiones son iguales mostramos un mensaje diciendo que la versión del programa es la última
    '6. - Si no se pudo leer el archivo, calculamos los días desde la última versión; si son 7 o más ofrecemos abrir el enlace de descarga
    '**********************************************************************************************************************************************
    Private Sub ToolStripMenuItem_Actualizar_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Actualizar.Click
        TriviaS.F_Beep(Beep_File)
        Dim TRIVIA_VER = F_XMLVersion()
        Dim TRIVIA_LINES = F_XMLNovedades()
        Dim TRIVIA_FIXES = F_XMLArreglos()
        ' Both "---" and "-----" mean the version file gave no usable value. Each F_XML call reads
        ' the whole file again.
        If TRIVIA_VER <> "---" And TRIVIA_VER <> "-----" Then
            ' This is exact text equality with the running FileVersion. Any difference, older or
            ' newer, is offered as a new version.
            If TRIVIA_VER <> FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion Then
                If (MsgBox("Nueva versión disponible: " & TRIVIA_VER & vbCrLf & _
                           "Novedades: " & TRIVIA_LINES & vbCrLf & _
                           "Arreglos: " & TRIVIA_FIXES & vbCrLf & vbCrLf & _
                           "ESTAS GARANTÍAS SON SOLO PARA QUIENES HAYAN DESCARGADO LA APLICACIÓN DE FORMA LEGAL O DIRECTA DE LA FUENTE." & vbCrLf & vbCrLf & _
                           "¿DESEA REDIRECCIONARLO A LA PÁGINA PRINCIPAL DE GITHUB?", MsgBoxStyle.YesNo, "Formulario de Control para " & WELCOME.Title & "") = MsgBoxResult.Yes) Then
                    BOX.Text = "Formulario de Control para " & WELCOME.Title
                    BOX.Label_Text0.ForeColor = Color.BlueViolet
                    BOX.Label_Text0.Text = "Descargando el Archivo de Ejecución..."
                    BOX.Label_Text0.Visible = True
                    ' This form only shows BOX with its progress bar and waits for it to finish.
                    BOX.ProgressBar_Download.Visible = True
                    BOX.PictureBox_Continuar.Visible = False
                    Me.Hide()
                    BOX.Show()
                    Me.Wait()
                    BOX.Close()
                    Me.Show()
                End If
            Else
                MsgBox("Actualmente tienes descargado el sistema más reciente." & vbCrLf & vbCrLf & _
                       "Excusas por las molestias" & vbCrLf & vbCrLf & _
                       "Seguiremos trabajando para brindarte una Mejor calidad de servicio", MsgBoxStyle.OkOnly, "Formulario de Control para " & WELCOME.Title & "")
            End If
        Else
            ' Today's date is formatted and parsed back to drop the time of day, so the difference
            ' is a whole number of days. WELCOME.DateTime_Version is in the yyyy-MM-dd form that
            ' ParseExact reads.
            DateTime_Today = DateTime.Now.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
            Dim date1 As Date = DateTime.ParseExact(WELCOME.DateTime_Version, "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
            Dim date2 As Date = DateTime.ParseExact(DateTime_Today, "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)

            Dim dateDiferencia As New TimeSpan

            dateDiferencia = (date2 - date1) ''Al hacer esta resta me retornará un timeSpan
            ''Puedo tomar la propiedad TotalDays (Que trae los días totales)
            If Math.Round(dateDiferencia.TotalDays, 0) >= 7 Then
                ' When F_Regalo("-") returns True only a notice is shown. Otherwise the user is
                ' offered the download link.
                If TriviaC.F_Regalo("-") = True Then
                    MsgBox("¡¡ Han pasado 7 días o más sin Actualizaciones !!" & vbCrLf & vbCrLf & _
                        "El Sistema operativo (32 ó 64 bits) le solicitará el PERMISO para actualizar la aplicación", MsgBoxStyle.OkOnly, "Formulario de Control para " & WELCOME.Title & " - " & Math.Round(dateDiferencia.TotalDays, 0) & " días")
                Else
                    If MsgBox("Llevas 7 días o más sin Actualizaciones." & vbCrLf & vbCrLf & _
                        "El Sistema operativo (32 ó 64 bits) le solicitará el PERMISO para actualizar" & vbCrLf & vbCrLf & _
                        "Para Actualizarlo Presiona el Botón OK", MsgBoxStyle.YesNo, "Formulario de Control para " & WELCOME.Title & " - " & Math.Round(dateDiferencia.TotalDays, 0) & " días") = MsgBoxResult.Yes Then
                        Process.Start(CStr(BOX.EnlaceDescarga & "Trivia.sfx.exe"))
                    End If
                End If
            Else
                MsgBox("Aún no hay Actualizaciones disponibles." & vbCrLf & vbCrLf & _
                        "El Sistema operativo (32 ó 64 bits) le solicitará el PERMISO para actualizar la aplicación", MsgBoxStyle.OkOnly, "Formulario de Control para " & WELCOME.Title & " - " & Math.Round(dateDiferencia.TotalDays, 0) & " días")
            End If

        End If
    End Sub

    '**********************************************************************************************************************************************
    'Leemos el archivo XML de versiones y devolvemos el campo de la Versión ('-----' si no se pudo leer)
    '**********************************************************************************************************************************************
    Private Function F_XMLVersion()
        Dim TriviaVersion As Object = "---"
        Dim ds As DataSet = New DataSet("Trivia")
        Try
            ' On .NET Framework 4.5 TLS 1.2 is not enabled by default. This process-wide setting
            ' turns it on, and turns off every other protocol, before the file is read.
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            ds.ReadXml(TriviaXML)
            ' If the first table has several rows, the value from the last row wins. A table with
            ' no rows leaves "---". A failed read, no table or a missing column gives "-----".
            For Each row As DataRow In ds.Tables(0).Rows
                TriviaVersion = row("TriviaVersion")
            Next
        Catch ex As Exception
            TriviaVersion = "-----"
        End Try
        Return TriviaVersion
    End Function

    '**********************************************************************************************************************************************
    'Leemos el archivo XML de versiones y devolvemos el campo de las Novedades ('-----' si no se pudo leer)
    '**********************************************************************************************************************************************
    Private Function F_XMLNovedades()
        Dim TriviaNovedades As Object = "---"
        Dim ds As DataSet = New DataSet("Trivia")
        Try
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            ds.ReadXml(TriviaXML)
            For Each row As DataRow In ds.Tables(0).Rows
                TriviaNovedades = row("TriviaNovedades")
            Next
        Catch ex As Exception
            TriviaNovedades = "-----"
        End Try
        Return TriviaNovedades
    End Function

    '**********************************************************************************************************************************************
    'Leemos el archivo XML de versiones y devolvemos el campo de los Arreglos ('-----' si no se pudo leer)
    '**********************************************************************************************************************************************
    Private Function F_XMLArreglos()
        Dim TriviaArreglos As Object = "---"
        Dim ds As DataSet = New DataSet("Trivia")
        Try
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            ds.ReadXml(TriviaXML)
            For Each row As DataRow In ds.Tables(0).Rows
                TriviaArreglos = row("TriviaArreglos")
            Next
        Catch ex As Exception
            TriviaArreglos = "-----"
        End Try
        Return TriviaArreglos

    End Function

    '**********************************************************************************************************************************************
    'Cambiamos los Colores del DataGridView si el Puntaje es igual al del Primer Jugador (GANAN)
    '1. - Activamos un FOR para verificar las filas del DATAGRIDVIEW_JUGADORES
    '2. - Si el Puntaje es igual al Puntaje del Primer Jugador, cambiamos el Color del NOMBRE y del PUNTAJE a GREENYELLOW
    '3. - Si la función F_Regalo es Falsa, preguntamos si se quiere Publicar el puntaje del Jugador
    '4. - Si la respuesta es AFIRMATIVA, publicamos el puntaje con la función F_Publish
    '5. - Mostramos un mensaje indicando si se pudo o no publicar el puntaje
    '**********************************************************************************************************************************************
    Private Function F_ScoreColors()
        For Each row As DataGridViewRow In DataGridView_Jugadores.Rows
            ' Cell 1 is the name, 2 is Puntaje, 3 is Correctas and 4 is Incorrectas, with column 0
            ' hidden. Every row that ties with row 0 is highlighted, so several winners can be
            ' offered publishing.
            If (Int32.Parse(row.Cells(2).Value) = Int32.Parse(DataGridView_Jugadores.Rows(0).Cells("Puntaje").Value)) Then
                row.Cells(1).Style.ForeColor = Color.GreenYellow
                row.Cells(2).Style.ForeColor = Color.GreenYellow
                ' When TriviaC.F_Regalo("-") returns True, winners are coloured but no publish
                ' prompt is shown.
                If Not (TriviaC.F_Regalo("-") = True) Then
                    If (MsgBox(row.Cells(1).Value & vbCrLf & vbCrLf & _
                        "¿Estás de acuerdo en Publicar tu puntaje? Puedes cancelar la acción en cualquier momento.", MsgBoxStyle.YesNo, "Formulario de Control para " & WELCOME.Title & "") = MsgBoxResult.Yes) Then
                        ' The opponent count sent is Players − 1.
                        If F_Publish(row.Cells(1).Value.ToString, Int32.Parse(row.Cells(3).Value), Int32.Parse(row.Cells(4).Value), (Players - 1), Int32.Parse(row.Cells(2).Value), FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion) = True Then
                            MsgBox(row.Cells(1).Value & vbCrLf & vbCrLf & _
                                   "La información ha sido publicada correctamente", MsgBoxStyle.OkOnly, "Formulario de Control para " & WELCOME.Title & "")
                        Else
                            MsgBox(row.Cells(1).Value & vbCrLf & vbCrLf & _
                                "No está en la WEB" & vbCrLf & vbCrLf & _
                                "El Puntaje del jugador no pudo ser publicado.", MsgBoxStyle.OkOnly, "Formulario de Control para " & WELCOME.Title & "")
                        End If
                    End If
                End If
            End If
        Next
        Return False
    End Function

    '**********************************************************************************************************************************************
    'Esta función nos permite enviar a la página Web de puntajes los datos del Jugador (POST) y devuelve si se publicó correctamente
    '**********************************************************************************************************************************************
    Private Function F_Publish(FP_Usuario As String, FP_Correctas As Integer, FP_Incorrectas As Integer, FP_Contrincantes As Integer, FP_Puntaje As Integer, FP_Version As String) As Boolean

        Dim Resultado As Boolean = False
        Try
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Dim url As String = "https://scores.example/win/Trivia/F_Puntajes.php"
            Dim body As String = "Jugador=" & Net.WebUtility.UrlEncode(FP_Usuario) & "&Correctas=" & FP_Correctas & "&Incorrectas=" & FP_Incorrectas & "&Contrincantes=" & FP_Contrincantes & "&Puntaje=" & FP_Puntaje & "&" & Net.WebUtility.UrlEncode("Versión") & "=" & Net.WebUtility.UrlEncode(FP_Version)
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(url)

            request.Credentials = Nothing
            ' The User-Agent is fixed text and does not change with the version sent in the body.
            CType(request, System.Net.HttpWebRequest).UserAgent = "Trivia Ver 3.0.0446"
            request.Method = "POST"
            Dim bodyBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(body)
            request.ContentType = "application/x-www-form-urlencoded"
            ' ContentLength must equal the number of bytes written, so it is taken from the
            ' encoded array, not the string length.
            request.ContentLength = bodyBytes.Length
            Dim requestStream As System.IO.Stream = request.GetRequestStream()
            requestStream.Write(bodyBytes, 0, bodyBytes.Length)
            requestStream.Close()

            ' GetResponse throws on error HTTP statuses and on network failures. The empty Catch
            ' turns any of these into False.
            Dim response As System.Net.WebResponse = request.GetResponse()
            requestStream = response.GetResponseStream()
            Dim reader = New System.IO.StreamReader(requestStream)
            Dim result As String = reader.ReadToEnd()
            reader.Close()
            requestStream.Close()
            response.Close()
            ' Publishing counts as successful only if the reply text contains "Correcto".
            If (result.Contains("Correcto") = True) Then
                Resultado = True
            End If
        Catch ex As Exception
        End Try
        Return Resultado
    End Function
    '********************************************************************************************************************************************** 
    'Cambiamos el color a ORANGE al pasar el MOUSE por las respuestas
    '**********************************************************************************************************************************************
    Private Sub CheckBox_Respuesta1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Respuesta1.MouseHover
        CheckBox_Respuesta1.ForeColor = Color.Orange
    End Sub
    '********************************************************************************************************************************************** 
    'Restauramos el color WHITE al sacar el MOUSE de las respuestas
    '**********************************************************************************************************************************************
    Private Sub CheckBox_Respuesta1_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Respuesta1.MouseLeave
        CheckBox_Respuesta1.ForeColor = Color.White
    End Sub

    Private Sub CheckBox_Respuesta2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Respuesta2.MouseHover
        CheckBox_Respuesta2.ForeColor = Color.Orange
    End Sub
    Private Sub CheckBox_Respuesta2_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Respuesta2.MouseLeave
        CheckBox_Respuesta2.ForeColor = Color.White
    End Sub
    Private Sub CheckBox_Respuesta3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Respuesta3.MouseHover
        CheckBox_Respuesta3.ForeColor = Color.Orange
    End Sub
    Private Sub CheckBox_Respuesta3_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Respuesta3.MouseLeave
        CheckBox_Respuesta3.ForeColor = Color.White
    End Sub
    Private Sub CheckBox_Respuesta4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Respuesta4.MouseHover
        CheckBox_Respuesta4.ForeColor = Color.Orange
    End Sub
    Private Sub CheckBox_Respuesta4_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Respuesta4.MouseLeave
        CheckBox_Respuesta4.ForeColor = Color.White
    End Sub

End Class
