Imports Dorvivel.Utilità

Namespace PericolositàSisma

    ''' <summary>
    ''' Azioni di sisma, vento e neve (NTC 2008) per un comune italiano o per coordinate date.
    ''' Legge comuni.txt e reticolo.txt dalla cartella di supporto e scrive i risultati nei
    ''' controlli ricevuti da Form1, nell'ordine fissato da Form1_Load.
    ''' </summary>
    Public Class AzioniComuniItalia

        ''' <summary>
        ''' The current comune, copied from comuni in Azioni_Comuni. Form1's altitude handlers and
        ''' caricaNeve overwrite its altitudine, and calcola_neve and azioniCoeff then use that
        ''' value.
        ''' </summary>
        Public Comune As DatiComune
        Public vento As DatiVento
        Public Neve As DatiNeve
        Public QuadReticolo As DatiReticolo
        ''' <summary>
        ''' Added to Comune.altitudine in calcola_neve and azioniCoeff; Form1 sets it from
        ''' txt_spostamento.
        ''' </summary>
        Public spost As Single
        ''' <summary>
        ''' Behaviour factor. azioni_q reads it again from txt_q and replaces zero or negative
        ''' values with 1, so η = 1/q stays finite.
        ''' </summary>
        Public q As Single = 1
        ''' <summary>
        ''' Building height: gives T1 in azioni_q and the height z of the wind exposure coefficient
        ''' in azioniCoeff.
        ''' </summary>
        Public Hedi As Single
        Public TipoSuolo As TipiSuolo
        Public CategoriaTopografica As CategorieTopografiche

        Private comuni As New List(Of DatiComune)
        Private reticolo As New List(Of PuntoReticolo)
        ''' <summary>
        ''' Set True only in Azioni_Comuni. Until a comune has been chosen, calcola_neve and
        ''' azioniCoeff only blank their labels.
        ''' </summary>
        Private comuneScelto As Boolean
        ''' <summary>
        ''' True when azioni_coordinate found a grid point in all four quadrants. Otherwise
        ''' parametriStati clears both lists, and azioni_q stops after computing T1.
        ''' </summary>
        Private sitoValido As Boolean
        ''' <summary>ag [g], F0 e Tc* del sito ai nove periodi di ritorno della tabella.</summary>
        Private sito(8, 2) As Single
        ''' <summary>Per SLO, SLD, SLV e SLC: TR, ag, F0, Tc*, TB, TC, TD, S, ST, Se(T1).</summary>
        Private stati(3, 9) As Single

        ''' <summary>
        ''' Nine return periods. Index i matches row i of sito and the i-th triple of values on each
        ''' reticolo.txt line.
        ''' </summary>
        Private Shared ReadOnly TrTabella() As Single = {30, 50, 72, 101, 140, 201, 475, 975, 2475}
        ''' <summary>
        ''' Exceedance probability in the reference period for SLO, SLD, SLV and SLC, in the same
        ''' order as nomiStati and the rows of stati.
        ''' </summary>
        Private Shared ReadOnly PVR() As Single = {0.81, 0.63, 0.1, 0.05}
        Private Shared ReadOnly nomiStati() As String = {"SLO", "SLD", "SLV", "SLC"}

        Private cmb_tipoCostruzione, cmb_classe, cmb_comune, cmb_suolo, cmb_catTopo, cmb_classeRugosità, cmb_EsposNeve As ComboBox
        Private lbl_descrizioneTipo, lbl_descrizioneClasse, lbl_Latitudine, lbl_Longitudine, lbl_VN, lbl_CU, lbl_VR As Label
        Private lbl_regione, lbl_provincia, lbl_altitudine, lbl_rugosità, lbl_velRif, lbl_pressCin, lbl_pressFin As Label
        Private lbl_esposizioneNeve, lbl_qsk, lbl_mu, lbl_Qneve, lbl_zonaNeve As Label
        Private lbl_p(3), lbl_d(3) As Label
        Private txt_q, Txt_esposTop, txt_coeffForma, txt_coeffDinamico, txt_angCop, txt_comune As TextBox
        Private txt_longitudine, txt_latitudine, txt_altitudine As TextBox
        Private lsv_parametriSisma, lsv_parametriSisma1 As ListView
        Private rdb(5) As RadioButton
        Private rdb_PR50, rdb_PR10, RDB_PR5 As RadioButton
        Private lst_comuni As ListBox
        Private chb_InsCoordinate, Chk_altitudine As CheckBox

        ''' <summary>
        ''' controlli must be Form1_Load's array in its fixed order; every index below is a position
        ''' in it. Both data files are also read here, so a missing file makes construction fail.
        ''' </summary>
        Public Sub New(ByVal controlli() As Control, ByVal dirSupporto As String)
            cmb_tipoCostruzione = controlli(0) : lbl_descrizioneTipo = controlli(1)
            cmb_classe = controlli(2) : lbl_descrizioneClasse = controlli(3)
            cmb_comune = controlli(4) : lbl_Latitudine = controlli(5) : lbl_Longitudine = controlli(6)
            For i = 0 To 3
                lbl_p(i) = controlli(7 + i)
                lbl_d(i) = controlli(14 + i)
            Next
            cmb_suolo = controlli(11) : cmb_catTopo = controlli(12) : txt_q = controlli(13)
            lsv_parametriSisma = controlli(18) : lsv_parametriSisma1 = controlli(19)
            lbl_VN = controlli(20) : lbl_CU = controlli(21) : lbl_VR = controlli(22)
            lbl_regione = controlli(23) : lbl_provincia = controlli(24) : lbl_altitudine = controlli(25)
            cmb_classeRugosità = controlli(26) : lbl_rugosità = controlli(27)
            For i = 0 To 5
                rdb(i) = controlli(29 + i)
            Next
            lbl_velRif = controlli(35) : lbl_pressCin = controlli(36) : lbl_pressFin = controlli(37)
            Txt_esposTop = controlli(38) : txt_coeffForma = controlli(39) : txt_coeffDinamico = controlli(40)
            cmb_EsposNeve = controlli(41) : lbl_esposizioneNeve = controlli(42) : txt_angCop = controlli(43)
            lbl_qsk = controlli(44) : lbl_mu = controlli(45) : lbl_Qneve = controlli(46)
            txt_comune = controlli(47) : lst_comuni = controlli(48) : chb_InsCoordinate = controlli(49)
            txt_longitudine = controlli(50) : txt_latitudine = controlli(51)
            Chk_altitudine = controlli(52) : txt_altitudine = controlli(53)
            rdb_PR50 = controlli(54) : rdb_PR10 = controlli(55) : RDB_PR5 = controlli(56)
            lbl_zonaNeve = controlli(57)

            ' The first line is a header and is skipped, and lines with fewer than 8 fields are
            ' ignored. comuni and cmb_comune.Items are filled in the same order, so
            ' cmb_comune.SelectedIndex indexes comuni directly; Azioni_Comuni, Azioni_Key and
            ' caricaNeve depend on this. Val reads numbers with a dot as decimal separator,
            ' whatever the culture.
            Dim righe() As String = IO.File.ReadAllLines(dirSupporto & "\comuni.txt")
            For r = 1 To righe.Length - 1
                Dim v() As String = righe(r).Split(";"c)
                If v.Length < 8 Then Continue For
                Dim c As New DatiComune
                With c
                    .località = v(0) : .provincia = v(1) : .regione = v(2)
                    .longitudine = Val(v(3)) : .latitudine = Val(v(4)) : .altitudine = Val(v(5))
                    .zonaVento = Val(v(6)) : .zonaNeve = v(7).Trim
                End With
                comuni.Add(c)
                cmb_comune.Items.Add(c.località)
            Next
            righe = IO.File.ReadAllLines(dirSupporto & "\reticolo.txt")
            For r = 1 To righe.Length - 1
                Dim v() As String = righe(r).Split(";"c)
                ' Each point needs 30 fields: ID, longitude, latitude and nine triples of ag, F0
                ' and Tc*. The value for period i and quantity k is field 3 + 3i + k, so the
                ' 475-year F0 (i = 6, k = 1) is v(22).
                If v.Length < 30 Then Continue For
                Dim p As New PuntoReticolo
                With p
                    .ID = v(0) : .longitudine = Val(v(1)) : .latitudine = Val(v(2))
                    ReDim .valori(8, 2)
                    For i = 0 To 8
                        For k = 0 To 2
                            .valori(i, k) = Val(v(3 + 3 * i + k))
                        Next
                    Next
                End With
                reticolo.Add(p)
            Next
        End Sub

