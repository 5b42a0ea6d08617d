Namespace TriviaC
    ' The copy's own checks: whether it is a gift copy, and its part of the licence fingerprint.
    Public Class TriviaC_DLL
        ' This build is a full copy, not a gift copy.
        Public Function F_Regalo(Optional Clave As String = "") As Boolean
            Return False
        End Function
        ' The first part of the licence fingerprint; TriviaQ's F_End gives the last.
        Public Function F_Start(Optional Clave As String = "") As String
            Return Clave & "-"
        End Function
    End Class
End Namespace
