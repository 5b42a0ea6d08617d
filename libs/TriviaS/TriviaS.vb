Namespace TriviaS
    ' The game's sounds: each member plays its own WAV file from Trivia/Sounds/, and F_Stop stops what plays.
    Public Class TriviaS_DLL
        ''' <summary>
        ''' A single player shared by every TriviaS_DLL object, so any later F_Play or F_Stop on any
        ''' instance cuts off the sound that is playing.
        ''' </summary>
        Private Shared ReadOnly Sonido As New Media.SoundPlayer
        Private Sub F_Play(Archivo As String)
            ' The current sound is stopped first, so a new sound replaces it rather than
            ' overlapping it.
            Sonido.Stop()
            ' The path is relative, so it only resolves when the current directory is the
            ' program's folder.
            Sonido.SoundLocation = "Trivia/Sounds/" & Archivo
            Sonido.Play()
        End Sub
        Public Sub F_Welcome(Optional Clave As String = "")
            F_Play("Welcome.wav")
        End Sub
        Public Sub F_Beep(Optional Clave As String = "")
            F_Play("Beep.wav")
        End Sub
        Public Sub F_Good(Optional Clave As String = "")
            F_Play("Good.wav")
        End Sub
        Public Sub F_Slow(Optional Clave As String = "")
            F_Play("Slow.wav")
        End Sub
        Public Sub F_Bad(Optional Clave As String = "")
            F_Play("Bad.wav")
        End Sub
        Public Sub F_Stop(Optional Clave As String = "")
            Sonido.Stop()
        End Sub
    End Class
End Namespace
