Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Public Class WELCOME
    Public Title = "Trivia"
    Public ProgramaXML = "Trivia/Preguntas.xml"
    Dim ConfigData_File As StreamWriter
    Dim utf8WithoutBom As New UTF8Encoding(False)
    Private DES As New TripleDESCryptoServiceProvider
    Private MD5 As New MD5CryptoServiceProvider
    Dim Unknown = "Unknown"
    Public Wait_Stop = False
    Dim Wait_Running = False
    Dim Questions_Total = ""
    Public WebsiteSSL = If(Environment.GetEnvironmentVariable("TRIVIA_WEBSITE"), "https://trivia.example/")
    Dim TriviaC_File = "Trivia/DLLs/TriviaC.dll"
    Dim TriviaC_Version = "1.0.0.3"
    Dim TriviaC As New TriviaC.TriviaC_DLL()
    Dim TriviaQ_File = "Trivia/DLLs/TriviaQ.dll"
    Dim TriviaQ_Version = "1.0.0.3"
    Dim TriviaQ As New TriviaQ.TriviaQ_DLL()
    Dim TriviaS_File = "Trivia/DLLs/TriviaS.dll"
    Dim TriviaS_Version = "1.0.0.12"
    Dim TriviaS As New TriviaS.TriviaS_DLL()
    Public Fecha_Version = "Trivia"
    Public DateTime_Version = "2020-01-01"
    Dim TriviaLicense = "Trivia"
    ''' <summary>
    ''' Builds a string that identifies this PC from its video hardware: runs wmic to list the video
    ''' controller names, removes the "Name" column header, trims and upper-cases the rest, and
    ''' wraps it between TriviaC.F_Start("WM") and TriviaQ.F_End("IC"). ReadToEnd blocks until wmic
    ''' closes its output, so Load waits for the process each time this is called.
    ''' </summary>
    Private Function F_GetU() As String
        Dim strvolserial As String = ""

        Dim ps As New System.Diagnostics.ProcessStartInfo("wmic", "PATH win32_VideoController GET name")
        ps.RedirectStandardOutput = True
        ps.UseShellExecute = False
        ps.CreateNoWindow = True
        Dim p As New System.Diagnostics.Process()
        p.StartInfo = ps
        p.Start() 'wmic path win32_VideoController get name
        strvolserial = TriviaC.F_Start("WM") & p.StandardOutput.ReadToEnd().Replace("Name", String.Empty).Trim.ToUpper & TriviaQ.F_End("IC")
        Return strvolserial
    End Function
    ''' <summary>
    ''' Hashes the ASCII bytes of the key text; the 16-byte MD5 result is what F_Code and F_Check
    ''' assign as the TripleDES key.
    ''' </summary>
    Private Function MD5Hash(ByVal value As String) As Byte()
        Return MD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(value))
    End Function
    ''' <summary>
    ''' Encrypts text with TripleDES in ECB mode, using the MD5 of Key as the key, and returns
    ''' Base64. The shared DES instance has its Key and Mode reset on every call, so F_Code and
    ''' F_Check can alternate keys. Any exception returns "Unknown" instead of throwing.
    ''' </summary>
    Private Function F_Code(ByVal StringInput As String, ByVal Key As String) As String
        Dim BytesResult As String = Unknown
        Try
            DES.Key = MD5Hash(Key)
            DES.Mode = CipherMode.ECB
            Dim DataBuffer As Byte() = ASCIIEncoding.ASCII.GetBytes(StringInput)
            BytesResult = Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(DataBuffer, 0, DataBuffer.Length))
        Catch ex As Exception
            ' NADA //////////
        End Try
        Return BytesResult
    End Function
    ''' <summary>
    ''' Reverses F_Code: decodes the Base64, decrypts with the MD5 of Key, and reads the bytes as
    ''' ASCII. Bad Base64, a wrong key or bad padding all end in the catch, and "Unknown" is
    ''' returned.
    ''' </summary>
    Private Function F_Check(ByVal StringInput As String, ByVal Key As String) As String
        Dim StringResult As String = Unknown
        Try
            DES.Key = MD5Hash(Key)
            DES.Mode = CipherMode.ECB
            Dim DataBuffer As Byte() = Convert.FromBase64String(StringInput)
            StringResult = ASCIIEncoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(DataBuffer, 0, DataBuffer.Length))
        Catch ex As Exception
            ' NADA //////////
        End Try
        Return StringResult
    End Function
    ''' <summary>
    ''' Blocks Load while the BOX form is shown, pumping messages every 10 ms so BOX and this form
    ''' stay responsive. _i is set to 0 at the top of each pass, so the counter never passes 5. The
    ''' loop ends only when BOX.BOX_Exit or Wait_Stop is true. Wait_Running tells the exit button
    ''' whether it may close the form directly.
    ''' </summary>
    Private Sub Wait()
        Wait_Running = True : Dim _i As Integer = 0
        Do : _i = 0
            If BOX.BOX_Exit = True Or Wait_Stop = True Then
                Wait_Running = False : Exit Sub
            End If
            Threading.Thread.Sleep(10) : Application.DoEvents()
            _i += 1 : If _i > 5 Then Exit Do
        Loop
    End Sub
    Private Sub WELCOME_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any missing or wrong-version DLL shows its path, closes the form and leaves Load. Files
        ' are checked for existence in C, Q, S order, and then for exact FileVersion matches in
        ' the same order.
        TriviaS.F_Welcome()

        ' COMPROBAR EXISTENCIA E INTEGRIDAD DE DLLs /////////////////////////////////

        If My.Computer.FileSystem.FileExists(TriviaC_File) = True Then
            If My.Computer.FileSystem.FileExists(TriviaQ_File) = True Then
                If My.Computer.FileSystem.FileExists(TriviaS_File) = True Then

                    If FileVersionInfo.GetVersionInfo(TriviaC_File).FileVersion = TriviaC_Version Then
                        If FileVersionInfo.GetVersionInfo(TriviaQ_File).FileVersion = TriviaQ_Version Then
                            If FileVersionInfo.GetVersionInfo(TriviaS_File).FileVersion = TriviaS_Version Then
                                ' NADA //////////
                            Else : MsgBox(TriviaS_File & " Versión Incorrecta: " & TriviaS_Version & ".", MsgBoxStyle.OkOnly, "Error - " & Title & "") : Me.Close() : Exit Sub
                            End If
                        Else : MsgBox(TriviaQ_File & " Versión Incorrecta: " & TriviaQ_Version & ".", MsgBoxStyle.OkOnly, "Error - " & Title & "") : Me.Close() : Exit Sub
                        End If
                    Else : MsgBox(TriviaC_File & " Versión Incorrecta: " & TriviaC_Version & ".", MsgBoxStyle.OkOnly, "Error - " & Title & "") : Me.Close() : Exit Sub
                    End If

                Else : MsgBox(TriviaS_File, MsgBoxStyle.OkOnly, "Error - " & Title & "") : Me.Close() : Exit Sub
                End If
            Else : MsgBox(TriviaQ_File, MsgBoxStyle.OkOnly, "Error - " & Title & "") : Me.Close() : Exit Sub
            End If
        Else : MsgBox(TriviaC_File, MsgBoxStyle.OkOnly, "Error - " & Title & "") : Me.Close() : Exit Sub
        End If

        ' An empty string from F_TablaPreguntas means there is no question database.
        Questions_Total = TriviaQ.F_TablaPreguntas
        If Questions_Total <> "" Then
            ' The division gives a Double, which is turned into text in the current culture. For
            ' example, 130 / 25 = 5.2 becomes "5,2" or "5.2". Either separator gives 5 * 25 = 125
            ' active questions and the "Lite" edition. An exact multiple such as 100 gives "4",
            ' which stays "Unknown" and shows 4 * 25 - 5 = 95.
            Dim Questions_Blocks As String = Int32.Parse(Questions_Total) / 25 : Dim Questions_Active = 0 : Dim Questions_Edition = "Unknown"
            If Questions_Blocks.Contains(",") Then Questions_Active = Int32.Parse(Split(Questions_Blocks, ",")(0)) * 25 : Questions_Edition = "Lite"
            If Questions_Blocks.Contains(".") Then Questions_Active = Int32.Parse(Split(Questions_Blocks, ".")(0)) * 25 : Questions_Edition = "Lite"
            If Questions_Edition = "Unknown" Then Questions_Active = Int32.Parse(Questions_Blocks) * 25 - 5
            Label_Preguntas.Text = "Trivia: " & Questions_Active & " Preguntas activas"
        Else : Label_Preguntas.Text = "Trivia: No hay base datos"
        End If

        If TriviaC.F_Regalo = True Then
            Label_Prohibido.Text = "Licencia creada con el fin de regalar a nuestro/a amig@"
            Label_Creador.Text = "Creador original: BrariLio - Copia Regalable"
        Else
            If TriviaLicense = "Lite" Then
                Label_Prohibido.Text = "Licencia Lite / Copia Ilegal Prohibida"
            Else : Label_Prohibido.Text = "Creador original: BrariLio - Copia Ilegal Prohibida"
            End If
            Label_Creador.Text = "Creador original: BrariLio"
        End If

        ' For a Lite licence, an empty licence file is created if none exists. If it can't be
        ' created, the user is asked to run the program as administrator.
        If TriviaLicense = "Lite" Then
            If My.Computer.FileSystem.FileExists("Trivia\_Conf\License") = False Then
                Try
                    ConfigData_File = My.Computer.FileSystem.OpenTextFileWriter("Trivia\_Conf\License", True, utf8WithoutBom) : ConfigData_File.AutoFlush = True : ConfigData_File.Close()
                Catch ex As Exception
                    MsgBox("No tienes permiso para configurar/usar el Trivia:" + vbCr + vbCr + "Inicia el Trivia como Administrador:", MsgBoxStyle.OkOnly, "Error - " & Title & "")
                End Try
            End If

            If My.Computer.FileSystem.FileExists("Trivia\_Conf\License") = True Then
                Dim GetUser = My.Computer.FileSystem.ReadAllText("Trivia\_Conf\License")
                ' The file must hold this PC's hardware string, encrypted with the "-License-"
                ' key. A file that fails to decrypt gives "Unknown", which never equals the
                ' hardware string, so the BOX prompt appears.
                If F_GetU() <> F_Check(GetUser, "-License-") Then
                    BOX.Text = "Prohibido - " & Title
                    BOX.Label_Text0.ForeColor = Color.White : BOX.Label_Text0.Text = "Prohibido hacer Copia Privada sin Licencia" : BOX.Label_Text0.Visible = True
                    ' Shows the user the hardware string encrypted under the different
                    ' "-Hardware-" key, as the code tied to this PC.
                    BOX.TextBox_Codigo.Text = F_Code(F_GetU(), "-Hardware-") : BOX.TextBox_Codigo.Visible = True
                    BOX.Label_Text3.ForeColor = Color.White : BOX.Label_Text3.Text = "Codigo Unico vinculado a esta PC:" : BOX.Label_Text3.Visible = True
                    ' This form hides and Load stays inside Wait until BOX sets BOX_Exit or
                    ' Wait_Stop is set. BOX is then closed, and the form closes only if the exit
                    ' was requested through Wait_Stop.
                    BOX.TextBox_Licencia.Visible = True : BOX.PictureBox_Continuar.Visible = True : Me.Hide() : BOX.Show()
                    Wait() : BOX.Close()
                    If Wait_Stop = True Then Me.Close()
                End If
            End If
        End If

        ' Hides the window's control box, so the Salir picture box is the way out. The title shows
        ' the executable's file version.
        ControlBox = False : Text = Title & " - " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
    End Sub
    Private Sub PictureBox_Entrar_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox_Entrar.Click
        ' Calls F_Stop and F_Beep on the TriviaS object before opening the TRIVIA form.
        TriviaS.F_Stop() : TriviaS.F_Beep()
        TRIVIA.Show() : TRIVIA.Focus()
    End Sub
    Private Sub PictureBox_Entrar_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureBox_Entrar.MouseHover
        ' A new Bitmap is made from the resource on each hover and leave event, swapping between
        ' the normal and highlighted images.
        PictureBox_Entrar.Image = New Bitmap(My.Resources.Resources.Img_Entrar2)
        ToolTip.SetToolTip(Me.PictureBox_Entrar, "Pulsar para jugar ahora")
    End Sub
    Private Sub PictureBox_Entrar_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PictureBox_Entrar.MouseLeave
        PictureBox_Entrar.Image = New Bitmap(My.Resources.Resources.Img_Entrar)
    End Sub
    Private Sub PictureBox_Salir_Click(sender As Object, e As EventArgs) Handles PictureBox_Salir.Click
        TriviaS.F_Stop() : TriviaS.F_Beep()
        If MsgBox("¿Preferirias tomar un descanso?", MsgBoxStyle.YesNo, "Salir - " & Title & "") = MsgBoxResult.Yes Then
            ' When Wait is running, the form is not closed here. Setting Wait_Stop makes Wait
            ' return, and Load then closes BOX and this form.
            Wait_Stop = True : If Wait_Running = False Then Me.Close()
        End If
    End Sub
    Private Sub PictureBox_Salir_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureBox_Salir.MouseHover
        PictureBox_Salir.Image = New Bitmap(My.Resources.Resources.Img_Salir2)
        ToolTip.SetToolTip(Me.PictureBox_Salir, "Pulsar para salir del juego")
    End Sub
    Private Sub PictureBox_Salir_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PictureBox_Salir.MouseLeave
        PictureBox_Salir.Image = New Bitmap(My.Resources.Resources.Img_Salir)
    End Sub
End Class
