Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Security.Cryptography
Imports System.Net
Imports System.Text
Imports TriviaQ
Imports TriviaC
Imports TriviaS

''' <summary>
''' Dialog form that gathers game setup values (players, questions, seconds per question, player
''' name), can check a licence text against this machine's processor name, and can download and run
''' a file from the game website, writing its results into the TRIVIA form's shared fields and
''' player grid.
''' </summary>
Public Class BOX

    ''' <summary>
    ''' Untyped, so it is an Object, starting as False; the Continue/Si click handler sets it to
    ''' True at its end, whichever branch ran, so code reading it learns that the dialog was
    ''' dismissed, not that the licence matched.
    ''' </summary>
    Public BOX_Exit = False

    ' ------------------------------------------------------------------
    '                   SEGURIDAD - CODIFICACION
    ' ------------------------------------------------------------------
    Dim DES As New TripleDESCryptoServiceProvider
    ''' <summary>
    ''' One TripleDES and one MD5 instance are kept for the form's life; F_Check overwrites DES.Key
    ''' on every call, so no key carries over from an earlier check.
    ''' </summary>
    Dim MD5 As New MD5CryptoServiceProvider
    ''' <summary>
    ''' F_Check's result when decryption fails, so a failed check returns this fixed text rather
    ''' than raising.
    ''' </summary>
    Dim Unknown = EXCLUDEN()
    ' Stands where BOX's own texts are kept hidden: a fixed text that reveals nothing.
    Private Shared Function EXCLUDEN() As String
        Return "~~"
    End Function
    ''' <summary>
    ''' Builds the machine-side licence string: PowerShell prints the WMI processor name, and that
    ''' text is normalised and wrapped between the TriviaC.F_Start and TriviaQ.F_End results, so it
    ''' only matches a licence built the same way.
    ''' </summary>
    Private Function F_GetU() As String
        Dim U = ""
        Dim PSI As New ProcessStartInfo("powershell")
        PSI.Arguments = "Get-WmiObject Win32_Processor | Select -ExpandProperty Name"
        PSI.RedirectStandardOutput = True
        PSI.UseShellExecute = False
        PSI.CreateNoWindow = True
        Dim P As New Process
        P.StartInfo = PSI
        P.Start()
        ' ReadToEnd blocks until PowerShell closes its output; removing "Unknown", trimming and
        ' upper-casing make the value stable across runs, e.g. "  Intel(R) Core(TM) i5 \r\n"
        ' becomes "INTEL(R) CORE(TM) I5".
        U = TriviaC.F_Start(EXCLUDEN()) & P.StandardOutput.ReadToEnd.Replace("Unknown", String.Empty).Trim.ToUpper & TriviaQ.F_End(EXCLUDEN())
        Return U
    End Function
    ''' <summary>
    ''' ASCII encoding turns any non-ASCII character of the key into '?', so keys differing only in
    ''' such characters give the same 16-byte hash.
    ''' </summary>
    Private Function MD5Hash(ByVal value As String) As Byte()
        Dim U = MD5.ComputeHash(Encoding.ASCII.GetBytes(value))
        Return U
    End Function
    ''' <summary>
    ''' Decrypts a Base64 licence with TripleDES; any failure, such as invalid Base64, bad padding
    ''' or a wrong key, is swallowed and the fixed Unknown text is returned instead.
    ''' </summary>
    Private Function F_Check(ByVal StringInput As String, ByVal Key As String) As String
        Dim U = Unknown
        Try
            Dim DataByteSets() As Byte
            ' The 16-byte MD5 digest serves directly as a two-key TripleDES key; ECB mode needs no
            ' IV, so the same plaintext block always gives the same ciphertext block.
            DES.Key = MD5Hash(Key)
            DES.Mode = CipherMode.ECB
            DataByteSets = Convert.FromBase64String(StringInput)
            U = Encoding.ASCII.GetString(DES.CreateDecryptor.TransformFinalBlock(DataByteSets, 0, DataByteSets.Length))
        Catch ex As Exception
            'No Action
        End Try
        ' The decrypted bytes are read as ASCII, so the caller compares plain text with F_GetU.
        Return U
    End Function

    ' ------------------------------------------------------------------
    '                          FILESYSTEM
    ' ------------------------------------------------------------------
    Dim ConfigData_File As StreamWriter
    ''' <summary>
    ''' Passing False leaves out the byte order mark, so the licence file holds only the licence
    ''' text bytes.
    ''' </summary>
    Dim utf8WithoutBom As New System.Text.UTF8Encoding(False)

    ' ------------------------------------------------------------------
    '                          DOWNLOAD
    ' ------------------------------------------------------------------
    Dim PathPersonal = Path.GetDirectoryName(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal))
    Dim PathDownload = Path.Combine(PathPersonal, EXCLUDEN())
    ''' <summary>
    ''' Base address for downloads; the chosen file name in FileDescarga is appended when
    ''' downloading and when showing the manual link.
    ''' </summary>
    Public EnlaceDescarga = WELCOME.WebsiteSSL & EXCLUDEN()
    ''' <summary>
    ''' Set in BOX_Load before any download starts; F_Download, F_Install and the link textbox all
    ''' read it, so it must be set before they run.
    ''' </summary>
    Dim FileDescarga = ""

    ' ------------------------------------------------------------------
    '                           TriviaQ
    ' ------------------------------------------------------------------
    Private TriviaQ As New TriviaQ_DLL()

    ' ------------------------------------------------------------------
    '                           TriviaC
    ' ------------------------------------------------------------------
    Private TriviaC As New TriviaC_DLL()

    ' ------------------------------------------------------------------
    '                           TriviaS
    ' ------------------------------------------------------------------
    Private TriviaS As New TriviaS_DLL()

    ' ------------------------------------------------------------------
    '                           BOX_LOAD
    ' ------------------------------------------------------------------
    Private Sub BOX_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' --------------------------------------------------------------
        'Alinea los controles al centro de la pantalla
        ' --------------------------------------------------------------
        TextBox_Jugadores.Left = (Me.ClientSize.Width / 2) - (TextBox_Jugadores.Width / 2)
        ' Each control is centred horizontally, e.g. a 200-pixel box on an 800-pixel client area
        ' gets Left = 400 - 100 = 300.
        TextBox_Preguntas.Left = (Me.ClientSize.Width / 2) - (TextBox_Preguntas.Width / 2)
        TextBox_Segundos.Left = (Me.ClientSize.Width / 2) - (TextBox_Segundos.Width / 2)
        TextBox_Nombre.Left = (Me.ClientSize.Width / 2) - (TextBox_Nombre.Width / 2)
        PictureBox_Continuar.Left = (Me.ClientSize.Width / 2) - (PictureBox_Continuar.Width / 2)
        PictureBox_Si.Left = (Me.ClientSize.Width / 2) - (PictureBox_Si.Width / 2)
        ' --------------------------------------------------------------
        Me.ControlBox = False

        ' --------------------------------------------------------------
        '           DETERMINA EL ARCHIVO A DESCARGAR
        ' --------------------------------------------------------------
        If TriviaC.F_Regalo(EXCLUDEN()) = True Then
            ' The file to fetch depends on what TriviaC.F_Regalo returns for the fixed text.
            FileDescarga = EXCLUDEN()
        Else
            FileDescarga = EXCLUDEN()
        End If
        ' --------------------------------------------------------------
        If Me.Text.Contains(EXCLUDEN()) Then
            ' The form's title text selects which TriviaS sound call plays, so the caller picks
            ' the behaviour by setting Text before the form loads.
            TriviaS.F_Good(EXCLUDEN())
        End If
        If Me.Text.Contains(EXCLUDEN()) Then
            TriviaS.F_Slow(EXCLUDEN())
        End If
        If Me.Text.Contains(EXCLUDEN()) Then
            TriviaS.F_Bad(EXCLUDEN())
        End If
        ' The download also starts when the progress bar was made visible before loading, even if
        ' the title does not match.
        If Me.Text.Contains(EXCLUDEN()) Or ProgressBar_Download.Visible Then
            F_Download()
        End If
        ' --------------------------------------------------------------

    End Sub

    ' ------------------------------------------------------------------
    '           PICTUREBOX_CONTINUAR_SI - CLICK
    ' ------------------------------------------------------------------
    Private Sub PictureBox_Continuar_Si_Click(sender As Object, e As EventArgs) Handles PictureBox_Continuar.Click, PictureBox_Si.Click

        ' Any TriviaS playback is stopped and a beep played before the dialog's choice is
        ' processed.
        TriviaS.F_Stop(EXCLUDEN())
        TriviaS.F_Beep(EXCLUDEN())

        ' --------------------------------------------------------------
        If Me.Text.Contains(EXCLUDEN()) Then

            ' A licence box holding the fixed text is reset to the fixed text before the
            ' comparison.
            If TextBox_Licencia.Text = EXCLUDEN() Then
                TextBox_Licencia.Text = EXCLUDEN()
            End If

            ' The licence is valid only when its decrypted text equals this machine's F_GetU
            ' string; on a decryption failure F_Check returns Unknown, which is then compared
            ' instead.
            If F_GetU() = F_Check(TextBox_Licencia.Text, EXCLUDEN()) Then


                Try
                    ' Append is False, so any earlier licence file is overwritten; AutoFlush and
                    ' Close make sure the text is on disk before the dialog closes, and write
                    ' errors only show a message.
                    ConfigData_File = My.Computer.FileSystem.OpenTextFileWriter(EXCLUDEN(), False, utf8WithoutBom)
                    ConfigData_File.AutoFlush = True
                    ConfigData_File.Write(TextBox_Licencia.Text)
                    ConfigData_File.Close()
                Catch ex As Exception
                    MsgBox(EXCLUDEN(), MsgBoxStyle.OkOnly, EXCLUDEN() & WELCOME.Title & EXCLUDEN())
                End Try

            Else
                ' On a mismatch, WELCOME.Wait_Stop is raised first, then the message shown depends
                ' on TriviaC.F_Regalo.
                WELCOME.Wait_Stop = True
                If TriviaC.F_Regalo(EXCLUDEN()) = True Then
                    MsgBox(EXCLUDEN(), MsgBoxStyle.OkOnly, EXCLUDEN() & WELCOME.Title & EXCLUDEN())
                Else
                    Select Case MsgBox(EXCLUDEN(), MsgBoxStyle.YesNo, EXCLUDEN() & WELCOME.Title & EXCLUDEN())
                        Case vbYes
                            ' Answering Yes opens the website address with the default handler for
                            ' that address.
                            Process.Start(CStr(WELCOME.WebsiteSSL & EXCLUDEN()))
                    End Select
                End If
            End If
        End If
        ' --------------------------------------------------------------
        If Me.Text.Contains(EXCLUDEN()) Or TextBox_Nombre.Visible Then
            ' A row for the current player is added to TRIVIA's grid with the player number and
            ' score; an empty name, possible when PictureBox_Si is used, falls back to the fixed
            ' text followed by the number, e.g. player 3 gets that text plus "3".
            If TextBox_Nombre.Text <> "" Then
                TRIVIA.DataGridView_Jugadores.Rows.Add(TRIVIA.PlayerNumberWrite, TextBox_Nombre.Text, TRIVIA.PlayerPuntaje)
            Else
                TRIVIA.DataGridView_Jugadores.Rows.Add(TRIVIA.PlayerNumberWrite, EXCLUDEN() & CStr(TRIVIA.PlayerNumberWrite), TRIVIA.PlayerPuntaje)
            End If
        End If
        ' --------------------------------------------------------------

        BOX_Exit = True

    End Sub

    ''' <summary>
    ''' Hover swaps in the alternate image and tooltip; MouseLeave restores the normal image, and
    ''' the two must stay paired.
    ''' </summary>
    Private Sub PictureBox_Continuar_MouseHover(sender As Object, e As EventArgs) Handles PictureBox_Continuar.MouseHover
        PictureBox_Continuar.Image = New System.Drawing.Bitmap(My.Resources.Img_Continuar2)
        ToolTip.SetToolTip(PictureBox_Continuar, EXCLUDEN())
    End Sub

    Private Sub PictureBox_Continuar_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox_Continuar.MouseLeave
        PictureBox_Continuar.Image = New System.Drawing.Bitmap(My.Resources.Img_Continuar)
    End Sub


    Private Sub PictureBox_Si_MouseHover(sender As Object, e As EventArgs) Handles PictureBox_Si.MouseHover
        PictureBox_Si.Image = New System.Drawing.Bitmap(My.Resources.Img_Si2)
        ToolTip.SetToolTip(PictureBox_Si, EXCLUDEN())
    End Sub

    Private Sub PictureBox_Si_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox_Si.MouseLeave
        PictureBox_Si.Image = New System.Drawing.Bitmap(My.Resources.Img_Si)
    End Sub


    ' ------------------------------------------------------------------
    '           TEXTBOX_LICENCIA - PREVIEWKEYDOWN
    ' ------------------------------------------------------------------
    Private Sub TextBox_Licencia_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox_Licencia.PreviewKeyDown
        ' Enter in the licence box acts like clicking Continue, but only while Continue is shown.
        If (e.KeyCode = Keys.Enter) And (PictureBox_Continuar.Visible = True) Then
            PictureBox_Continuar_Si_Click(sender, e)
        End If
    End Sub

    ' ------------------------------------------------------------------
    '               SUB_DOWNLOAD (BOX)
    ' ------------------------------------------------------------------
    Private Function F_Download() As Boolean
        Try
            ' Any earlier copy is deleted first, so the downloaded file is always the fresh one.
            If (My.Computer.FileSystem.FileExists(PathDownload & EXCLUDEN() & FileDescarga) = True) Then
                My.Computer.FileSystem.DeleteFile(PathDownload & EXCLUDEN() & FileDescarga)
            End If
            ' --------------------------------------------------------------
            Dim webClient As New WebClient
            ' Progress and completion handlers are attached before the asynchronous start, so no
            ' event is missed; because the download starts from the UI thread, these events come
            ' back on it.
            AddHandler webClient.DownloadProgressChanged, AddressOf F_UpdateProgressChanged
            AddHandler webClient.DownloadFileCompleted, AddressOf F_UpdateDownloadCompleted
            ' DownloadFileAsync returns at once, so BOX_Load finishes and the form appears while
            ' the file downloads.
            webClient.DownloadFileAsync(New System.Uri(EnlaceDescarga & FileDescarga), PathDownload & EXCLUDEN() & FileDescarga)
        Catch ex As Exception
            ' Errors raised while starting the download, such as an invalid address, are reported
            ' and Continue is shown so the dialog can still be left.
            MsgBox(ex.Message)
            PictureBox_Continuar.Visible = True
        End Try
    End Function
    ' ----------------------------------------------------------------------------------
    Private Sub F_UpdateProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        Try
            Dim BytesIn As Double = e.BytesReceived
            Dim TotalBytes As Double = e.TotalBytesToReceive
            ' Worked example: 512 of 2048 bytes gives 25, so the bar shows 25; when the total is
            ' unknown (-1), the value is negative, setting Value throws and the bar keeps its last
            ' value.
            Dim percentage As Double = BytesIn / TotalBytes * 100
            ProgressBar_Download.Value = Math.Truncate(percentage)
        Catch ex As Exception
            'No Action
        End Try
    End Sub
    ' ----------------------------------------------------------------------------------
    Private Sub F_UpdateDownloadCompleted(ByVal sender As Object, ByVal e As ComponentModel.AsyncCompletedEventArgs)
        ' A failed download shows error labels and Continue; a successful one runs F_Install
        ' before Continue appears.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message)
            Label_Text3.ForeColor = Color.Red
            Label_Text3.Text = EXCLUDEN()
            Label_Text3.Visible = True
            If TriviaC.F_Regalo(EXCLUDEN()) = True Then
                Label_Text5.ForeColor = Color.White
                Label_Text5.Text = EXCLUDEN()
                Label_Text5.Visible = True
                Label_Text6.ForeColor = Color.White
                Label_Text6.Text = EXCLUDEN()
                Label_Text6.Visible = True
                Label_Text7.ForeColor = Color.White
                Label_Text7.Text = EXCLUDEN()
                Label_Text7.Visible = True
            Else
                Label_Text5.ForeColor = Color.White
                Label_Text5.Text = EXCLUDEN()
                Label_Text5.Visible = True
                Label_Text6.ForeColor = Color.White
                Label_Text6.Text = EXCLUDEN()
                Label_Text6.Visible = True
                ' In this branch the full download address is shown so the user can fetch it by
                ' hand; clicking the box opens it.
                TextBox_Enlace.Text = EnlaceDescarga & FileDescarga
                TextBox_Enlace.Visible = True
            End If
            PictureBox_Continuar.Visible = True
        Else
            Label_Text3.ForeColor = Color.GreenYellow
            Label_Text3.Text = EXCLUDEN()
            Label_Text3.Visible = True
            Label_Text5.ForeColor = Color.BlueViolet
            Label_Text5.Text = EXCLUDEN()
            Label_Text5.Visible = True
            Label_Text6.ForeColor = Color.White
            Label_Text6.Text = EXCLUDEN()
            Label_Text6.Visible = True
            ' F_Install waits for the started program to exit, so the UI is blocked until it
            ' closes, and Continue only appears after that.
            F_Install()
            PictureBox_Continuar.Visible = True
        End If
    End Sub
    ' ----------------------------------------------------------------------------------
    Private Function F_Install() As Boolean
        Dim U As Boolean = False
        Try
            ' Returns True only when the downloaded file exists and starting it did not throw; a
            ' missing file or a start failure returns False.
            If (My.Computer.FileSystem.FileExists(PathDownload & EXCLUDEN() & FileDescarga)) Then
                Dim psi As ProcessStartInfo = New ProcessStartInfo(PathDownload & EXCLUDEN() & FileDescarga)
                psi.WindowStyle = ProcessWindowStyle.Normal
                Dim p As Process = Process.Start(psi)
                p.WaitForExit()
                U = True
            End If
        Catch ex As Exception
            'No Action
        End Try
        Return U
    End Function

    ' ------------------------------------------------------------------
    '               TEXTBOX_ENLACE (CLICK)
    ' ------------------------------------------------------------------
    Private Sub TextBox_Enlace_Click(sender As Object, e As EventArgs) Handles TextBox_Enlace.Click
        ' Opens the same address that F_Download used, with the default handler for it.
        Process.Start(CStr(EnlaceDescarga & FileDescarga))
    End Sub

    ' ------------------------------------------------------------------
    '           TEXTBOX_JUGADORES - PREVIEWKEYDOWN
    ' ------------------------------------------------------------------
    Private Sub TextBox_Jugadores_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox_Jugadores.KeyPress
        ' Only control keys, digits and '.' reach the box; a '.' still fails Integer.TryParse, so
        ' "1.5" hides Continue.
        If Char.IsControl(e.KeyChar) = False AndAlso Char.IsDigit(e.KeyChar) = False AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox_Jugadores_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Jugadores.TextChanged
        If TextBox_Jugadores.Text <> "" Then
            Dim Valor As Integer
            ' Accepts 1 to 100 players; anything else, including "0" or "101", stores 0 in
            ' TRIVIA.Players and hides Continue, so Continue's visibility always reflects a valid
            ' value.
            If Integer.TryParse(TextBox_Jugadores.Text, Valor) AndAlso ((Valor > 0) And (Valor <= 100)) Then
                TRIVIA.Players = Valor
                PictureBox_Continuar.Visible = True
            Else
                TRIVIA.Players = 0
                PictureBox_Continuar.Visible = False
            End If
        Else
            TRIVIA.Players = 0
            PictureBox_Continuar.Visible = False
        End If
    End Sub
    Private Sub TextBox_Jugadores_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox_Jugadores.PreviewKeyDown
        ' Enter submits only while Continue is visible; otherwise a message is shown and nothing
        ' is stored.
        If e.KeyCode = Keys.Enter Then
            If PictureBox_Continuar.Visible = True Then
                PictureBox_Continuar_Si_Click(sender, e)
            Else
                MsgBox(EXCLUDEN(), MsgBoxStyle.OkOnly, EXCLUDEN() & WELCOME.Title & EXCLUDEN())
            End If
        End If
    End Sub

    ' ------------------------------------------------------------------
    '           TEXTBOX_PREGUNTAS - PREVIEWKEYDOWN
    ' ------------------------------------------------------------------
    Private Sub TextBox_Preguntas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox_Preguntas.KeyPress
        If Char.IsControl(e.KeyChar) = False AndAlso Char.IsDigit(e.KeyChar) = False AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox_Preguntas_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Preguntas.TextChanged
        If TextBox_Preguntas.Text <> "" Then
            Dim Valor As Integer
            ' The upper bound comes from TRIVIA.PlayerQuestions, so it must be set before typing,
            ' e.g. with 20 available, "25" stores 0 and hides Continue.
            If Integer.TryParse(TextBox_Preguntas.Text, Valor) AndAlso ((Valor > 0) And (Valor <= TRIVIA.PlayerQuestions)) Then
                TRIVIA.Questions = Valor
                PictureBox_Continuar.Visible = True
            Else
                TRIVIA.Questions = 0
                PictureBox_Continuar.Visible = False
            End If
        Else
            TRIVIA.Questions = 0
            PictureBox_Continuar.Visible = False
        End If
    End Sub
    Private Sub TextBox_Preguntas_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox_Preguntas.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            If PictureBox_Continuar.Visible = True Then
                PictureBox_Continuar_Si_Click(sender, e)
            Else
                MsgBox(EXCLUDEN(), MsgBoxStyle.OkOnly, EXCLUDEN() & WELCOME.Title & EXCLUDEN())
            End If
        End If
    End Sub

    ' ------------------------------------------------------------------
    '           TEXTBOX_SEGUNDOS - PREVIEWKEYDOWN
    ' ------------------------------------------------------------------
    Private Sub TextBox_Segundos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox_Segundos.KeyPress
        If Char.IsControl(e.KeyChar) = False AndAlso Char.IsDigit(e.KeyChar) = False AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox_Segundos_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Segundos.TextChanged
        If TextBox_Segundos.Text <> "" Then
            Dim Valor As Integer
            ' Seconds per question must be 15 to 60, e.g. "10" stores 0 and hides Continue, while
            ' "30" stores 30.
            If Integer.TryParse(TextBox_Segundos.Text, Valor) AndAlso ((Valor >= 15) And (Valor <= 60)) Then
                TRIVIA.QuestionSeconds = Valor
                PictureBox_Continuar.Visible = True
            Else
                TRIVIA.QuestionSeconds = 0
                PictureBox_Continuar.Visible = False
            End If
        Else
            TRIVIA.QuestionSeconds = 0
            PictureBox_Continuar.Visible = False
        End If
    End Sub
    Private Sub TextBox_Segundos_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox_Segundos.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            If PictureBox_Continuar.Visible = True Then
                PictureBox_Continuar_Si_Click(sender, e)
            Else
                MsgBox(EXCLUDEN(), MsgBoxStyle.OkOnly, EXCLUDEN() & WELCOME.Title & EXCLUDEN())
            End If
        End If
    End Sub

    ' ------------------------------------------------------------------
    '           TEXTBOX_NOMBRE - PREVIEWKEYDOWN
    ' ------------------------------------------------------------------
    Private Sub TextBox_Nombre_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Nombre.TextChanged
        ' Any non-empty name enables Continue, because a name needs no range check.
        If TextBox_Nombre.Text <> "" Then
            PictureBox_Continuar.Visible = True
        Else
            PictureBox_Continuar.Visible = False
        End If
    End Sub
    Private Sub TextBox_Nombre_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles TextBox_Nombre.PreviewKeyDown
        ' Enter in the name box submits through the Continue/Si handler only while Continue is
        ' visible; otherwise a message is shown and no player row is added.
        If e.KeyCode = Keys.Enter Then
            If PictureBox_Continuar.Visible = True Then
                PictureBox_Continuar_Si_Click(sender, e)
            Else
                MsgBox(EXCLUDEN(), MsgBoxStyle.OkOnly, EXCLUDEN() & WELCOME.Title & EXCLUDEN())
            End If
        End If
    End Sub

End Class
