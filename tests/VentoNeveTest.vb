''' <summary>
''' Tests the wind and snow actions. Form1 fields (roughness class, exposure column, height, return
''' period, shape coefficient, roof angle, snow exposure, altitude and displacement) are checked on
''' the labels and on sisma.vento and sisma.Neve, which the form fills. Static tests call
''' AzioniComuniItalia for the reference velocity, exposure coefficient, figure category, ground
''' snow load and shape coefficient. Bergamo gives one configuration shared by two tests.
''' </summary>
<TestFixture>
Public Class VentoNeveTest

    ''' <summary>Bergamo: zona vento 1 e neve I-A, 249 m.</summary>
    Private Shared Function Bergamo() As Form1
        Dim f As Form1 = FormConComune("berg", 0)
        f.cmb_classeRugosità.SelectedIndex = 3
        f.rdb_6.Checked = True
        f.txt_Hedi.Text = "10"
        Return f
    End Function

    <Test>
    Public Sub VentoDaRugositàCategoriaECoefficienti()
        Dim f As Form1 = Bergamo()
        Assert.IsNotEmpty(f.lbl_rugosità.Text)
        Assert.AreEqual({"25.02", "391.20", "69.76"}, {f.lbl_velRif.Text, f.lbl_pressCin.Text, f.lbl_pressFin.Text})
        f.txt_coeffForma.Text = "0.8"
        ' The final pressure scales with cp: 69.76 · 0.8 = 55.81.
        Assert.AreEqual("55.81", f.lbl_pressFin.Text)
        f.rdb_PR10.Checked = True
        ' The 10-year factor 0.9031 replaces 1.0007: 25 · 1.0007 = 25.02 becomes 25 · 0.9031 =
        ' 22.58.
        Assert.AreEqual("22.58", f.lbl_velRif.Text)
        With sisma.vento
            Assert.AreEqual({6, 10}, {.categoria, .Tr})
            Assert.AreEqual(ClassiRugosità.D, .ClasseRugosità)
            Assert.AreEqual(3, .index_rugosità)
            Assert.AreEqual({1.0F, 0.8F, 1.0F}, {.ct, .cp, .cd})
            ' Qr = ½ · 1.25 · vr², and 0.625 · 22.58² ≈ 318.6.
            Assert.AreEqual(318.62, .Qr, 0.01)
        End With
        ' classe A, prima colonna: la figura non dà categoria, le pressioni restano vuote
        f.cmb_classeRugosità.SelectedIndex = 0
        f.rdb_1.Checked = True
        Assert.AreEqual("22.58", f.lbl_velRif.Text)
        Assert.AreEqual("", f.lbl_pressCin.Text & f.lbl_pressFin.Text)
    End Sub

    <Test>
    Public Sub NeveDaEsposizioneAngoloEAltitudine()
        Dim f As Form1 = Bergamo()
        f.txt_angCop.Text = "45"
        ' qsk is the ground load for I-A at 249 m. Qneve = mu · Ce · qsk = 0.4 · 1 · 155 = 62.
        Assert.AreEqual({"I-A", "155", "0.40", "62"}, {f.lbl_zonaNeve.Text, f.lbl_qsk.Text, f.lbl_mu.Text, f.lbl_Qneve.Text})
        f.Chk_altitudine.Checked = True
        f.txt_altitudine.Text = "1000"
        ' With the manual altitude of 1000 m the load rises to 401, and Qneve to 0.4 · 401 ≈ 161.
        ' Unticking restores the comune altitude.
        Assert.AreEqual({"401", "161"}, {f.lbl_qsk.Text, f.lbl_Qneve.Text})
        f.Chk_altitudine.Checked = False
        Assert.AreEqual("155", f.lbl_qsk.Text)
        With sisma.Neve
            Assert.AreEqual({1.0F, 45.0F}, {.Ce, .angolo})
            Assert.AreEqual(0.4, .mu, 0.0001)
            Assert.AreEqual(62.1, .Qneve, 0.1)
        End With
    End Sub

    <Test>
    Public Sub SpostamentoAltimetrico()
        ' Roma: zona vento 3 (a0 = 500 m), neve III, 20 m; con 600 m in più as = 620 m
        Dim f As Form1 = FormConComune("ro", 0)
        f.cmb_classeRugosità.SelectedIndex = 3
        f.rdb_2.Checked = True
        Assert.AreEqual({"27.02", "60"}, {f.lbl_velRif.Text, f.lbl_qsk.Text})
        f.txt_spostamento.Text = "600"
        Clic(f.valutaH)
        ' Velocity follows the shifted altitude: 620 m gives 29.42 instead of 27.02. qsk grows
        ' from 60 to 136.
        Assert.AreEqual({"29.42", "136"}, {f.lbl_velRif.Text, f.lbl_qsk.Text})
        Assert.AreEqual(600, sisma.spost)
    End Sub

    <Test>
    Public Sub VelocitàDiRiferimento()
        ' At or below 500 m in zone 3 the base velocity is 27, and at 620 m it is 29.4. The factor
        ' is 1.0007 at 50 years and 0.9031 at 10 years.
        Assert.AreEqual(1.0007 * 27, AzioniComuniItalia.velocitàRiferimento(3, 500, 50), 0.01)
        Assert.AreEqual(1.0007 * 29.4, AzioniComuniItalia.velocitàRiferimento(3, 620, 50), 0.01)
        Assert.AreEqual(0.9031 * 27, AzioniComuniItalia.velocitàRiferimento(3, 400, 10), 0.01)
    End Sub

    <Test>
    Public Sub EsposizioneSottoZmin()
        Dim ce8 As Single = AzioniComuniItalia.coeffEsposizione(4, 1, 8)
        ' Below zmin the height is raised to it, so 3 m gives the same ce as 8 m.
        Assert.AreEqual(ce8, AzioniComuniItalia.coeffEsposizione(4, 1, 3))
        ' At 10 m: 0.0484 · ln(33.3) · (7 + ln(33.3)) = 0.0484 · 3.507 · 10.507 ≈ 1.783.
        Assert.AreEqual(0.0484 * Math.Log(10 / 0.3) * (7 + Math.Log(10 / 0.3)), AzioniComuniItalia.coeffEsposizione(4, 1, 10), 0.0001)
    End Sub

    <Test>
    Public Sub CategorieDellaFigura()
        ' zona, classe (0 = A), colonna, categoria attesa
        Dim casi(,) As Integer = {{5, 2, 2, 3}, {4, 2, 2, 2}, {1, 3, 6, 4}, {2, 3, 6, 3}, {1, 0, 1, 0},
                                  {6, 3, 2, 1}, {7, 3, 3, 3}, {8, 3, 3, 2}, {8, 0, 2, 0}, {9, 0, 2, 1}}
        For i = 0 To casi.GetUpperBound(0)
            Assert.AreEqual(casi(i, 3), AzioniComuniItalia.categoriaEsposizione(casi(i, 0), casi(i, 1), casi(i, 2)), "caso " & i)
        Next
    End Sub

    <Test>
    Public Sub CaricoNeveAlSuolo()
        Dim zone() As String = {"I-A", "I-M", "II", "III"}
        Dim a200() As Single = {150, 150, 100, 60}
        Dim a300() As Single = {162.6, 168.53, 118.07, 70.84}
        For i = 0 To 3
            ' At 200 m each zone gives its flat value. At 300 m the altitude term raises it, for
            ' example I-A from 150 to 162.6.
            Assert.AreEqual(a200(i), AzioniComuniItalia.caricoNeveSuolo(zone(i), 200), 0.01, zone(i))
            Assert.AreEqual(a300(i), AzioniComuniItalia.caricoNeveSuolo(zone(i), 300), 0.01, zone(i))
        Next
    End Sub

    <Test>
    Public Sub CoefficienteDiFormaEsposizione()
        ' 0.8 holds up to 30°. 45°, halfway to 60°, gives 0.4, and from 60° on it is 0.
        Assert.AreEqual({0.8F, 0.8F, 0.4F, 0.0F, 0.0F},
                        {AzioniComuniItalia.coeffForma(0), AzioniComuniItalia.coeffForma(30), AzioniComuniItalia.coeffForma(45),
                         AzioniComuniItalia.coeffForma(60), AzioniComuniItalia.coeffForma(75)})
        Dim f As Form1 = FormConComune("ro", 0)
        For i = 0 To 2
            f.cmb_EsposNeve.SelectedIndex = i
            Assert.AreEqual({0.9F, 1.0F, 1.1F}(i), sisma.Neve.Ce)
            ' For Roma qsk 60 · mu 0.8 = 48 at Ce 1, so Ce 0.9, 1.0 and 1.1 show 43, 48 and 53.
            Assert.AreEqual(Format(48 * sisma.Neve.Ce, "0"), f.lbl_Qneve.Text)
        Next
    End Sub

End Class
