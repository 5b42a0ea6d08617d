' Stand-in for the author's site and the game's scores page: a small HTTP server on 127.0.0.1 only.
' It serves the files of its folder, and at /win/Trivia/F_Puntajes.php it reads the posted form, records each
' well-formed score in its record file and answers "Correcto", or says what is wrong. The program reaches it
' through TRIVIA_WEBSITE, or as its proxy through http_proxy (the request line then holds the full address).
' The scores page is https://scores.example/ only: a CONNECT through the proxy gets a TLS tunnel with the
' certificate that stubs/Sitio/certificado makes, and only requests inside it reach the page.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text

Public Class Sitio
    Private ReadOnly Escucha As TcpListener
    Private ReadOnly Carpeta As String
    Private ReadOnly Registro As String
    Private ReadOnly Certificado As X509Certificate2
    ' The form fields of a score.
    Private Shared ReadOnly Campos As String() = {"Jugador", "Correctas", "Incorrectas", "Contrincantes", "Puntaje", "Versión"}
    Private Shared ReadOnly Numeros As String() = {"Correctas", "Incorrectas", "Contrincantes", "Puntaje"}

    Public Sub New(Puerto As Integer, Carpeta As String, Registro As String, Certificado As String)
        Me.Carpeta = Carpeta
        Me.Registro = Registro
        Me.Certificado = New X509Certificate2(Certificado, "")
        Escucha = New TcpListener(IPAddress.Loopback, Puerto)
        Escucha.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        Escucha.Start()
        Dim Hilo As New Threading.Thread(AddressOf Atender) With {.IsBackground = True}
        Hilo.Start()
    End Sub

    Public Sub Detener()
        Escucha.Stop()
    End Sub

    Private Sub Atender()
        Try
            Do
                Using Cliente = Escucha.AcceptTcpClient(), Flujo = Cliente.GetStream()
                    Try
                        Responder(Flujo)
                    Catch ex As IOException
                    End Try
                End Using
            Loop
        Catch ex As SocketException
            ' Detener
        End Try
    End Sub

    Private Sub Responder(Flujo As Stream)
        Dim Lector As New StreamReader(Flujo, Encoding.ASCII)
        Dim Peticion = Lector.ReadLine()
        If Peticion Is Nothing Then Return
        Dim Partes = Peticion.Split(" "c)
        Dim Ruta = If(Partes(1).StartsWith("http"), New Uri(Partes(1)).AbsolutePath, Partes(1).Split("?"c)(0))
        Dim Largo = 0
        Do
            Dim Cabecera = Lector.ReadLine()
            If String.IsNullOrEmpty(Cabecera) Then Exit Do
            If Cabecera.StartsWith("Content-Length:", StringComparison.OrdinalIgnoreCase) Then Largo = CInt(Cabecera.Substring(15))
            If Cabecera.Equals("Expect: 100-continue", StringComparison.OrdinalIgnoreCase) Then Enviar(Flujo, "100 Continue", Nothing)
        Loop
        If Partes(0) = "CONNECT" Then
            Enviar(Flujo, "200 Connection established", Nothing)
            Using Tunel As New SslStream(Flujo)
                Tunel.AuthenticateAsServer(Certificado)
                Responder(Tunel)
            End Using
            Return
        End If
        Dim Cuerpo(Largo - 1) As Char
        Dim Leidos = 0
        Do While Leidos < Largo
            Leidos += Lector.Read(Cuerpo, Leidos, Largo - Leidos)
        Loop
        If Partes(0) = "POST" AndAlso Ruta = "/win/Trivia/F_Puntajes.php" AndAlso TypeOf Flujo Is SslStream Then
            Publicar(New String(Cuerpo), Flujo)
        Else
            Dim Archivo = Path.Combine(Carpeta, Uri.UnescapeDataString(Ruta).TrimStart("/"c))
            If File.Exists(Archivo) Then
                Enviar(Flujo, "200 OK", File.ReadAllBytes(Archivo))
            Else
                Enviar(Flujo, "404 Not Found", Encoding.UTF8.GetBytes("No existe: " & Ruta))
            End If
        End If
    End Sub

    Private Sub Publicar(Formulario As String, Flujo As Stream)
        Dim Valores As New Dictionary(Of String, String)
        For Each Par In Formulario.Split("&"c)
            Dim Partes = Par.Split({"="c}, 2)
            If Partes.Length = 2 Then Valores(Uri.UnescapeDataString(Partes(0))) = Uri.UnescapeDataString(Partes(1).Replace("+", " "))
        Next
        Dim Numero As Integer
        For Each Campo In Campos
            Dim Valor As String = Nothing
            If Not Valores.TryGetValue(Campo, Valor) OrElse Valor = "" OrElse (Numeros.Contains(Campo) AndAlso Not Integer.TryParse(Valor, Numero)) Then
                Enviar(Flujo, "400 Bad Request", Encoding.UTF8.GetBytes("Falta o no vale el campo " & Campo))
                Return
            End If
        Next
        File.AppendAllText(Registro, String.Join(vbTab, Campos.Select(Function(Campo) Valores(Campo))) & vbLf)
        Enviar(Flujo, "200 OK", Encoding.UTF8.GetBytes("Correcto: puntaje publicado"))
    End Sub

    Private Shared Sub Enviar(Flujo As Stream, Estado As String, Cuerpo As Byte())
        Dim Cabecera = "HTTP/1.1 " & Estado & vbCrLf & If(Cuerpo Is Nothing, "", "Content-Length: " & Cuerpo.Length & vbCrLf & "Connection: close" & vbCrLf) & vbCrLf
        Dim Bytes = Encoding.ASCII.GetBytes(Cabecera)
        Flujo.Write(Bytes, 0, Bytes.Length)
        If Cuerpo IsNot Nothing Then Flujo.Write(Cuerpo, 0, Cuerpo.Length)
    End Sub
End Class

' mono Sitio.exe PUERTO CARPETA REGISTRO CERTIFICADO
Public Module Programa
    Public Sub Main(Argumentos As String())
        Dim Servidor As New Sitio(CInt(Argumentos(0)), Argumentos(1), Argumentos(2), Argumentos(3))
        Console.WriteLine("Sitio en http://127.0.0.1:" & Argumentos(0) & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
