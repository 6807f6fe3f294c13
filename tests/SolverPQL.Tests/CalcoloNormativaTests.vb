''' <summary>
''' The rules under the bearing check, on CalcoloNormativa as GuiToNormativa hands it over. Expected
''' values are worked out from the formulas by hand.
''' </summary>
Public Class CalcoloNormativaTests

    Private ReadOnly centrata As New Azioni(TipoAzioni.Transitoria, 500, 0, 0)

    Public Sub New()
        Traduzione.CurrentLanguage = "IT"
    End Sub

    <Fact>
    Sub Hr_iE_and_kp_by_foundation_type()
        ' B = 2 (L = 4), D = 1, eB = 600/1000 = 0.6: 1 − 2eB/B = 0.4 is under every Hr threshold.
        ' Strip: Hr = 3B − 6eB. Rectangle: the same, under 3L and 1.5B. Circle: 8B/3 − 16eB/3.
        ' iE of the circle (r = 1): 2 acos(0.6)/π − 1.2/π · 0.8. kp from De with the sands factors,
        ' the rectangle halfway between the strip set and the square set since B/L = 0.5.
        For Each caso In {(TipoFondazione.Nastriforme, 2.4, 0.4, 1.154216), (TipoFondazione.Rettangolare, 2.4, 0.4, 1.190743),
                          (TipoFondazione.Circolare, 2.133333, 0.284757, 1.232227)}
            Dim r = Calcolo(New Fondazione(caso.Item1, 1, 0, 2, 4), New Azioni(TipoAzioni.Transitoria, 1000, 0, 600)).Calcola()
            Assert.Equal(caso.Item2, r.hr, 6)
            Assert.Equal(caso.Item3, r.iE, 6)
            Assert.Equal(caso.Item4, r.kpKc, 6)
        Next
    End Sub

    <Fact>
    Sub Pressuremeter_takes_the_geometric_mean_and_penetrometer_the_arithmetic_mean()
        ' B = 2 centred: Hr = 3, so the band from 1 to 4 m holds 1 m of 1 and 2 m of 4.
        Dim strati = New List(Of Strato) From {New Strato(2, 10, 1, 18, 20, 30, 0), New Strato(6, 20, 4, 19, 21, 30, 0)}
        Assert.Equal(2.519842, Calcolo(Nastro(2), centrata, strati).Calcola().plEqcE, 6) ' (1 · 4²)^(1/3)
        Assert.Equal(3, Calcolo(Nastro(2), centrata, strati, metodo:=Metodi.Penetrometrico).Calcola().plEqcE, 6) ' (1 + 8)/3
    End Sub

    <Fact>
    Sub In_falda_the_layer_at_the_base_weighs_gamma_sat_less_10()
        ' D = 3: 2 m of γ 18, then 1 m of the layer at the base, γ 19 or 21 − 10.
        Assert.Equal(55, Calcolo(Nastro(1, 3), centrata).Calcola().r0, 6)
        Assert.Equal(47, Calcolo(Nastro(1, 3), centrata, inFalda:=True).Calcola().r0, 6)
    End Sub

    <Fact>
    Sub GammaRv_by_action_type()
        ' qNet = 1.600395 as in the window's bearing check; Rvd = qNet / (γRv · 1.2).
        For Each caso In {(TipoAzioni.Transitoria, 1.4), (TipoAzioni.Caratteristica, 2.3), (TipoAzioni.QuasiPermanente, 2.3), (TipoAzioni.Accidentale, 1.2)}
            Dim r = Calcolo(Nastro(), New Azioni(caso.Item1, 500, 0, 0)).Calcola()
            Assert.Equal(caso.Item2, r.gammaRv)
            Assert.Equal(1.600395 / (caso.Item2 * 1.2), r.rvd, 6)
        Next
    End Sub

    <Fact>
    Sub ELU_ELS_thresholds_by_action_type_and_foundation_type()
        ' 1 − 2eB/B (the rectangle's product, with eL = 0) must reach: transient and accidental
        ' 1/15, characteristic 1/2, quasi-permanent 2/3; for the circle 0.075, 0.5625 and 0.75.
        For Each caso In {(TipoAzioni.Transitoria, 1 / 15, 0.075), (TipoAzioni.Caratteristica, 0.5, 0.5625),
                          (TipoAzioni.QuasiPermanente, 2 / 3, 0.75), (TipoAzioni.Accidentale, 1 / 15, 0.075)}
            For Each tipo In {TipoFondazione.Nastriforme, TipoFondazione.Rettangolare, TipoFondazione.Circolare}
                Dim soglia = If(tipo = TipoFondazione.Circolare, caso.Item3, caso.Item2)
                ' B = 1, Vd = 100: Mdb = 50 (1 − ratio).
                Dim sotto = Calcolo(New Fondazione(tipo, 1, 0, 1, 2), New Azioni(caso.Item1, 100, 0, 50 * (1 - soglia + 0.01)))
                Assert.Equal("Le disuguaglianze ELU/ELS non sono verificate.", Assert.ThrowsAny(Of Exception)(Sub() sotto.Calcola()).Message)
                Calcolo(New Fondazione(tipo, 1, 0, 1, 2), New Azioni(caso.Item1, 100, 0, 50 * (1 - soglia - 0.01))).Calcola()
            Next
        Next
    End Sub

    <Fact>
    Sub Inclination_and_slope_factors_by_layer_kind()
        ' De = 2^(−1/3) = 0.7937 for B = 1, D = 1. Hdb = 500 tan 30°: δ = π/6.
        Dim coesivi = New List(Of Strato) From {New Strato(2, 10, 1, 18, 20, 0, 20), New Strato(6, 20, 2, 19, 21, 0, 20)}
        Dim inclinata = New Azioni(TipoAzioni.Transitoria, 500, 288.675, 0)
        Assert.Equal(0.2937, Calcolo(Nastro(), inclinata).Calcola().iDelta, 4) ' (2/3)² − 1/3 · 1 · e^(−De)
        Assert.Equal(0.4444, Calcolo(Nastro(), inclinata, coesivi).Calcola().iDelta, 4) ' (2/3)²
        ' Frictional: 1 where d + De/tanβ reaches 8B, even with d under 8B; at β = 20°, d = 2:
        ' 1 − 0.9 tanβ (2 − tanβ)(1 − (2 + De/tanβ)/8)² = 0.878.
        For Each caso In {(5.0, 2.0, 1.0), (20, 7.9, 1), (20, 8, 1), (20, 9, 1), (20, 2, 0.878)}
            Assert.Equal(caso.Item3, Calcolo(Nastro(), centrata, dist:=caso.Item2, incl:=caso.Item1).Calcola().iBeta, 3)
        Next
        ' Cohesive: 1 − (β/π)(1 − d/8B)², so β = 30° at d = 0 gives 5/6.
        Assert.Equal(0.833, Calcolo(Nastro(), centrata, coesivi, dist:=0, incl:=30).Calcola().iBeta, 3)
        ' Mixed (c 10, φ 30°): the frictional part is 1 as above, so β = 5°, d = 2 gives
        ' 1 − (1 − 0.984375)(1 − e^(−0.6 · 10/(18 tan 30°))).
        Dim misti = New List(Of Strato) From {New Strato(2, 10, 1, 18, 20, 30, 10), New Strato(6, 20, 2, 19, 21, 30, 10)}
        Assert.Equal(0.993, Calcolo(Nastro(), centrata, misti, dist:=2, incl:=5).Calcola().iBeta, 3)
    End Sub

    <Fact>
    Sub ValR_reads_a_decimal_comma()
        Assert.Equal(2.5, Utility.ValR("2,5"))
        Assert.Equal(2.5, Utility.ValR("2.5"))
    End Sub

End Class