#Region "Sisma"

        ''' <summary>
        ''' Index 0, 1 or 2 gives a VN of 10, 50 or 100 years; an index past the three entries
        ''' throws, and Form1's handler shows the message. Example: index 1 gives VN 50 and "Tipo
        ''' 2".
        ''' </summary>
        Public Sub Azioni_TipoCotruzione()
            Dim i As Integer = cmb_tipoCostruzione.SelectedIndex
            If i < 0 Then Exit Sub
            With QuadReticolo
                .VitaNominale = {10, 50, 100}(i)
                .TipoCostruzione = "Tipo " & (i + 1)
                lbl_descrizioneTipo.Text = {"Opere provvisorie, opere provvisionali, strutture in fase costruttiva",
                    "Opere ordinarie, ponti, opere infrastrutturali e dighe di dimensioni contenute o di importanza normale",
                    "Grandi opere, ponti, opere infrastrutturali e dighe di grandi dimensioni o di importanza strategica"}(i)
                lbl_VN.Text = .VitaNominale
            End With
            calcolaVR()
        End Sub

        Public Sub Azioni_ClasseEdificio()
            Dim i As Integer = cmb_classe.SelectedIndex
            If i < 0 Then Exit Sub
            With QuadReticolo
                .coefficenteDuso = {0.7F, 1.0F, 1.5F, 2.0F}(i)
                .ClasseEdificioTxt = "Classe " & {"I", "II", "III", "IV"}(i)
                lbl_descrizioneClasse.Text = {"Costruzioni con presenza solo occasionale di persone, edifici agricoli",
                    "Costruzioni il cui uso preveda normali affollamenti, senza contenuti pericolosi per l'ambiente e senza funzioni pubbliche e sociali essenziali",
                    "Costruzioni il cui uso preveda affollamenti significativi, industrie con attività pericolose per l'ambiente",
                    "Costruzioni con funzioni pubbliche o strategiche importanti, anche con riferimento alla gestione della protezione civile"}(i)
                lbl_CU.Text = .coefficenteDuso
            End With
            calcolaVR()
        End Sub

        ''' <summary>
        ''' VR = VN·CU, mai sotto 35 anni; TR di ogni stato limite = −VR / ln(1 − PVR).
        ''' </summary>
        Private Sub calcolaVR()
            With QuadReticolo
                ' Example: VN 50 and CU 1.0 give VR 50. SLV (PVR 0.1) then has TR = −50 / ln 0.9 ≈
                ' 475 years, and SLO (PVR 0.81) about 30. VN 10 with CU 0.7 gives 7, which is
                ' raised to 35.
                .PeriodoRiferimento = Math.Max(.VitaNominale * .coefficenteDuso, 35)
                lbl_VR.Text = .PeriodoRiferimento
                For s = 0 To 3
                    stati(s, 0) = -.PeriodoRiferimento / Math.Log(1 - PVR(s))
                Next
            End With
            ' parametriStati interpolates ag, F0 and Tc* again at the new TRs and refreshes the
            ' spectrum.
            parametriStati()
        End Sub

        ''' <summary>
        ''' I quattro punti del reticolo attorno al sito, il più vicino in ogni quadrante
        ''' (NO, NE, SO, SE), e i valori del sito come media pesata sull'inverso delle distanze.
        ''' </summary>
        Public Sub azioni_coordinate(ByVal lon As Single, ByVal lat As Single)
            ' Quadrant codes: 0 north-west, 1 north-east, 2 south-west, 3 south-east. A point on
            ' the site's latitude counts as north, and one on its longitude as east.
            Dim vicini(3) As Integer
            Dim dist(3) As Double
            For k = 0 To 3
                vicini(k) = -1 : dist(k) = Double.MaxValue
                ' The labels are blanked first, so points from an earlier site do not stay on
                ' screen when a quadrant turns out empty.
                lbl_p(k).Text = "" : lbl_d(k).Text = ""
            Next
            For j = 0 To reticolo.Count - 1
                Dim k As Integer = If(reticolo(j).latitudine >= lat, 0, 2) + If(reticolo(j).longitudine >= lon, 1, 0)
                Dim d As Double = distanzaKm(lon, lat, reticolo(j).longitudine, reticolo(j).latitudine)
                ' Within each quadrant only the nearest point is kept, measured by great-circle
                ' distance in km.
                If d < dist(k) Then vicini(k) = j : dist(k) = d
            Next
            ' A site near the edge of the grid, with no point in some quadrant, leaves sitoValido
            ' False. sito keeps its old values, but parametriStati then clears the lists instead
            ' of using them.
            sitoValido = Array.IndexOf(vicini, -1) < 0
            If sitoValido Then
                For k = 0 To 3
                    lbl_p(k).Text = reticolo(vicini(k)).ID
                    lbl_d(k).Text = Format(dist(k), "0.00")
                Next
                For i = 0 To 8
                    For v = 0 To 2
                        Dim valori(3) As Single
                        For k = 0 To 3
                            valori(k) = reticolo(vicini(k)).valori(i, v)
                        Next
                        ' Each of the 27 site values is weighted on its own, with the same four
                        ' distances.
                        sito(i, v) = mediaPesata(valori, dist)
                    Next
                    sito(i, 0) /= 10 ' ag da g/10 a g
                Next
            End If
            ' Runs even when the site is invalid, so the lists are cleared instead of still
            ' showing the previous site.
            parametriStati()
        End Sub

        ''' <summary>
        ''' p = Σ(pi/di) / Σ(1/di); un punto a distanza nulla dà il proprio valore.
        ''' </summary>
        Public Shared Function mediaPesata(ByVal p() As Single, ByVal d() As Double) As Single
            Dim num, den As Double
            For k = 0 To p.Length - 1
                ' Example with two values: 0.1 at 1 km and 0.2 at 3 km give (0.1 + 0.0667) / (1 +
                ' 0.333) = 0.125, closer to the nearer point.
                If d(k) = 0 Then Return p(k)
                num += p(k) / d(k)
                den += 1 / d(k)
            Next
            Return num / den
        End Function

        Public Shared Function distanzaKm(ByVal lon1 As Double, ByVal lat1 As Double, ByVal lon2 As Double, ByVal lat2 As Double) As Double
            Dim r As Double = Math.PI / 180
            ' Haversine formula on a sphere of radius 6371 km; one degree of latitude comes out at
            ' about 111.2 km.
            Dim a As Double = Math.Sin((lat2 - lat1) * r / 2) ^ 2 + Math.Cos(lat1 * r) * Math.Cos(lat2 * r) * Math.Sin((lon2 - lon1) * r / 2) ^ 2
            Return 2 * 6371 * Math.Asin(Math.Sqrt(a))
        End Function

        ''' <summary>
        ''' Interpolazione logaritmica tra i periodi di ritorno della tabella che comprendono TR;
        ''' fuori dall'intervallo 30-2475 anni i valori estremi. valori(i) vale a TrTabella(i).
        ''' </summary>
        Public Shared Function interpolaTR(ByVal tr As Double, ByVal valori() As Single) As Single
            ' Interpolation is linear in log(value) against log(TR), so every entry in valori must
            ' be positive. A TR equal to a table entry returns that entry exactly: 475 gives
            ' valori(6).
            If tr <= TrTabella(0) Then Return valori(0)
            For i = 1 To 8
                If tr <= TrTabella(i) Then
                    Return Math.Exp(Math.Log(valori(i - 1)) + Math.Log(valori(i) / valori(i - 1)) *
                                    Math.Log(tr / TrTabella(i - 1)) / Math.Log(TrTabella(i) / TrTabella(i - 1)))
                End If
            Next
            Return valori(8)
        End Function

        ''' <summary>
        ''' ag, F0 e Tc* di ogni stato limite al suo TR, mostrati in lsv_parametriSisma; poi lo spettro.
        ''' </summary>
        Private Sub parametriStati()
            If Not sitoValido Then
                lsv_parametriSisma.Clear()
                lsv_parametriSisma1.Clear()
                Exit Sub
            End If
            ' Row 0 and column 0 of el stay empty. Rows 1 to 4 carry SLO to SLC, and columns 1 to
            ' 4 carry TR, ag, F0 and Tc*.
            Dim el(4, 4) As String
            For s = 0 To 3
                For v = 0 To 2
                    Dim valori(8) As Single
                    For i = 0 To 8
                        valori(i) = sito(i, v)
                    Next
                    ' stati(s, 1) to stati(s, 3) receive ag, F0 and Tc* at the TR that calcolaVR
                    ' set for the state.
                    stati(s, v + 1) = interpolaTR(stati(s, 0), valori)
                Next
                el(s + 1, 1) = Format(stati(s, 0), "0")
                el(s + 1, 2) = Format(stati(s, 1), "0.000")
                el(s + 1, 3) = Format(stati(s, 2), "0.000")
                el(s + 1, 4) = Format(stati(s, 3), "0.000")
            Next
            caricaLista(lsv_parametriSisma, {"TR", "ag", "F0", "Tc*"}, el)
            ' The spectrum is built from these values, so it is recomputed here.
            azioni_q()
        End Sub

        Public Sub azioni_suolo()
            ' No selection (−1) counts as index 0, for both the soil and the topography.
            TipoSuolo = Math.Max(cmb_suolo.SelectedIndex, 0)
            CategoriaTopografica = Math.Max(cmb_catTopo.SelectedIndex, 0)
            azioni_q()
        End Sub

        ''' <summary>
        ''' Spettro di progetto (NTC 2008 3.2.3): S, ST, TB, TC, TD e Se(T1) per ogni stato limite,
        ''' con η = 1/q e T1 = 0.075·H^0.75.
        ''' </summary>
        Public Sub azioni_q()
            q = TxtToSng(txt_q.Text)
            If q <= 0 Then q = 1
            ' T1 is updated before the validity test, so it follows Hedi even without a site.
            ' Example: H = 10 m gives 10^0.75 ≈ 5.62 and T1 ≈ 0.42 s.
            QuadReticolo.punto.T1 = 0.075 * Hedi ^ 0.75
            If Not sitoValido Then Exit Sub
            Dim el(4, 6) As String
            For s = 0 To 3
                ' r holds TB, TC, TD, S, ST and Se in that order and is copied unchanged into
                ' stati(s, 4) to stati(s, 9). Only the list shows them reordered as S, ST, TB, TC,
                ' TD, Se.
                Dim r() As Single = spettro(stati(s, 1), stati(s, 2), stati(s, 3), TipoSuolo, CategoriaTopografica, q, QuadReticolo.punto.T1)
                For v = 0 To 5
                    stati(s, 4 + v) = r(v)
                Next
                ' S, ST, TB, TC, TD, Se(T1)
                el(s + 1, 1) = Format(r(3), "0.000")
                el(s + 1, 2) = Format(r(4), "0.000")
                el(s + 1, 3) = Format(r(0), "0.000")
                el(s + 1, 4) = Format(r(1), "0.000")
                el(s + 1, 5) = Format(r(2), "0.000")
                el(s + 1, 6) = Format(r(5), "0.000")
            Next
            caricaLista(lsv_parametriSisma1, {"S", "ST", "TB", "TC", "TD", "Se(T1)"}, el)
            ' QuadReticolo.punto receives every state's values; Button6_Click reads them from
            ' here.
            With QuadReticolo.punto
                .TrSLO = stati(0, 0) : .ag_SLO = stati(0, 1) : .Fo_SLO = stati(0, 2) : .Tcò_SLO = stati(0, 3) : .Tb_SLO = stati(0, 4)
                .Tc_SLO = stati(0, 5) : .Td_SLO = stati(0, 6) : .S_SLO = stati(0, 7) : .st_SLO = stati(0, 8) : .Se_SLO = stati(0, 9)
                .TrSLD = stati(1, 0) : .ag_SLD = stati(1, 1) : .Fo_SLD = stati(1, 2) : .Tcò_SLD = stati(1, 3) : .Tb_SLD = stati(1, 4)
                .Tc_SLD = stati(1, 5) : .Td_SLD = stati(1, 6) : .S_SLD = stati(1, 7) : .st_SLD = stati(1, 8) : .Se_SLD = stati(1, 9)
                .TrSLV = stati(2, 0) : .ag_SLV = stati(2, 1) : .Fo_SLV = stati(2, 2) : .Tcò_SLV = stati(2, 3) : .Tb_SLV = stati(2, 4)
                .Tc_SLV = stati(2, 5) : .Td_SLV = stati(2, 6) : .S_SLV = stati(2, 7) : .st_SLV = stati(2, 8) : .Se_SLV = stati(2, 9)
                .TrSLC = stati(3, 0) : .ag_SLC = stati(3, 1) : .Fo_SLC = stati(3, 2) : .Tcò_SLC = stati(3, 3) : .Tb_SLC = stati(3, 4)
                .Tc_SLC = stati(3, 5) : .Td_SLC = stati(3, 6) : .S_SLC = stati(3, 7) : .st_SLC = stati(3, 8) : .Se_SLC = stati(3, 9)
            End With
        End Sub

        ''' <summary>
        ''' Restituisce TB, TC, TD, S, ST e Se(T1) [g] per ag [g], F0, Tc* (NTC 2008 Tab. 3.2.V,
        ''' 3.2.VI e 3.2.3.2.1).
        ''' </summary>
        Public Shared Function spettro(ByVal ag As Single, ByVal F0 As Single, ByVal Tcs As Single, ByVal suolo As TipiSuolo,
                                       ByVal topo As CategorieTopografiche, ByVal q As Single, ByVal T1 As Single) As Single()
            ' Example: soil A, topography 0, ag 0.2, F0 2.5, Tc* 0.3, q 1, T1 0.42. This gives S
            ' 1, TC 0.3, TB 0.1 and TD 2.4. T1 lies between TC and TD, so Se = 0.2·2.5·0.3/0.42 ≈
            ' 0.357.
            Dim SS, CC As Double
            Select Case suolo
                Case TipiSuolo.A : SS = 1 : CC = 1
                Case TipiSuolo.B : SS = limita(1.4 - 0.4 * F0 * ag, 1, 1.2) : CC = 1.1 * Tcs ^ -0.2
                Case TipiSuolo.C : SS = limita(1.7 - 0.6 * F0 * ag, 1, 1.5) : CC = 1.05 * Tcs ^ -0.33
                Case TipiSuolo.D : SS = limita(2.4 - 1.5 * F0 * ag, 0.9, 1.8) : CC = 1.25 * Tcs ^ -0.5
                Case TipiSuolo.E : SS = limita(2 - 1.1 * F0 * ag, 1, 1.6) : CC = 1.15 * Tcs ^ -0.4
            End Select
            ' topo indexes the four ST values; a value above 3 throws.
            Dim ST As Double = {1, 1.2, 1.2, 1.4}(topo)
            Dim S As Double = SS * ST
            Dim TC As Double = CC * Tcs
            Dim TB As Double = TC / 3
            Dim TD As Double = 4 * ag + 1.6
            ' With T1 = 0 (H = 0), the first branch reduces to Se = ag·S.
            Dim eta As Double = 1 / q
            Dim Se As Double
            If T1 < TB Then
                Se = ag * S * eta * F0 * (T1 / TB + (1 - T1 / TB) / (eta * F0))
            ElseIf T1 < TC Then
                Se = ag * S * eta * F0
            ElseIf T1 < TD Then
                Se = ag * S * eta * F0 * TC / T1
            Else
                Se = ag * S * eta * F0 * TC * TD / T1 ^ 2
            End If
            Return {TB, TC, TD, S, ST, Se}
        End Function

        Private Shared Function limita(ByVal x As Double, ByVal min As Double, ByVal max As Double) As Double
            Return Math.Min(Math.Max(x, min), max)
        End Function

        Private Sub caricaLista(ByVal lsv As ListView, ByVal colonne() As String, ByVal el(,) As String)
            Dim n As Short = colonne.Length
            ' Every column is 50 wide and right-aligned. The four rows are labelled from nomiStati
            ' in a left-aligned header column 40 wide, and el then fills the table.
            Dim larghezze(n - 1) As Short
            Dim allineamenti(n - 1) As HorizontalAlignment
            For i = 0 To n - 1
                larghezze(i) = 50
                allineamenti(i) = HorizontalAlignment.Right
            Next
            Dim lista As New Cls_carica_listview(lsv, n, 4, Cls_carica_listview.intestazioni.RigeColonne, larghezze, colonne,
                                                nomiStati, Nothing, allineamenti, 40, HorizontalAlignment.Left)
            lista.carica_elementi(el, {0, 1, 2, 3, 4})
        End Sub

#End Region

#Region "Scelta del comune"

        ''' <summary>
        ''' filtra True: elenca in lst_comuni i comuni che iniziano con il testo di txt_comune.
        ''' filtra False: rende comune corrente la voce indice di lst_comuni (−1: quella selezionata).
        ''' </summary>
        Public Sub Azioni_ComuniTXT(ByVal indice As Integer, ByVal filtra As Boolean)
            ' Prefix match ignoring case in the current culture: "ro" lists every comune whose
            ' name starts with "Ro". An empty or blank box clears the list and hides it.
            If filtra Then
                Dim testo As String = txt_comune.Text.Trim
                lst_comuni.Items.Clear()
                lst_comuni.Visible = testo <> ""
                If testo = "" Then Exit Sub
                For Each c In comuni
                    If c.località.StartsWith(testo, StringComparison.CurrentCultureIgnoreCase) Then lst_comuni.Items.Add(c.località)
                Next
            Else
                If indice = -1 Then indice = lst_comuni.SelectedIndex
                If indice < 0 OrElse indice >= lst_comuni.Items.Count Then Exit Sub
                ' The list holds only names, so the comune is found again by its text in
                ' cmb_comune; with duplicate names, the first one in file order is taken.
                Dim k As Integer = cmb_comune.Items.IndexOf(lst_comuni.Items(indice))
                lst_comuni.Visible = False
                ' Setting SelectedIndex to its current value raises no SelectedIndexChanged, so in
                ' that case Azioni_Comuni is called directly. Otherwise Form1's handler calls it.
                If cmb_comune.SelectedIndex = k Then Azioni_Comuni() Else cmb_comune.SelectedIndex = k
            End If
        End Sub

        ''' <summary>
        ''' Makes the selected entry the current comune and fills its labels. It then recomputes in
        ''' a fixed order: grid and spectrum through azioni_coordinate, then snow, then wind.
        ''' </summary>
        Public Sub Azioni_Comuni()
            Dim i As Integer = cmb_comune.SelectedIndex
            If i < 0 Then Exit Sub
            ' Relies on comuni and cmb_comune.Items being in the same order.
            Comune = comuni(i)
            comuneScelto = True
            With Comune
                lbl_regione.Text = .regione
                lbl_provincia.Text = .provincia
                lbl_altitudine.Text = .altitudine
                lbl_Latitudine.Text = Format(.latitudine, "0.0000")
                lbl_Longitudine.Text = Format(.longitudine, "0.0000")
                azioni_coordinate(.longitudine, .latitudine)
            End With
            calcola_neve()
            azioni_rugosità()
        End Sub

        Public Sub Azioni_KeyTXT(ByVal c As Char)
            Select Case c
                Case ChrW(Keys.Enter)
                    ' Enter takes the first entry of the filtered list, not the highlighted one.
                    If lst_comuni.Items.Count > 0 Then Azioni_ComuniTXT(0, False)
                Case ChrW(Keys.Escape)
                    lst_comuni.Visible = False
            End Select
        End Sub

        Public Sub Azioni_Key(ByVal c As Char)
            If c <> ChrW(Keys.Enter) Then Exit Sub
            Dim testo As String = cmb_comune.Text
            ' Searches comuni, whose order matches cmb_comune, for the first name starting with
            ' the typed text; with no match the selection is left alone.
            Dim k As Integer = comuni.FindIndex(Function(x) x.località.StartsWith(testo, StringComparison.CurrentCultureIgnoreCase))
            If k >= 0 Then cmb_comune.SelectedIndex = k
        End Sub

#End Region

#Region "Vento"

        Public Sub azioni_rugosità()
            Dim i As Integer = cmb_classeRugosità.SelectedIndex
            If i >= 0 Then
                ' Index 0 to 3 is rugosity class A to D. It serves as the row in
                ' categoriaEsposizione and also picks the text shown.
                vento.index_rugosità = i
                vento.ClasseRugosità = i
                lbl_rugosità.Text = {"Aree urbane in cui almeno il 15% della superficie sia coperto da edifici la cui altezza media superi i 15 m",
                    "Aree urbane (non di classe A), suburbane, industriali e boschive",
                    "Aree con ostacoli diffusi (alberi, case, muri, recinzioni...); aree con rugosità non riconducibile alle classi A, B, D",
                    "Aree prive di ostacoli (aperta campagna, aeroporti, aree agricole, pascoli, zone paludose o sabbiose, superfici innevate o ghiacciate, mare, laghi...)"}(i)
            End If
            ' Runs even with no class selected; azioniCoeff then finds category 0 and computes no
            ' pressure.
            Vento_azioni_categoria()
        End Sub

        Public Sub Vento_azioni_categoria()
            ' 0 when no button is checked, otherwise 1 to 6 for rdb_1 to rdb_6.
            vento.categoria = 0
            For i = 0 To 5
                If rdb(i).Checked Then vento.categoria = i + 1
            Next
            azioniCoeff()
        End Sub

        ''' <summary>
        ''' Velocità e pressione del vento (NTC 2008 3.3) con i coefficienti ct, cp e cd; poi,
        ''' poiché H determina T1, anche Se(T1).
        ''' </summary>
        Public Sub azioniCoeff()
            With vento
                .ct = TxtToSng(Txt_esposTop.Text)
                .cp = TxtToSng(txt_coeffForma.Text)
                .cd = TxtToSng(txt_coeffDinamico.Text)
                ' Return period from the three buttons: 10 or 5 years, or 50 when neither of those
                ' two is checked.
                .Tr = If(rdb_PR10.Checked, 10, If(RDB_PR5.Checked, 5, 50))
                ' The labels are blanked first. They are filled only once a comune has been
                ' chosen, and the two pressures only when the category is not 0.
                lbl_velRif.Text = "" : lbl_pressCin.Text = "" : lbl_pressFin.Text = ""
                If comuneScelto Then
                    .Vb = velocitàRiferimento(Comune.zonaVento, Comune.altitudine + spost, .Tr)
                    ' Example: a Vb of 25 gives Qr = 0.625·625 ≈ 390.6.
                    .Qr = 0.5 * 1.25 * .Vb ^ 2
                    lbl_velRif.Text = Format(.Vb, "0.00")
                    Dim cat As Integer = If(cmb_classeRugosità.SelectedIndex < 0, 0,
                                            categoriaEsposizione(Comune.zonaVento, .index_rugosità, .categoria))
                    ' Pressure is Qr·ce·cp·cd, with ce taken at height Hedi, and 0 when the figure
                    ' gives no category. The label shows the pressure divided by 10.
                    .pressione = If(cat = 0, 0, .Qr * coeffEsposizione(cat, .ct, Hedi) * .cp * .cd)
                    If cat > 0 Then
                        lbl_pressCin.Text = Format(.Qr, "0.00")
                        lbl_pressFin.Text = Format(.pressione / 10, "0.00")
                    End If
                End If
            End With
            ' H may have changed T1, so the spectrum is refreshed as well.
            azioni_q()
        End Sub

        ''' <summary>
        ''' vr = αR·vb, con vb da zona e altitudine (Tab. 3.3.I) e αR dal periodo di ritorno Tr.
        ''' </summary>
        Public Shared Function velocitàRiferimento(ByVal zona As Integer, ByVal altitudine As Single, ByVal Tr As Single) As Single
            ' zona must be 1 to 9, since it indexes the three rows; any other zone throws.
            ' Example: zone 3 at 600 m gives vb = 27 + 0.02·(600 − 500) = 29. With Tr 50 the
            ' factor 0.75·√(1 − 0.2·ln(−ln 0.98)) is about 1.00, so the result is about 29.0.
            Dim vb0 As Single = {25, 25, 27, 28, 28, 28, 28, 30, 31}(zona - 1)
            Dim a0 As Single = {1000, 750, 500, 500, 750, 500, 1000, 1500, 500}(zona - 1)
            Dim ka As Single = {0.01, 0.015, 0.02, 0.02, 0.015, 0.02, 0.015, 0.01, 0.02}(zona - 1)
            Dim vb As Single = If(altitudine <= a0, vb0, vb0 + ka * (altitudine - a0))
            Return 0.75 * Math.Sqrt(1 - 0.2 * Math.Log(-Math.Log(1 - 1 / Tr))) * vb
        End Function

        ''' <summary>
        ''' Categoria di esposizione 1..5 (I..V) dalla Fig. 3.3.2: riga = classe di rugosità
        ''' (0 = A), colonna 1..6 = rdb_1..rdb_6; 0 dove la figura non dà categoria.
        ''' </summary>
        Public Shared Function categoriaEsposizione(ByVal zona As Integer, ByVal rugosità As Integer, ByVal colonna As Integer) As Integer
            ' With no category chosen (colonna 0), the result is 0 at once.
            If colonna < 1 Then Return 0
            Dim righe() As String
            Select Case zona
                ' Each string is one rugosity row, A to D. Character colonna − 1 is the category,
                ' and "-" reads as 0 through Val. Zones 1 to 5 share one table; zone 9 and any
                ' other zone use Case Else.
                Case 1 To 5 : righe = {"-44555", "-33444", "-23344", "122223"}
                Case 6 : righe = {"-34555", "-23444", "-23344", "112233"}
                Case 7 : righe = {"--4444", "--4444", "--3333", "123333"}
                Case 8 : righe = {"--4444", "--4444", "--3333", "122222"}
                Case Else : righe = {"-11111", "-11111", "-11111", "111111"}
            End Select
            ' These two cells differ from their zone's shared table, so they are returned before
            ' the lookup.
            If zona = 5 And rugosità = 2 And colonna = 2 Then Return 3
            If zona = 1 And rugosità = 3 And colonna = 6 Then Return 4
            ' Example: zone 3, class D (3) and rdb_1 give "122223"(0), which is 1.
            Return Val(righe(rugosità)(colonna - 1))
        End Function

        ''' <summary>
        ''' ce(z) = kr²·ct·ln(z/z0)·(7 + ct·ln(z/z0)), con z non sotto zmin (Tab. 3.3.II).
        ''' </summary>
        Public Shared Function coeffEsposizione(ByVal categoria As Integer, ByVal ct As Single, ByVal z As Single) As Single
            ' categoria must be 1 to 5. Example: category 2, ct 1, z 10 m: kr 0.19, z0 0.05 and
            ' ln(200) ≈ 5.30, so ce ≈ 0.0361·5.30·12.30 ≈ 2.35. Heights below zmin, including H =
            ' 0, use zmin.
            Dim kr As Single = {0.17, 0.19, 0.2, 0.22, 0.23}(categoria - 1)
            Dim z0 As Single = {0.01, 0.05, 0.1, 0.3, 0.7}(categoria - 1)
            Dim zmin As Single = {2, 4, 5, 8, 12}(categoria - 1)
            Dim l As Double = Math.Log(Math.Max(z, zmin) / z0)
            Return kr ^ 2 * ct * l * (7 + ct * l)
        End Function

#End Region

#Region "Neve"

        Public Sub azioniEsposizioneNeve()
            Dim i As Integer = cmb_EsposNeve.SelectedIndex
            If i < 0 Then Exit Sub
            ' Index 0, 1 or 2 gives Ce 0.9, 1.0 or 1.1; Form1_Load selects 1.
            Neve.Ce = {0.9F, 1.0F, 1.1F}(i)
            lbl_esposizioneNeve.Text = {"Battuta dai venti: aree pianeggianti non ostruite esposte su tutti i lati",
                "Normale: nessuna significativa rimozione di neve dovuta al vento",
                "Riparata: costruzione più bassa del terreno circostante o circondata da costruzioni o alberi più alti"}(i)
            calcola_neve()
        End Sub

        Public Sub azioniAngolo()
            Neve.angolo = TxtToSng(txt_angCop.Text)
            calcola_neve()
        End Sub

        ''' <summary>
        ''' qs = μ1·qsk·Ce (Ct = 1), con qsk dalla zona e dall'altitudine (NTC 2008 3.4.2).
        ''' </summary>
        Public Sub calcola_neve()
            ' The labels are blanked first and stay blank until a comune has been chosen. Example:
            ' zone I-M at 800 m, flat roof, Ce 1: qsk = 100·1.35·(1 + (800/602)²) ≈ 373, μ1 is
            ' 0.8, and qs ≈ 299.
            lbl_zonaNeve.Text = "" : lbl_qsk.Text = "" : lbl_mu.Text = "" : lbl_Qneve.Text = ""
            If Not comuneScelto Then Exit Sub
            With Neve
                .qsk = caricoNeveSuolo(Comune.zonaNeve, Comune.altitudine + spost)
                .mu = coeffForma(.angolo)
                .Qneve = .mu * .qsk * .Ce
                lbl_zonaNeve.Text = Comune.zonaNeve
                lbl_qsk.Text = Format(.qsk, "0")
                lbl_mu.Text = Format(.mu, "0.00")
                lbl_Qneve.Text = Format(.Qneve, "0")
            End With
        End Sub

        ''' <summary>
        ''' qsk in daN/m² per zona (I-A, I-M, II, III) e altitudine as in m.
        ''' </summary>
        Public Shared Function caricoNeveSuolo(ByVal zona As String, ByVal altitudine As Single) As Single
            Dim q200, k, a As Single
            ' The zone text must match exactly; any other text, including "III", takes the last
            ' row. At or below 200 m the result is the zone constant times 100, so zone II gives
            ' 100.
            Select Case zona
                Case "I-A" : q200 = 1.5 : k = 1.39 : a = 728
                Case "I-M" : q200 = 1.5 : k = 1.35 : a = 602
                Case "II" : q200 = 1 : k = 0.85 : a = 481
                Case Else : q200 = 0.6 : k = 0.51 : a = 481
            End Select
            Return 100 * If(altitudine <= 200, q200, k * (1 + (altitudine / a) ^ 2))
        End Function

        ''' <summary>
        ''' μ1 per falda con inclinazione α in gradi.
        ''' </summary>
        Public Shared Function coeffForma(ByVal alfa As Single) As Single
            ' Example: 45° gives 0.8·15/30 = 0.4, and 60° or steeper gives 0.
            If alfa <= 30 Then Return 0.8
            If alfa < 60 Then Return 0.8 * (60 - alfa) / 30
            Return 0
        End Function

#End Region

#Region "Caricamento da file"

        Public Sub CaricaSisma(ByVal tipo As Short, ByVal classe As Short, ByVal comune As String, ByVal suolo As Short,
                               ByVal catTopo As Short, ByVal q As Single, ByVal Hedi As Single, ByVal chkCoordinate As Boolean,
                               ByVal lon As Single, ByVal lat As Single, ByVal lonComune As Single, ByVal latComune As Single)
            ' The comune is found by its name; a name not in the list throws, and ApriArchivio
            ' reports it through its Catch.
            Dim k As Integer = cmb_comune.Items.IndexOf(comune)
            If k < 0 Then Throw New ArgumentException("Comune non presente nei dati: " & comune)
            ' Hedi is set first, so every azioni_q run during the replay computes T1 from the
            ' saved height.
            Me.Hedi = Hedi
            ' The caller has Form1's handlers inhibited, so each selection is followed here by the
            ' matching call, type before class, just as the handlers would run them.
            cmb_tipoCostruzione.SelectedIndex = tipo
            Azioni_TipoCotruzione()
            cmb_classe.SelectedIndex = classe
            Azioni_ClasseEdificio()
            cmb_suolo.SelectedIndex = suolo
            cmb_catTopo.SelectedIndex = catTopo
            txt_q.Text = q
            ' The step-by-step enabling that Form1's handlers would do is done here all at once.
            For Each c As Control In {cmb_classe, txt_comune, cmb_suolo, cmb_catTopo, txt_q, chb_InsCoordinate}
                c.Enabled = True
            Next
            ' With ApriArchivio's inibisceSisma set, this text fills no list; the list is hidden
            ' explicitly in any case.
            txt_comune.Text = comune
            lst_comuni.Visible = False
            cmb_comune.SelectedIndex = k
            ' azioni_suolo is not called, so soil and topography are taken directly from the saved
            ' indices.
            TipoSuolo = Math.Max(suolo, 0)
            CategoriaTopografica = Math.Max(catTopo, 0)
            ' Computes the grid, spectrum, snow and wind from the comune's own coordinates.
            Azioni_Comuni()
            txt_longitudine.Text = lon
            txt_latitudine.Text = lat
            ' If the checkbox already has the saved state, no CheckedChanged is raised, so typed
            ' coordinates are applied directly. Otherwise changing Checked runs Form1's
            ' chb_InsCoordinate_CheckedChanged, which does not test inibisceSisma and recomputes
            ' from the text boxes or the labels.
            If chb_InsCoordinate.Checked = chkCoordinate Then
                If chkCoordinate Then azioni_coordinate(lon, lat)
            Else
                chb_InsCoordinate.Checked = chkCoordinate
            End If
        End Sub

        Public Sub caricaVento(ByVal indexRugosità As Short, ByVal ct As Single, ByVal cp As Single, ByVal cd As Single,
                               ByVal categoria As Short, ByVal periodoRitorno As Short)
            cmb_classeRugosità.SelectedIndex = indexRugosità
            Txt_esposTop.Text = ct
            txt_coeffForma.Text = cp
            txt_coeffDinamico.Text = cd
            For i = 0 To 5
                ' Category 0 leaves all six buttons unchecked.
                rdb(i).Checked = (i + 1 = categoria)
            Next
            Select Case periodoRitorno
                Case 10 : rdb_PR10.Checked = True
                Case 5 : RDB_PR5.Checked = True
                Case Else : rdb_PR50.Checked = True
            End Select
            ' Recomputes at the end, so the result uses every restored value, whichever change
            ' events did or did not fire.
            azioni_rugosità()
        End Sub

        Public Sub caricaNeve(ByVal indexEsposizione As Short, ByVal angolo As Single, ByVal chkAltitudine As Boolean,
                              ByVal altitudine As Single, ByVal altitudineComune As Single)
            cmb_EsposNeve.SelectedIndex = indexEsposizione
            txt_angCop.Text = angolo
            ' Form1's txt_altitudine handler writes this value into Comune.altitudine even when
            ' chkAltitudine is False, and the Chk_altitudine handler runs only if Checked actually
            ' changes.
            txt_altitudine.Text = altitudine
            Chk_altitudine.Checked = chkAltitudine
            ' The altitude is therefore set explicitly: the typed value, or the comune's value
            ' from comuni. The latter needs a selected comune, which CaricaSisma leaves in place.
            Comune.altitudine = If(chkAltitudine, altitudine, comuni(cmb_comune.SelectedIndex).altitudine)
            calcola_neve()
            azioni_rugosità()
        End Sub

#End Region

    End Class

End Namespace
