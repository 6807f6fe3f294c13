Imports System.Reflection

''' <summary>
''' Shared data of the tests: two frictional layers, 2 m (Pl 1) over 6 m (Pl 2), and the ways in
''' that the program itself takes to the calculation.
''' </summary>
Friend Module Dati

    Function Strati() As List(Of Strato)
        Return New List(Of Strato) From {New Strato(2, 10, 1, 18, 20, 30, 0), New Strato(6, 20, 2, 19, 21, 30, 0)}
    End Function

    Function Nastro(Optional b As Double = 1, Optional d As Double = 1) As Fondazione
        Return New Fondazione(TipoFondazione.Nastriforme, d, 0, b, 0)
    End Function

    Function Maschera(lingua As String, fondazione As Fondazione, azioni As Azioni, Optional strati As List(Of Strato) = Nothing,
                      Optional dist As Double = 0, Optional incl As Double = 0) As Form_Normativa
        Return New Form_Normativa(lingua, fondazione, azioni, If(strati, Dati.Strati()), dist, incl, CategorieTerreno.SabbieEGhiaie, Metodi.Pressiometrico, False)
    End Function

    Function Calcolo(fondazione As Fondazione, azioni As Azioni, Optional strati As List(Of Strato) = Nothing, Optional dist As Double = 0,
                     Optional incl As Double = 0, Optional metodo As Metodi = Metodi.Pressiometrico, Optional inFalda As Boolean = False) As CalcoloNormativa
        Return New CalcoloNormativa(fondazione, azioni, If(strati, Dati.Strati()), dist, incl, metodo, CategorieTerreno.SabbieEGhiaie, inFalda)
    End Function

    ''' <summary>
    ''' Runs a private step of the form, as its menu handler does, and throws what the step throws.
    ''' </summary>
    Function Chiama(form As Form_Normativa, nome As String, ParamArray args As Object()) As Object
        Try
            Return GetType(Form_Normativa).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>
    ''' The message that B_Calcola would show: GuiToNormativa, then Calcola.
    ''' </summary>
    Function Errore(form As Form_Normativa) As String
        Return Assert.ThrowsAny(Of Exception)(Sub() DirectCast(Chiama(form, "GuiToNormativa", True), CalcoloNormativa).Calcola()).Message
    End Function

End Module
