' Computes a design bearing resistance for a strip, rectangular or circular foundation from its
' loads and a list of soil layers, and reports whether the vertical load Vd stays within it.
' Calcola drives a fixed pipeline. It works out the load eccentricities, checks they are
' admissible, derives a reduced influence depth Hr and averages the soil resistance over that
' depth. It then finds an equivalent embedment De and combines ground, eccentricity, inclination
' and slope factors into qL. The helpers walk the layer list top-down by summing thicknesses, so
' list order is depth order, and every intermediate value goes to Risultati with the pass/fail
' flag.
Imports Solver.PQL.DatiInput

Friend Class CalcoloNormativa

#Region "Dichiarazione Input"

    Public Metodo As Metodi
    Public CategoriaTerreno As CategorieTerreno
    Public Fondazione As Fondazione
    Public Azioni As Azioni
    Public Stratigrafia As List(Of Strato)
    ''' <summary>
    ''' Used twice in Calcola: as the partial factor for Accidentale loads and again as a divisor of
    ''' every qLd, so Accidentale results are divided by 1.2 × 1.2 = 1.44.
    ''' </summary>
    Private Const GammaRdv As Double = 1.2 ' Coefficiente di sicurezza della resistenza
    ''' <summary>
    ''' Subtracted from GammaSaturo to give the submerged unit weight wherever InFalda is true.
    ''' </summary>
    Private Const PesoAcqua As Double = 10 'Massa volumica dell'acqua in kN/m³

#End Region

#Region "Proprietà"

    ''' <summary>
    ''' Public and read by Calcola at call time, so changing them after construction affects the
    ''' next calculation.
    ''' </summary>
    Public DistFondPendio As Double, InclPendio As Double
    Public InFalda As Boolean

#End Region

#Region "Costruttori"

    Public Sub New(fondazione As Fondazione, azioni As Azioni, stratigrafia As List(Of Strato), distPendio As Double, inclPendio As Double,
                   metodo As Metodi, catTerreno As CategorieTerreno, inFalda As Boolean)

        Me.Fondazione = fondazione
        Me.Azioni = azioni
        Me.Stratigrafia = stratigrafia
        Me.Metodo = metodo
        Me.DistFondPendio = distPendio
        Me.InclPendio = inclPendio
        Me.CategoriaTerreno = catTerreno
        Me.InFalda = inFalda

    End Sub

#End Region

#Region "Metodi"

    ''' <summary>
    ''' The steps must run in this order: Hr needs the eccentricities, the averaged resistance needs
    ''' Hr, and De needs that average because it divides by it. The result passes when Vd does not
    ''' exceed qLd × 1000 plus the embedment weight term R0.
    ''' </summary>
    Public Function Calcola() As Risultati

        ' Calcolo delle eccentricità iniziali
        Dim eB As Double = Math.Abs(Azioni.Mdb) / Azioni.Vd
        Dim eL As Double = Math.Abs(Azioni.Mdl) / Azioni.Vd

        ' Verifiche dell'eccentricità
        VerificheELU_ESU(eB, eL, Fondazione, Azioni)

        ' Calcolo della dimensione ridotta Hr
        Dim Hr As Double = CalcolaHr(Fondazione, eB, eL)

        ' Verifica della stratigrafia sufficiente
        Dim spessTot As Double = 0

        For Each strato In Stratigrafia
            spessTot += strato.Spessore
        Next

        ' Must precede CalcolaPlEQcE: the trimmed layers there only add up to Hr when the profile
        ' reaches D + Hr, and the average divides by Hr regardless.
        If spessTot < Hr + Fondazione.D Then Throw New Exception(String.Format(Traduzione.lr(101, "La stratigrafia deve essere definita almeno fino alla profondità {0} m"), Hr + Fondazione.D))

        ' Calcolo di Pl_Star (contributo medio pressioni limite)
        ' o il Qc_Star (contributo medio di resistenza alla punta) equivalente
        Dim rpL_eq As Double = CalcolaPlEQcE(Fondazione, Stratigrafia, Hr, Metodo)

        ' Calcolo della profondità equivalente De
        Dim de As Double = CalcolaDe(Fondazione, Stratigrafia, rpL_eq)

        ' Calcolo fattori categoria terreno
        Dim kpKc As Double = CalcolaKpKc(Fondazione, Metodo, CategoriaTerreno, de)

        ' Calcolo del fattore di eccentricità base
        Dim iE As Double = CalcolaIE(Fondazione, eB, eL)

        ' Calcolo dell'area efficace
        Dim areaEf As Double = Fondazione.Area() * iE

        ' Calcolo del fattore di inclinazione risultante
        Dim iDelta As Double = CalcolaIDelta(Fondazione, Stratigrafia, Azioni, de)

        ' Calcolo del fattore di riduzione per la prossimità del pendio
        Dim iBeta As Double = CalcolaIBeta(Fondazione, Stratigrafia, de, DistFondPendio, InclPendio, InFalda)

        ' Calcolo di qL
        Dim qL As Double
        ' With a negative Hdb the two factors multiply; otherwise the smaller of iBeta/iDelta and
        ' iDelta is used, e.g. iBeta 0.8 and iDelta 0.9 give min(0.889, 0.9) = 0.889. With no
        ' horizontal load iDelta is 1, so this reduces to iBeta.
        If Azioni.Hdb < 0 Then
            qL = kpKc * rpL_eq * iBeta * iDelta
        Else
            Dim iCombinato As Double = Math.Min(iBeta / iDelta, iDelta)
            qL = kpKc * rpL_eq * iCombinato
        End If

        ' Calcolo di R0
        Dim r0 As Double = CalcolaR0(Fondazione, Stratigrafia, InFalda)

        ' Calcolo del fattore di sicurezza parziale
        Dim gammaRv As Double
        ' Transitoria gives 1.4, Accidentale 1.2 and every other load type 2.3; with the GammaRdv
        ' divisor below, the total divisor becomes 1.68, 1.44 or 2.76.
        Select Case Azioni.Tipo
            Case TipoAzioni.Transitoria
                gammaRv = 1.4
            Case TipoAzioni.Accidentale
                gammaRv = GammaRdv
            Case Else
                gammaRv = 2.3
        End Select

        ' Calcolo di qLd
        Dim qLd As Double = areaEf * qL / (gammaRv * GammaRdv)

        ' Verifica
        Dim ver As Boolean = Azioni.Vd <= (qLd * 1000 + r0)

        Return New Risultati(eB, eL, Hr, rpL_eq, de, kpKc, iE, areaEf, iDelta, iBeta, qL, r0, gammaRv, qLd, ver)

    End Function

    ''' <summary>
    ''' Rejects loads whose eccentricity shrinks the effective base too far, throwing before any
    ''' resistance is computed. Strip and rectangle use the same ratio as CalcolaIE, while circles
    ''' use 1 − 2eB/B rather than the circular area ratio. Transitoria and Accidentale share the
    ''' lowest limits, and load types not listed pass unchecked. Example: a 2 m strip with eB 0.7
    ''' gives 0.3, failing under Caratteristica (limit 0.5) but passing under Transitoria.
    ''' </summary>
    Private Shared Sub VerificheELU_ESU(eB As Double, eL As Double, fondazione As Fondazione, azioni As Azioni)

        Select Case azioni.Tipo
            Case TipoAzioni.Transitoria, TipoAzioni.Accidentale

                Select Case fondazione.Tipologia
                    Case TipoFondazione.Nastriforme
                        If 1 - 2 * eB / fondazione.B < 0.06666666666666667 Then
                            Throw New Exception(Traduzione.lr(216, "Le disuguaglianze ELU/ELS non sono verificate."))
                        End If
                    Case TipoFondazione.Rettangolare
                        If (1 - 2 * eB / fondazione.B) * (1 - 2 * eL / fondazione.L) < 0.06666666666666667 Then
                            Throw New Exception(Traduzione.lr(216, "Le disuguaglianze ELU/ELS non sono verificate."))
                        End If
                    Case TipoFondazione.Circolare
                        If 1 - 2 * eB / fondazione.B < 0.075 Then
                            Throw New Exception(Traduzione.lr(216, "Le disuguaglianze ELU/ELS non sono verificate."))
                        End If
                    Case Else
                        'non possibile
                End Select

            Case TipoAzioni.QuasiPermanente
                Select Case fondazione.Tipologia
                    Case TipoFondazione.Nastriforme
                        If 1 - 2 * eB / fondazione.B < 0.6666666666666667 Then
                            Throw New Exception(Traduzione.lr(216, "Le disuguaglianze ELU/ELS non sono verificate."))
                        End If
                    Case TipoFondazione.Rettangolare
                        If (1 - 2 * eB / fondazione.B) * (1 - 2 * eL / fondazione.L) < 0.6666666666666667 Then
                            Throw New Exception(Traduzione.lr(216, "Le disuguaglianze ELU/ELS non sono verificate."))
                        End If
                    Case TipoFondazione.Circolare
                        If 1 - 2 * eB / fondazione.B < 0.75 Then
                            Throw New Exception(Traduzione.lr(216, "Le disuguaglianze ELU/ELS non sono verificate."))
                        End If
                    Case Else
                        'non possibile
                End Select

            Case TipoAzioni.Caratteristica
                Select Case fondazione.Tipologia
                    Case TipoFondazione.Nastriforme
                        If 1 - 2 * eB / fondazione.B < 0.5 Then
                            Throw New Exception(Traduzione.lr(216, "Le disuguaglianze ELU/ELS non sono verificate."))
                        End If
                    Case TipoFondazione.Rettangolare
                        If (1 - 2 * eB / fondazione.B) * (1 - 2 * eL / fondazione.L) < 0.5 Then
                            Throw New Exception(Traduzione.lr(216, "Le disuguaglianze ELU/ELS non sono verificate."))
                        End If
                    Case TipoFondazione.Circolare
                        If 1 - 2 * eB / fondazione.B < 0.5625 Then
                            Throw New Exception(Traduzione.lr(216, "Le disuguaglianze ELU/ELS non sono verificate."))
                        End If
                    Case Else
                        'non possibile
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Sums unit weight × thickness from the surface down to D and multiplies by the foundation
    ''' area. Layers wholly above D use Gamma; only the layer cut by D switches to the submerged
    ''' weight when InFalda is set. For that layer the used thickness Spessore − |D − bottom| equals
    ''' D − top, e.g. top 1, thickness 2 and D 2 give 1.
    ''' </summary>
    Private Shared Function CalcolaR0(fondazione As Fondazione, stratigrafia As List(Of Strato), inFalda As Boolean) As Double

        Dim pressLiv As Double = 0
        Dim profLiv As Double = 0

        For Each strato In stratigrafia

            If profLiv < fondazione.D Then
                If profLiv + strato.Spessore <= fondazione.D Then
                    pressLiv += strato.Spessore * strato.Gamma
                Else
                    Dim gammaEf As Double = If(inFalda, strato.GammaSaturo - PesoAcqua, strato.Gamma)
                    pressLiv += (strato.Spessore - Math.Abs(fondazione.D - (profLiv + strato.Spessore))) * gammaEf
                End If
            Else
                Exit For
            End If

            profLiv += strato.Spessore

        Next

        Return fondazione.Area() * pressLiv

    End Function

    ''' <summary>
    ''' Returns 1 for a flat surface or a slope at least 8B away; otherwise the formula depends on φ
    ''' and C of the layer at foundation level. Purely cohesive and purely frictional soils have a
    ''' formula only below 45° and throw otherwise. Soils with both have no angle limit, and any
    ''' other φ/C combination also throws.
    ''' </summary>
    Private Shared Function CalcolaIBeta(fondazione As Fondazione, stratigrafia As List(Of Strato), de As Double, distFondPendio As Double, inclPendio As Double, inFalda As Boolean) As Double

        Dim sPiano As Strato = CercaStratoPianoPosa(fondazione.D, stratigrafia)
        Dim gammaEf As Double = If(inFalda, sPiano.GammaSaturo - PesoAcqua, sPiano.Gamma)
        Dim phiRad As Double = sPiano.Phi / 180 * Math.PI
        Dim incRad As Double = inclPendio / 180 * Math.PI

        ' A flat ground surface or a slope 8B or further away gives no reduction.
        If incRad = 0 Then
            Return 1
        End If
        If distFondPendio >= 8 * fondazione.B Then
            Return 1
        End If

        ' The frictional factor uses this lengthened distance, so a slope closer than 8B can
        ' still give 1.
        Dim lambdaBeta As Double = distFondPendio + de / Math.Tan(incRad)

        If phiRad = 0 AndAlso sPiano.C > 0 Then
            If incRad < Math.PI / 4 Then
                Return iBetaCoerenti(incRad, distFondPendio, fondazione.B)
            End If

        ElseIf phiRad > 0 AndAlso sPiano.C = 0 Then
            If incRad < Math.PI / 4 Then
                If lambdaBeta > 8 * fondazione.B Then
                    Return 1
                End If
                Return iBetaFrottant(incRad, distFondPendio, fondazione.B, de)
            End If

        ElseIf phiRad > 0 AndAlso sPiano.C > 0 Then
            Dim iBetaCoer As Double = iBetaCoerenti(incRad, distFondPendio, fondazione.B)
            Dim iBetaFrot As Double = If(lambdaBeta > 8 * fondazione.B, 1, iBetaFrottant(incRad, distFondPendio, fondazione.B, de))
            ' The weight 1 − e^(−0.6C/(γ′B tanφ)) tends to 1 as C grows, giving the cohesive
            ' value, and to 0 as C shrinks, giving the frictional one.
            Return iBetaFrot + (iBetaCoer - iBetaFrot) * (1 - Math.Pow(Math.E, (-0.6 * sPiano.C) / (gammaEf * fondazione.B * Math.Tan(phiRad))))

        End If

        Throw New Exception(Traduzione.lr(100, "I dati non sono ammissibili per il calcolo del coefficiente di riduzione della portanza legato alla prossimità del pendio."))

    End Function

    ''' <summary>
    ''' The distance is lengthened by De/tanβ, matching lambdaBeta in the caller; when that distance
    ''' reaches 8B the factor reaches 1.
    ''' </summary>
    Private Shared Function iBetaFrottant(beta As Double, distFondPendio As Double, fondB As Double, de As Double) As Double

        Return 1 - 0.9 * Math.Tan(beta) * (2 - Math.Tan(beta)) * (1 - ((distFondPendio + (de / Math.Tan(beta))) / (8 * fondB))) ^ 2

    End Function

    ''' <summary>
    ''' Depends only on slope angle and distance: a 30° slope at distance 0 gives 1 − 1/6 = 0.833,
    ''' rising to 1 at 8B.
    ''' </summary>
    Private Shared Function iBetaCoerenti(beta As Double, distFondPendio As Double, fondB As Double) As Double

        Return 1 - (beta / Math.PI) * (1 - distFondPendio / (8 * fondB)) ^ 2

    End Function

    ''' <summary>
    ''' An instance method because it reads the InFalda field instead of taking it as a parameter.
    ''' Only Hdb enters the inclination angle; Hdl only decides whether the early return of 1
    ''' applies. The soil cases mirror CalcolaIBeta, with the same C-based blend when φ and C are
    ''' both positive.
    ''' </summary>
    Private Function CalcolaIDelta(fondazione As Fondazione, stratigrafia As List(Of Strato), azioni As Azioni, de As Double) As Double

        If Math.Abs(azioni.Hdb) = 0 AndAlso Math.Abs(azioni.Hdl) = 0 Then
            Return 1
        End If

        Dim deltaD As Double = Math.Atan(Math.Abs(azioni.Hdb) / azioni.Vd)
        Dim sPiano As Strato = CercaStratoPianoPosa(fondazione.D, stratigrafia)
        Dim gammaEf As Double = If(InFalda, sPiano.GammaSaturo - PesoAcqua, sPiano.Gamma)
        Dim phiD As Double = sPiano.Phi / 180 * Math.PI

        If phiD = 0 AndAlso sPiano.C > 0 Then
            Return iDeltaCoerenti(deltaD)
        ElseIf phiD > 0 AndAlso sPiano.C = 0 Then
            Return iDeltaFrottant(deltaD, fondazione, de)
        ElseIf phiD > 0 AndAlso sPiano.C > 0 Then
            Dim iDelCoe As Double = iDeltaCoerenti(deltaD)
            Dim iDelFro As Double = iDeltaFrottant(deltaD, fondazione, de)
            Return iDelFro + (iDelCoe - iDelFro) * (1 - Math.Pow(Math.E, (-0.6 * sPiano.C) / (gammaEf * fondazione.B * Math.Tan(phiD))))
        End If

        ' Reached only when φ and C fit none of the three cases above; it uses the same 45° split
        ' as iDeltaFrottant, with the cohesion term folded into the exponent.
        If deltaD < Math.PI / 4 Then
            Return (1 - 2 * deltaD / Math.PI) ^ 2 - (2 * deltaD / Math.PI) * (2 - 6 * deltaD / Math.PI) *
                                Math.Pow(Math.E, (-de / fondazione.B - 0.6 * sPiano.C / (gammaEf * fondazione.B * Math.Tan(phiD))))
        Else
            Return ((1 - 2 * deltaD / Math.PI) ^ 2) *
                Math.Pow(Math.E, (-de / fondazione.B - 0.6 * sPiano.C / (gammaEf * fondazione.B * Math.Tan(phiD))))
        End If

    End Function

    ''' <summary>
    ''' Below 45° the subtracted term fades with De/B. At or above 45° the result equals (1 − 2δ/π)²
    ''' × (1 − e^(−De/B)), so De 0 gives 0.
    ''' </summary>
    Private Shared Function iDeltaFrottant(deltaD As Double, fondazione As Fondazione, de As Double) As Double

        If deltaD < Math.PI / 4 Then
            Return ((1 - 2 * deltaD / Math.PI) ^ 2) - (2 * deltaD / Math.PI) * (2 - 6 * deltaD / Math.PI) *
                             Math.Pow(Math.E, (-de / fondazione.B))
        Else
            Return ((1 - 2 * deltaD / Math.PI) ^ 2) -
                             Math.Pow((1 - 2 * deltaD / Math.PI), 2) * Math.Pow(Math.E, (-de / fondazione.B))
        End If

    End Function

    ''' <summary>
    ''' Example: δ = 22.5° gives (1 − 0.25)² = 0.5625.
    ''' </summary>
    Private Shared Function iDeltaCoerenti(deltaD As Double) As Double

        Return Math.Pow((1 - 2 * deltaD / Math.PI), 2)

    End Function

    ''' <summary>
    ''' Returns the first layer whose bottom lies strictly below d, so a base exactly on a boundary
    ''' takes the lower layer: with layers of 2 m and 3 m and d = 2, the second is returned. Throws
    ''' when d is at or below the bottom of the profile.
    ''' </summary>
    Private Shared Function CercaStratoPianoPosa(d As Double, stratigrafia As List(Of Strato)) As Strato

        Dim profCumulata As Double = 0
        For Each strato In stratigrafia
            profCumulata += strato.Spessore
            If d < profCumulata Then
                Return strato
            End If
        Next

        Throw New Exception(Traduzione.lr(102, "Nessuno strato con profondità >= alla profondità del piano di posa."))

    End Function

    ''' <summary>
    ''' Fraction of the base area that stays effective. For the circle it is the ratio of a circular
    ''' segment to the full disc; eB 0 gives 2·(π/2)/π − 0 = 1.
    ''' </summary>
    Private Function CalcolaIE(fondazione As Fondazione, eB As Double, eL As Double) As Double

        Select Case fondazione.Tipologia
            Case TipoFondazione.Nastriforme
                Return 1 - 2 * eB / fondazione.B
            Case TipoFondazione.Circolare
                Dim rFond As Double = fondazione.B * 0.5
                Return 2 * Math.Acos(eB / rFond) / Math.PI - 2 * eB / (Math.PI * rFond) * Math.Sqrt(1 - (eB / rFond) ^ 2)
            Case Else
                Return (1 - 2 * eB / fondazione.B) * (1 - 2 * eL / fondazione.L)
        End Select

    End Function

    ''' <summary>
    ''' Circles use the square-shape coefficients (flag 1). Rectangles interpolate linearly between
    ''' strip and square values by B/L, so B/L 0.5 gives their average and B = L gives the square
    ''' value alone.
    ''' </summary>
    Private Function CalcolaKpKc(fondazione As Fondazione, metodo As Metodi, categoriaTerreno As CategorieTerreno, de As Double) As Double

        Dim aCK0 As Double, bCK As Double, cCK As Double, kp0 As Double

        Select Case fondazione.Tipologia
            Case TipoFondazione.Nastriforme

                FattoriCategoriaTerreno(categoriaTerreno, metodo, 0, aCK0, bCK, cCK, kp0)
                Return CalcolaKpbl(fondazione.B, de, aCK0, bCK, cCK, kp0)

            Case TipoFondazione.Rettangolare

                Dim aC1 As Double, bC As Double, cC As Double, kpC1 As Double
                Dim aK0 As Double, bK As Double, cK As Double, kpK0 As Double

                FattoriCategoriaTerreno(categoriaTerreno, metodo, 1, aC1, bC, cC, kpC1)
                FattoriCategoriaTerreno(categoriaTerreno, metodo, 0, aK0, bK, cK, kpK0)

                Dim kpblSq As Double = CalcolaKpbl(fondazione.B, de, aC1, bC, cC, kpC1)
                Dim kpblNast As Double = CalcolaKpbl(fondazione.B, de, aK0, bK, cK, kpK0)

                Return kpblNast * (1 - (fondazione.B / fondazione.L)) + kpblSq * fondazione.B / fondazione.L

            Case Else

                Dim aC1 As Double, bC1 As Double, cC1 As Double, kpC1 As Double
                FattoriCategoriaTerreno(categoriaTerreno, metodo, 1, aC1, bC1, cC1, kpC1)
                Return CalcolaKpbl(fondazione.B, de, aC1, bC1, cC1, kpC1)

        End Select

    End Function

    ''' <summary>
    ''' Equals kp0 at De 0 and grows with De/B; e.g. the pressiometric clay strip coefficients with
    ''' De/B 1 give 0.8 + 0.22 × (1 − e^−1.3) ≈ 0.96.
    ''' </summary>
    Private Shared Function CalcolaKpbl(fondB As Double, de As Double, a As Double, b As Double, c As Double, kp0 As Double) As Double

        Return kp0 + (a + b * de / fondB) * (1 - Math.Pow(Math.E, (-c * de / fondB)))

    End Function

    ''' <summary>
    ''' A bfrattol of 0 selects strip coefficients and any other value the square ones. A category
    ''' matched by no case leaves the ByRef outputs as they were. In the penetrometric set Gessi and
    ''' RocceAlterate share the same values.
    ''' </summary>
    Private Shared Sub FattoriCategoriaTerreno(categoriaTerreno As CategorieTerreno, metodo As Metodi, bfrattol As Double, ByRef a As Double, ByRef b As Double, ByRef c As Double, ByRef kp0 As Double)

        If metodo = Metodi.Pressiometrico Then
            Select Case categoriaTerreno
                Case CategorieTerreno.ArgilleELimi
                    If bfrattol = 0 Then
                        a = 0.2
                        b = 0.02
                        c = 1.3
                        kp0 = 0.8
                    Else
                        a = 0.3
                        b = 0.02
                        c = 1.5
                        kp0 = 0.8
                    End If
                Case CategorieTerreno.SabbieEGhiaie
                    If bfrattol = 0 Then
                        a = 0.3
                        b = 0.05
                        c = 2
                        kp0 = 1
                    Else
                        a = 0.22
                        b = 0.18
                        c = 5
                        kp0 = 1
                    End If
                Case CategorieTerreno.Gessi
                    If bfrattol = 0 Then
                        a = 0.28
                        b = 0.22
                        c = 2.8
                        kp0 = 0.8
                    Else
                        a = 0.35
                        b = 0.31
                        c = 3
                        kp0 = 0.8
                    End If
                Case CategorieTerreno.RocceAlterate
                    If bfrattol = 0 Then
                        a = 0.2
                        b = 0.2
                        c = 3
                        kp0 = 0.8
                    Else
                        a = 0.2
                        b = 0.3
                        c = 3
                        kp0 = 0.8
                    End If
            End Select

        Else 'Metodo Penetrometrico

            Select Case categoriaTerreno
                Case CategorieTerreno.ArgilleELimi
                    If bfrattol = 0 Then
                        a = 0.07
                        b = 0.007
                        c = 1.3
                        kp0 = 0.27
                    Else
                        a = 0.1
                        b = 0.007
                        c = 1.5
                        kp0 = 0.27
                    End If
                Case CategorieTerreno.SabbieEGhiaie
                    If bfrattol = 0 Then
                        a = 0.04
                        b = 0.006
                        c = 2
                        kp0 = 0.09
                    Else
                        a = 0.03
                        b = 0.02
                        c = 5
                        kp0 = 0.09
                    End If
                Case CategorieTerreno.Gessi
                    If bfrattol = 0 Then
                        a = 0.04
                        b = 0.03
                        c = 3
                        kp0 = 0.11
                    Else
                        a = 0.05
                        b = 0.04
                        c = 3
                        kp0 = 0.11
                    End If
                Case CategorieTerreno.RocceAlterate
                    If bfrattol = 0 Then
                        a = 0.04
                        b = 0.03
                        c = 3
                        kp0 = 0.11
                    Else
                        a = 0.05
                        b = 0.04
                        c = 3
                        kp0 = 0.11
                    End If

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Thickness-weighted sum of Pl_Star from the surface down to D, divided by plE; the layer cut
    ''' by D counts only its part above D. Example: one 1 m layer with Pl_Star 0.5, D 1 and plE 1
    ''' gives De 0.5.
    ''' </summary>
    Private Shared Function CalcolaDe(fondazione As Fondazione, stratigrafia As List(Of Strato), plE As Double) As Double

        Dim profCumulata As Double = 0
        Dim contributoBase As Double = 0

        For Each strato In stratigrafia

            If profCumulata < fondazione.D Then
                If profCumulata + strato.Spessore <= fondazione.D Then
                    contributoBase += strato.Pl_Star * strato.Spessore
                Else
                    contributoBase += strato.Pl_Star * (strato.Spessore - Math.Abs(fondazione.D - (profCumulata + strato.Spessore)))
                End If
            Else
                Exit For
            End If

            profCumulata += strato.Spessore

        Next

        Return (1 / plE) * contributoBase

    End Function

    ''' <summary>
    ''' Keeps only the layer parts between D and D + hr, trimming the cloned entries at both ends,
    ''' then averages Pl_Star over hr. The pressiometric method takes the geometric mean
    ''' (∏Pl^h)^(1/hr) and the other takes Σ Pl·h / hr; both read Pl_Star. Example: D 1, hr 3 and
    ''' layers of 2 m and 5 m keep 1 m and 2 m, stopping at the second.
    ''' </summary>
    Private Shared Function CalcolaPlEQcE(fondazione As Fondazione, stratigrafia As List(Of Strato), hr As Double, metodo As Metodi) As Double

        ' Calcolo delle pressioni limiti Pl_Star
        ' Selezione strati fondazione
        Dim stratiInteressati As New List(Of Strato)
        Dim inf As Double = 0
        Dim sup As Double

        For Each strato In stratigrafia

            sup = inf + strato.Spessore

            If sup > fondazione.D Then
                stratiInteressati.Add(strato.Clone)
                If inf < fondazione.D Then
                    stratiInteressati.Last.Spessore -= (fondazione.D - inf)
                End If
                If sup > fondazione.D + hr Then
                    stratiInteressati.Last.Spessore -= (sup - (fondazione.D + hr))
                End If
            End If

            inf = sup

            If inf >= hr + fondazione.D Then Exit For

        Next

        If metodo = Metodi.Pressiometrico Then

            ' Calcolo della media geometrica per il metodo pressiometrico
            Dim prodStrati As Double = 1
            For Each strato In stratiInteressati
                prodStrati *= Math.Pow(strato.Pl_Star, strato.Spessore)
            Next
            Return Math.Pow(prodStrati, 1 / hr)

        Else

            ' Calcolo della media aritmetica per il metodo penetrometrico
            Dim mediaAritm As Double = 0
            For Each strato In stratiInteressati
                mediaAritm += strato.Pl_Star * strato.Spessore
            Next
            Return (1 / hr) * mediaAritm

        End If

    End Function

    ''' <summary>
    ''' Influence depth below the base. It is 1.5B unless eccentricity drops the effective ratio
    ''' below 0.5 (0.5625 for circles), where a linear reduction takes over that meets 1.5B at the
    ''' threshold: a strip with eB = B/4 gives 3B − 1.5B. A strip with B 2 and eB 0.6 gives 2.4.
    ''' VerificheELU_ESU rejects those smaller ratios for QuasiPermanente and Caratteristica, so
    ''' only Transitoria, Accidentale and unlisted types reach the reduced branches.
    ''' </summary>
    Private Shared Function CalcolaHr(fondazione As Fondazione, eB As Double, eL As Double) As Double

        Select Case fondazione.Tipologia

            Case TipoFondazione.Nastriforme
                If 1 - 2 * eB / fondazione.B >= 0.5 Then
                    Return 1.5 * fondazione.B
                Else
                    Return 3 * fondazione.B - 6 * eB
                End If

            Case TipoFondazione.Circolare
                If 1 - 2 * eB / fondazione.B >= 0.5625 Then
                    Return 1.5 * fondazione.B
                Else
                    Return (8 * fondazione.B / 3) - (16 * eB / 3)
                End If

            Case Else
                If (1 - 2 * eB / fondazione.B) * (1 - 2 * eL / fondazione.L) >= 0.5 Then
                    Return 1.5 * fondazione.B
                Else
                    ' The rectangle takes the smaller reduction over both sides and is capped at
                    ' 1.5B.
                    Return Math.Min(Math.Min(3 * fondazione.B - 6 * eB, 3 * fondazione.L - 6 * eL), 1.5 * fondazione.B)
                End If
        End Select

    End Function

#End Region

End Class
