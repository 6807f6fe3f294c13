' Holds the outcome of one foundation check as public fields set once through the constructor,
' ending with the design bearing capacity and whether the check passed.
Imports System.Math

Public Class Risultati

    Public eB As Double
    Public eL As Double
    Public hr As Double
    Public plEqcE As Double
    Public kpKc As Double
    Public de As Double
    Public iE As Double
    Public areaEf As Double
    Public iDelta As Double
    Public iBeta As Double
    Public qNet As Double
    Public r0 As Double
    Public gammaRv As Double    'peso specifico terreno complessivo
    Public rvd As Double        'capacità portante di progetto
    Public verificato As Boolean

    ''' <summary>
    ''' Arguments come in a different order from the field declarations (de before kpKc), so callers
    ''' must follow this signature, not the field list.
    ''' </summary>
    Public Sub New(eB As Double, eL As Double, hr As Double, plEqcE As Double, de As Double, kpKc As Double,
                   iE As Double, areaEf As Double, iDelta As Double, iBeta As Double,
                   qNet As Double, r0 As Double, gammaRv As Double, rvd As Double, verificato As Boolean)
        Me.eB = eB : Me.eL = eL : Me.hr = hr : Me.plEqcE = plEqcE : Me.de = de : Me.kpKc = kpKc
        Me.iE = iE : Me.areaEf = areaEf : Me.iDelta = iDelta : Me.iBeta = iBeta
        Me.qNet = qNet : Me.r0 = r0
        Me.gammaRv = gammaRv : Me.rvd = rvd
        Me.verificato = verificato
    End Sub

End Class
