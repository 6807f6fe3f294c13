Public Module Module_Main

    Sub Main()

        ' With no argument, the interface starts in French.
        Main("FR")

    End Sub

    Sub Main(ByVal language As String)

        ' Abilito gli stili visivi.
        Application.EnableVisualStyles()

        ' Avvio del Form principale
        Dim mainForm As Form_Normativa

        ' ShowDialog runs its own message loop until the form closes.
        mainForm = New Form_Normativa(language)

        ' Run della form
        mainForm.ShowDialog()
    End Sub

End Module
