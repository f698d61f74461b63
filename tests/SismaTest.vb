''' <summary>
''' Tests the seismic part. From construction type and class it derives VR, then the comune is
''' picked from a list or coordinates are typed, and the test reads the four grid points with
''' distances, the table of TR, ag, F0 and Tc* per limit state, and the site spectrum. Form tests
''' drive Form1 through the helpers and read list view cells. Static tests call AzioniComuniItalia
''' functions with chosen inputs. The form also stores its results in the shared sisma object, which
''' some tests read after the form has updated it.
''' </summary>
<TestFixture>
Public Class SismaTest

    Private Shared Sub AssertRighe(ByVal lsv As ListView, ByVal atteso(,) As Single, ByVal tolleranza As Single)
        For r = 0 To atteso.GetUpperBound(0)
            For c = 0 To atteso.GetUpperBound(1)
                ' Column c of atteso is checked against subitem c+1, since column 0 is the item
                ' text. Expected values above 10 are TR in whole years, so they get tolerance 1;
                ' ag, F0 and Tc* get the given tolerance.
                Assert.AreEqual(atteso(r, c), Cella(lsv, r, c + 1), If(atteso(r, c) > 10, 1, tolleranza), lsv.Name & " riga " & r & " colonna " & c)
            Next
        Next
    End Sub

    ''' <summary>I quattro punti del reticolo, le distanze e TR, ag, F0, Tc* degli stati limite.</summary>
    Private Shared Sub AssertSito(ByVal f As Form1, ByVal punti() As String, ByVal distanze() As String, ByVal righe(,) As Single)
        Assert.AreEqual(punti, {f.lbl_p1.Text, f.lbl_p2.Text, f.lbl_p3.Text, f.lbl_p4.Text})
        Assert.AreEqual(distanze, {f.lbl_d1.Text, f.lbl_d2.Text, f.lbl_d3.Text, f.lbl_d4.Text})
        AssertRighe(f.lsv_parametriSisma, righe, 0.0015)
    End Sub

    <Test>
    Public Sub TipoEClasseDannoVNCUeVR()
        Dim f As Form1 = NuovaForm()
        f.cmb_tipoCostruzione.SelectedIndex = 1
        Assert.AreEqual("50", f.lbl_VN.Text)
        Assert.IsTrue(f.cmb_classe.Enabled)
        f.cmb_classe.SelectedIndex = 2
        Assert.AreEqual("1.5", f.lbl_CU.Text)
        ' VR = VN · CU = 50 · 1.5 = 75.
        Assert.AreEqual("75", f.lbl_VR.Text)
        Assert.IsNotEmpty(f.lbl_descrizioneTipo.Text)
        Assert.IsNotEmpty(f.lbl_descrizioneClasse.Text)
        Assert.IsTrue(f.txt_comune.Enabled)
    End Sub

    <Test>
    Public Sub ComuneDaIniziali()
        Dim f As Form1 = FormConComune("ca", 1)
        Assert.IsFalse(f.lst_comuni.Visible)
        Assert.AreEqual("Catania", f.cmb_comune.Text)
        Assert.AreEqual({"Sicilia", "Catania", "7", "37.5027", "15.0873"},
                        {f.lbl_regione.Text, f.lbl_provincia.Text, f.lbl_altitudine.Text, f.lbl_Latitudine.Text, f.lbl_Longitudine.Text})
        ' The TR column follows -VR/ln(1-P) with VR 75. For P 0.10 that is 75/0.1054 ≈ 712, and
        ' for 0.05 it is ≈ 1462.
        AssertSito(f, {"10410", "10417", "10427", "10432"}, {"6.20", "5.38", "3.30", "1.16"},
                   {{45, 0.078, 2.466, 0.237}, {75, 0.101, 2.477, 0.259}, {712, 0.282, 2.47, 0.32}, {1462, 0.377, 2.458, 0.332}})
    End Sub

    <Test>
    Public Sub RicercaDeiComuni()
        Dim f As Form1 = FormConComune("CA", 0)
        Assert.AreEqual("Caserta", f.cmb_comune.Text)
        ' Matching ignores case: "CA" and "cA" give the same three comuni in the same order.
        f.txt_comune.Text = "cA"
        CollectionAssert.AreEqual({"Caserta", "Catania", "Cagliari"}, f.lst_comuni.Items)
        Assert.IsTrue(f.lst_comuni.Visible)
        ' Empty text hides the list.
        f.txt_comune.Text = ""
        Assert.IsFalse(f.lst_comuni.Visible)
        f.txt_comune.Text = "b"
        ' Escape hides the list and keeps the comune already chosen.
        Tasto(f.txt_comune, ChrW(27))
        Assert.IsFalse(f.lst_comuni.Visible)
        Assert.AreEqual("Caserta", f.cmb_comune.Text)
        f.txt_comune.Text = "ro"
        ' Enter takes the first match, so "ro" picks Roma in Lazio.
        Tasto(f.txt_comune, ChrW(13))
        Assert.AreEqual("Lazio", f.lbl_regione.Text)
        f.cmb_comune.Text = "gen"
        ' Enter also works in the combo itself, where "gen" resolves to Genova.
        Tasto(f.cmb_comune, ChrW(13))
        Assert.AreEqual("Genova", f.cmb_comune.Text)
        Assert.AreEqual("Liguria", f.lbl_regione.Text)
    End Sub

    ''' <summary>L'Aquila scelta, poi coordinate scritte a mano e confermate.</summary>
    Private Shared Function ConCoordinate(ByVal longitudine As String, ByVal latitudine As String) As Form1
        ' "l'" item 0 is L'Aquila. The typed coordinates then replace its position once
        ' btn_sismaCoord is clicked.
        Dim f As Form1 = FormConComune("l'", 0)
        f.chb_InsCoordinate.Checked = True
        f.txt_longitudine.Text = longitudine
        f.txt_latitudine.Text = latitudine
        Clic(f.btn_sismaCoord)
        Return f
    End Function

    <Test>
    Public Sub CoordinateInserite()
        Dim f As Form1 = ConCoordinate("13.37", "42.33")
        AssertSito(f, {"10296", "10305", "10313", "10318"}, {"2.77", "3.32", "3.72", "4.15"},
                   {{45, 0.086, 2.463, 0.225}, {75, 0.111, 2.485, 0.246}, {712, 0.309, 2.473, 0.305}, {1462, 0.414, 2.459, 0.318}})
    End Sub

    <Test>
    Public Sub CoordinateFuoriDalReticoloNonMostranoNulla()
        ' A point outside the grid leaves the point and distance labels empty and clears both
        ' tables.
        Dim f As Form1 = ConCoordinate("5", "50")
        Assert.AreEqual("", f.lbl_p1.Text & f.lbl_d4.Text)
        Assert.AreEqual(0, f.lsv_parametriSisma.Items.Count + f.lsv_parametriSisma1.Items.Count)
    End Sub

    <Test>
    Public Sub SpettroDelSito()
        Dim f As Form1 = FormConComune("ca", 1)
        f.cmb_suolo.SelectedIndex = 2
        f.cmb_catTopo.SelectedIndex = 1
        f.txt_q.Text = "2"
        f.txt_Hedi.Text = "12"
        AssertRighe(f.lsv_parametriSisma1, {{1.8, 1.2, 0.133, 0.4, 1.914, 0.144}, {1.8, 1.2, 0.142, 0.425, 2.004, 0.198},
                                            {1.539, 1.2, 0.163, 0.489, 2.726, 0.535}, {1.373, 1.2, 0.167, 0.502, 3.108, 0.636}}, 0.0015)
        With sisma
            ' Index 2 of cmb_suolo is suolo C and index 1 of cmb_catTopo is T2, as stored in
            ' sisma.
            Assert.AreEqual({TipiSuolo.C, CategorieTopografiche.T2}, {.TipoSuolo, .CategoriaTopografica})
            Assert.AreEqual({2.0F, 12.0F}, {.q, .Hedi})
            Assert.AreEqual(0.4836, .QuadReticolo.punto.T1, 0.0001)
            Assert.AreEqual(0.535, .QuadReticolo.punto.Se_SLV, 0.001)
            Assert.AreEqual(0.282, .QuadReticolo.punto.ag_SLV, 0.001)
            ' The reference period equals the VR shown for type 1 and class 2.
            Assert.AreEqual(75, .QuadReticolo.PeriodoRiferimento)
        End With
    End Sub

    <Test>
    Public Sub VRMinimoETRSottoLaTabella()
        ' 10 anni · 0.7 = 7, portato a 35: TR di SLO = 21 anni, sotto 30 vale il primo valore della tabella
        Dim f As Form1 = FormConComune("tr", 0, 0, 0)
        Assert.AreEqual("35", f.lbl_VR.Text)
        AssertRighe(f.lsv_parametriSisma, {{21, 0.0165, 2.439, 0.212}, {35, 0.0179, 2.443, 0.218},
                                           {332, 0.0522, 2.472, 0.2905}, {682, 0.0723, 2.4636, 0.3063}}, 0.0006)
        ' TR of SLO = -35/ln(1 - 0.81) = 35/1.661 ≈ 21 years, the first row of the table.
        Assert.AreEqual(-35 / Math.Log(1 - 0.81), sisma.QuadReticolo.punto.TrSLO, 0.01)
    End Sub

    <Test>
    Public Sub InterpolazioneLogaritmicaEValoriEstremi()
        Dim v() As Single = {1, 2, 3, 4, 5, 6, 7, 14, 28}
        ' 712 lies between the TRs holding 7 (475) and 14 (975). The value is interpolated on log
        ' scales: exp(ln 7 + ln 2 · 0.4048/0.7192) ≈ 10.34.
        Assert.AreEqual(Math.Exp(Math.Log(7) + Math.Log(2) * Math.Log(712 / 475) / Math.Log(975 / 475)), AzioniComuniItalia.interpolaTR(712, v), 0.0001)
        Assert.AreEqual(7, AzioniComuniItalia.interpolaTR(475, v), 0.0001)
        ' Below the first tabulated TR the first value is returned, and above the last the last
        ' value.
        Assert.AreEqual(1, AzioniComuniItalia.interpolaTR(10, v))
        Assert.AreEqual(28, AzioniComuniItalia.interpolaTR(5000, v))
    End Sub

    <Test>
    Public Sub MediaPesataSullInversoDelleDistanze()
        ' Weights are 1/distance: (1·1 + 2/3)/(1 + 1/3) = 1.25. A zero distance returns that
        ' point's value outright, here 2.
        Assert.AreEqual(1.25, AzioniComuniItalia.mediaPesata({1, 2}, {1, 3}), 0.0001)
        Assert.AreEqual(2, AzioniComuniItalia.mediaPesata({1, 2, 3}, {1, 0, 2}))
    End Sub

    <Test>
    Public Sub SuoloTopografiaETD()
        ' per ogni suolo: S con ag piccolo (limite superiore) e grande (limite inferiore), TC = CC·Tc*
        Dim SSmax() As Double = {1, 1.2, 1.5, 1.8, 1.6}
        Dim SSmin() As Double = {1, 1, 1, 0.9, 1}
        Dim CC() As Double = {1, 1.1 * 0.3 ^ -0.2, 1.05 * 0.3 ^ -0.33, 1.25 * 0.3 ^ -0.5, 1.15 * 0.3 ^ -0.4}
        For s = 0 To 4
            ' Arguments are ag, F0, Tc*, suolo, topography, q and period. The result holds TB at
            ' 0, TC at 1, TD at 2, SS at 3, ST at 4 and Se at 5.
            Dim piccolo() As Single = AzioniComuniItalia.spettro(0.01, 2.5, 0.3, s, CategorieTopografiche.T1, 1, 0)
            Dim grande() As Single = AzioniComuniItalia.spettro(1, 2.5, 0.3, s, CategorieTopografiche.T1, 1, 0)
            Assert.AreEqual(SSmax(s), piccolo(3), 0.0001, "SS massimo suolo " & s)
            Assert.AreEqual(SSmin(s), grande(3), 0.0001, "SS minimo suolo " & s)
            Assert.AreEqual(CC(s) * 0.3, piccolo(1), 0.0001, "TC suolo " & s)
            Assert.AreEqual(piccolo(1) / 3, piccolo(0), 0.0001, "TB suolo " & s)
        Next
        For t = 0 To 3
            ' ST for T1 to T4 is 1, 1.2, 1.2 and 1.4.
            Assert.AreEqual({1, 1.2, 1.2, 1.4}(t), AzioniComuniItalia.spettro(0.2, 2.5, 0.3, TipiSuolo.A, t, 1, 0)(4), 0.0001)
        Next
        ' TD = 4·ag + 1.6, so ag 0.25 gives 2.6.
        Assert.AreEqual(2.6, AzioniComuniItalia.spettro(0.25, 2.5, 0.3, TipiSuolo.A, CategorieTopografiche.T1, 1, 0)(2), 0.0001)
    End Sub

    <Test>
    Public Sub RamiDelloSpettro()
        ' suolo A, T1: S = 1, TB = 0.1, TC = 0.3, TD = 2.4
        Dim periodi() As Single = {0, 0.05, 0.2, 0.6, 3}
        Dim Se() As Double = {0.2, 0.35, 0.5, 0.25, 0.04}
        For i = 0 To 4
            ' Worked cases with ag 0.2 and F0 2.5: T 0 gives ag·S = 0.2; T 0.2 on the plateau
            ' gives 0.5; T 0.6 gives 0.5·0.3/0.6 = 0.25; T 3, beyond TD, gives 0.5·0.3·2.4/9 =
            ' 0.04.
            Assert.AreEqual(Se(i), AzioniComuniItalia.spettro(0.2, 2.5, 0.3, TipiSuolo.A, CategorieTopografiche.T1, 1, periodi(i))(5), 0.0001)
        Next
        ' q 2 halves the plateau value, from 0.5 to 0.25.
        Assert.AreEqual(0.25, AzioniComuniItalia.spettro(0.2, 2.5, 0.3, TipiSuolo.A, CategorieTopografiche.T1, 2, 0.2)(5), 0.0001)
    End Sub

End Class
