' Defines the input model of the foundation check: enums for foundation shape, action type, method
' and soil category, and plain data classes for the foundation, a soil layer and the design
' actions. The classes hold public fields filled through their constructors. Only Fondazione
' computes anything, and that is its plan area from its shape.
Imports System.Math

Public Module DatiInput

    Public Enum TipoFondazione
        Nastriforme
        Rettangolare
        Circolare
    End Enum

    Public Enum TipoAzioni
        Transitoria
        Caratteristica
        QuasiPermanente
        Accidentale
    End Enum


    Public Class Fondazione
        Public Tipologia As TipoFondazione
        Public D As Double
        Public S As Double
        Public B As Double
        Public L As Double

        Public Sub New(tipologia As TipoFondazione, d As Double, s As Double, b As Double, l As Double)
            Me.Tipologia = tipologia
            Me.D = d
            Me.S = s
            Me.B = b
            Me.L = l
        End Sub

        ''' <summary>
        ''' Returns the plan area. A strip returns B alone, a circle treats B as the diameter, and
        ''' every other shape multiplies B by L. For example, B = 2 and L = 3 give 6, while a circle
        ''' with B = 2 gives PI, about 3.14.
        ''' </summary>
        Friend Function Area() As Double
            Select Case Tipologia
                Case TipoFondazione.Nastriforme : Return Me.B * 1.0
                Case TipoFondazione.Circolare : Return PI * (Me.B * 0.5) ^ 2.0
                Case Else : Return Me.B * Me.L
            End Select
        End Function
    End Class

    Public Enum Metodi
        Pressiometrico
        Penetrometrico
    End Enum

    'Strato di verifica
    Public Class Strato
        Public Spessore As Double
        Public Em As Double
        Public Pl_Star As Double
        Public Gamma As Double
        Public GammaSaturo As Double
        Public Phi As Double
        Public C As Double

        Public Sub New(spessore As Double, em As Double, pl_Star As Double, gamma As Double, gammaSaturo As Double,
                       phi As Double, c As Double)
            Me.Spessore = spessore
            Me.Em = em
            Me.Pl_Star = pl_Star
            Me.Gamma = gamma
            Me.GammaSaturo = gammaSaturo
            Me.Phi = phi
            Me.C = c
        End Sub

        ''' <summary>
        ''' Builds a new Strato with the same seven values; all are Double, so changing the copy
        ''' leaves the original untouched.
        ''' </summary>
        Public Function Clone() As Strato
            Return New Strato(Spessore, Em, Pl_Star, Gamma, GammaSaturo, Phi, C)
        End Function

    End Class

    'Azioni di verifica
    Public Class Azioni
        Public Tipo As DatiInput.TipoAzioni
        Public Vd As Double
        Public Hdb As Double
        'Verso il pendio
        Public Mdb As Double
        'Ribaltante nel verso del pendio
        Public Hdl As Double
        'Verso il rilevato
        Public Mdl As Double
        'Ribaltante nel verso del rilevato, positivo se nel verso del rilevato

        Public Sub New(tipologia As DatiInput.TipoAzioni, vd As Double, hdb As Double, mdb As Double,
                       Optional hdl As Double = 0.0, Optional mdl As Double = 0.0)
            Me.Tipo = tipologia
            Me.Vd = vd
            Me.Hdb = hdb
            Me.Mdb = mdb
            ' hdl and mdl are optional and default to zero, so callers that pass only vd, hdb and
            ' mdb get actions in one direction only.
            Me.Hdl = hdl
            Me.Mdl = mdl
        End Sub

    End Class


    Public Enum CategorieTerreno
        ArgilleELimi
        SabbieEGhiaie
        Gessi
        RocceAlterate
    End Enum

End Module
