Module Utility


    ''' <summary>
    ''' Val tiene conto dell'impostazione locale,
    ''' questa funzione sostituisce la virgola col punto e poi fa un val
    ''' </summary>
    ''' <param name="Number"></param>
    ''' <returns></returns>
    Public Function ValR(ByRef Number As String) As Double
        ' Val ignores culture and stops at a comma, so "2,5" becomes 2.5 here.
        Return Val(Replace(Number, ",", "."))
    End Function


End Module
