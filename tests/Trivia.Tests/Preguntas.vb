' TriviaQ's reading of the question file.
Public Class Preguntas

    <Fact>
    Public Sub F_TablaPreguntas_LeeCadaPreguntaConLaCorrectaPrimero()
        ' A new temporary file holds the XML, so the test depends on nothing outside itself.
        Dim Archivo = IO.Path.GetTempFileName()
        ' DataSet.ReadXml turns each Pregunta into a row, with its child elements as columns in
        ' order, which puts the question first and the right answer second.
        IO.File.WriteAllText(Archivo, "<Preguntas>" &
            "<Pregunta><Texto>¿Uno?</Texto><Correcta>1</Correcta><Incorrecta1>2</Incorrecta1><Incorrecta2>3</Incorrecta2><Incorrecta3>4</Incorrecta3></Pregunta>" &
            "<Pregunta><Texto>¿Dos?</Texto><Correcta>2</Correcta><Incorrecta1>1</Incorrecta1><Incorrecta2>3</Incorrecta2><Incorrecta3>4</Incorrecta3></Pregunta>" &
            "</Preguntas>")
        Dim TriviaQ As New Global.TriviaQ.TriviaQ_DLL()
        ' The count comes back as text: "2" for two questions.
        Assert.Equal("2", TriviaQ.F_TablaPreguntas(Archivo))
        Assert.Equal({"¿Dos?", "2", "1", "3", "4"}, TriviaQ.Tabla1_Preguntas.Rows(1).ItemArray.Select(Function(o) CStr(o)))
    End Sub

    <Fact>
    Public Sub F_TablaPreguntas_SinArchivoDevuelveVacio()
        ' A missing file gives "" rather than an exception.
        Assert.Equal("", New Global.TriviaQ.TriviaQ_DLL().F_TablaPreguntas("no-existe.xml"))
    End Sub
End Class
