<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs the real program in this process as `mono Trivia.exe` runs it from its folder: its VB application
' framework (WELCOME first) on a thread of its own. A test acts on the shown forms as a player would, from
' outside, and answers the message boxes itself.
Public Class Programa
    Implements IDisposable

    Public Shared ReadOnly Carpeta As String = GetType(Programa).Assembly.GetCustomAttributes(Of AssemblyMetadataAttribute)().First(Function(a) a.Key = "Programa").Value
    Public Const Sonido = "/tmp/trivia-sound.raw"
    Private ReadOnly Hilo As Threading.Thread

    Public Sub New()
        Environment.CurrentDirectory = Carpeta
        Hilo = New Threading.Thread(Sub()
                                        ' Mono's WindowsFormsSynchronizationContext posts to one control made on the first UI thread of
                                        ' the process; each run here has a thread of its own, so it gets a control of its own.
                                        Dim Destino As New Control()
                                        Destino.CreateControl()
                                        GetType(WindowsFormsSynchronizationContext).GetField("invoke_control", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, Destino)
                                        Global.Trivia.My.MyProject.Application.Run(New String() {})
                                    End Sub)
        Hilo.SetApartmentState(Threading.ApartmentState.STA)
        Hilo.Start()
    End Sub

    ' Whether the program ends within the given seconds.
    Public Function Termina(Optional Segundos As Integer = 10) As Boolean
        Return Hilo.Join(Segundos * 1000)
    End Function

    Public Shared Sub Esperar(Condicion As Func(Of Boolean), Optional Segundos As Integer = 10)
        Dim Limite = Date.Now.AddSeconds(Segundos)
        Do Until Condicion()
            If Date.Now > Limite Then Throw New TimeoutException("La condición no se cumplió a tiempo")
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    Private Shared Function Abiertas() As List(Of Form)
        Return Application.OpenForms.Cast(Of Form)().Where(Function(f) Not f.IsDisposed AndAlso f.Visible).ToList()
    End Function

    ' The shown form of the given type, once it is there.
    Public Function Forma(Of T As Form)(Optional Segundos As Integer = 10) As T
        Dim Encontrada As T = Nothing
        Esperar(Function()
                    Encontrada = Abiertas().OfType(Of T)().FirstOrDefault()
                    Return Encontrada IsNot Nothing
                End Function, Segundos)
        Return Encontrada
    End Function

    ' Runs an action on the program's thread and waits for it.
    Public Function EnPrograma(Of R)(Control As Control, Accion As Func(Of R)) As R
        Return CType(Control.Invoke(Accion), R)
    End Function

    ' Clicks a control, or a menu option, with the mouse on the display the program shows on.
    Public Sub Clic(Control As Control)
        Clic(Control, New Rectangle(Point.Empty, Control.Size))
    End Sub

    Public Sub Clic(Opcion As ToolStripItem)
        Clic(Opcion.Owner, Opcion.Bounds)
    End Sub

    Private Sub Clic(Control As Control, Zona As Rectangle)
        Dim Centro = EnPrograma(Control, Function() Control.PointToScreen(New Point(Zona.X + Zona.Width \ 2, Zona.Y + Zona.Height \ 2)))
        Process.Start("xdotool", $"mousemove {Centro.X - 1} {Centro.Y} sleep 0.3 mousemove {Centro.X} {Centro.Y} sleep 0.2 click 1").WaitForExit()
    End Sub

    Public Sub Escribir(Caja As TextBox, Texto As String)
        Caja.Invoke(New Action(Sub() Caja.Text = Texto))
    End Sub

    ' Presses Enter in a box. Mono does not raise PreviewKeyDown inside the program's DoEvents waits, so the
    ' test raises it as Windows would.
    Public Sub Enter(Caja As TextBox)
        Caja.BeginInvoke(New Action(Sub() GetType(Control).GetMethod("OnPreviewKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Caja, {New PreviewKeyDownEventArgs(Keys.Enter)})))
    End Sub

    ' Waits for a message box, answers it, and returns its title and text as "title | text".
    Public Function Mensaje(Respuesta As DialogResult, Optional Segundos As Integer = 10) As String
        Dim Caja As Form = Nothing
        Esperar(Function()
                    Caja = Abiertas().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                    Return Caja IsNot Nothing
                End Function, Segundos)
        Dim Texto = EnPrograma(Caja, Function() Caja.Text & " | " & CStr(Caja.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Caja)))
        Dim Boton = EnPrograma(Caja, Function() Caja.Controls.OfType(Of Button)().First(Function(b) b.Text = Respuesta.ToString()))
        Boton.BeginInvoke(New Action(AddressOf Boton.PerformClick))
        Esperar(Function() Caja.IsDisposed OrElse Not Caja.Visible)
        Return Texto
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Hilo.Join(0) Then Return
        For Each F In Abiertas()
            F.BeginInvoke(New Action(AddressOf F.Dispose))
        Next
        Esperar(Function() Abiertas().Count = 0)
        Hilo.Abort()
        Hilo.Join(5000)
    End Sub
End Class
