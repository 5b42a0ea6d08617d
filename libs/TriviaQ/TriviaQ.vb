Namespace TriviaQ
    ' The questions of the game, read from the question file.
    Public Class TriviaQ_DLL
        ' Each row: the question, the right answer, then the three wrong ones.
        Public Tabla1_Preguntas As New DataTable
        ' Reads the file into Tabla1_Preguntas and returns the number of questions as text, or "" when there is no file.
        Public Function F_TablaPreguntas(Optional Archivo As String = "Trivia/Preguntas.xml") As String
            If Not IO.File.Exists(Archivo) Then Return ""
            Dim Datos As New DataSet
            Datos.ReadXml(Archivo)
            Tabla1_Preguntas = Datos.Tables(0)
            Return CStr(Tabla1_Preguntas.Rows.Count)
        End Function
        ' The last part of the licence fingerprint; TriviaC's F_Start gives the first.
        Public Function F_End(Optional Clave As String = "") As String
            Return "-" & Clave
        End Function
    End Class
End Namespace
