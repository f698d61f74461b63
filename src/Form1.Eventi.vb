Imports Dorvivel.Utilità
Imports Dorvivel.Dichiarazioni
Imports wyDay.Controls

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the path through Form1_Load: while False, the load builds the calculation object and
    ''' seeds the wind and snow inputs; when True it only shows Panel4.
    ''' </summary>
    Dim setta As Boolean = False

    Dim wesp As Integer = 1260
    Dim wcont As Integer = 570
    Dim espandibile As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Asks for confirmation with texts LS(24) and LS(25). Answering No sets e.Cancel and returns,
    ''' so the window stays open. Answering Yes releases the components and ends the application.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case MessageBox.Show(SetSito.LS(24), SetSito.LS(25), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            Case Windows.Forms.DialogResult.No
                e.Cancel = True
                Exit Sub
        End Select
        If Me.Disposing Then If components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(Disposing)
        Application.Exit()
        End
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim v = System.Reflection.Assembly.GetEntryAssembly().GetName().Version
        Me.Text = SetSito.LS(26) & v.Major.ToString & "." & v.Minor.ToString


        ' Starts an update check. Its outcome comes back through the AU_test_CheckingFailed,
        ' AU_test_UpdateAvailable and AU_test_UpToDate handlers below.
        AU_test.ForceCheckForUpdate()


        ' The order of this array is a contract with the AzioniComuniItalia constructor, which
        ' takes each control by position. For example, index 13 must be txt_q, 29 to 34 the six
        ' category buttons, and 54 to 56 the return-period buttons. Inserting or removing an entry
        ' shifts every later control.
        Dim azioni_CD As Control() = _
            {cmb_tipoCostruzione, lbl_descrizioneTipo, cmb_classe, _
             lbl_descrizioneClasse, cmb_comune, _
            lbl_Latitudine, _
             lbl_Longitudine, _
            lbl_p1, _
            lbl_p2, _
            lbl_p3, _
            lbl_p4, _
            cmb_suolo, _
            cmb_catTopo, _
             txt_q, _
            lbl_d1, _
            lbl_d2, _
            lbl_d3, _
            lbl_d4, _
            lsv_parametriSisma, _
            lsv_parametriSisma1, _
            lbl_VN, _
            lbl_CU, _
            lbl_VR, _
            lbl_regione, _
            lbl_provincia, _
            lbl_altitudine, _
            cmb_classeRugosità, _
            lbl_rugosità, _
            Pbx_rugosità, _
            rdb_1, rdb_2, rdb_3, rdb_4, rdb_5, rdb_6, _
            lbl_velRif, _
            lbl_pressCin, _
            lbl_pressFin, _
            Txt_esposTop, _
            txt_coeffForma, _
            txt_coeffDinamico, _
            cmb_EsposNeve, _
            lbl_esposizioneNeve, _
            txt_angCop, _
            lbl_qsk, _
            lbl_mu, _
            lbl_Qneve, _
            txt_comune, _
            lst_comuni, _
            chb_InsCoordinate, _
            txt_longitudine, _
            txt_latitudine, _
            Chk_altitudine, _
            txt_altitudine, _
            rdb_PR50, rdb_PR10, RDB_PR5, lbl_zonaNeve, txt_spostamento}
        ' AzioniComuniItalia reads comuni.txt and reticolo.txt from Dir_supporto. It must exist
        ' before the assignments below, because each of them raises a TextChanged or
        ' SelectedIndexChanged handler that calls sisma.
        If setta = False Then
            sisma = New PericolositàSisma.AzioniComuniItalia(azioni_CD, Dir_supporto)
            Panel4.Visible = False
            ' The wind coefficients ct, cp and cd start at 1, and the integer becomes the text
            ' "1". Each assignment runs azioniCoeff through Txt_esposTop_TextChanged.
            Txt_esposTop.Text = 1
            txt_coeffForma.Text = 1
            txt_coeffDinamico.Text = 1
            ' Index 1 is the middle snow exposure, so azioniEsposizioneNeve sets Ce to 1.0.
            cmb_EsposNeve.SelectedIndex = 1
        Else

            Panel4.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' The update check failed: a fixed-width label shows LS(27), and the install button is hidden
    ''' because there is nothing to install.
    ''' </summary>
    Private Sub AU_test_CheckingFailed(sender As Object, e As FailArgs) Handles AU_test.CheckingFailed
        lbl_aggiorna2.Visible = True
        lbl_aggiorna2.Width = 272
        lbl_aggiorna2.Text = SetSito.LS(27)
        btn_aggiorna.Visible = False
    End Sub

    ''' <summary>
    ''' An update exists. The label joins LS(28), the version found and LS(29), for example "È
    ''' disponibile la versione 2.4: premere Verifica per installarla.". btn_aggiorna appears so
    ''' that InstallNow can be started.
    ''' </summary>
    Private Sub AU_test_UpdateAvailable(sender As Object, e As EventArgs) Handles AU_test.UpdateAvailable
        Panel5.Visible = True
        lbl_aggiorna2.Visible = True
        lbl_aggiorna2.AutoSize = True
        lbl_aggiorna2.Text = SetSito.LS(28) & AU_test.Version & SetSito.LS(29)
        btn_aggiorna.Visible = True
    End Sub

    ''' <summary>
    ''' Reports "up to date" only when the event carries no version; when a version is present the
    ''' label is left as it was.
    ''' </summary>
    Private Sub AU_test_UpToDate(sender As Object, e As SuccessArgs) Handles AU_test.UpToDate
        If IsNothing(e.Version) Then
            lbl_aggiorna2.Visible = True
            lbl_aggiorna2.Width = 272
            lbl_aggiorna2.Text = SetSito.LS(30)
            btn_aggiorna.Visible = False
        End If
    End Sub



    ''' <summary>
    ''' Saves the current inputs to a .dor file. Cancel or an empty file name leaves without
    ''' writing, and FileMode.Create replaces any file already at the chosen path.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim nomeFile As String
        With SaveFileDialog1
            .Filter = SetSito.LS(31)
            .FilterIndex = 1
            .RestoreDirectory = True
            Dim r As DialogResult = .ShowDialog()
            Select Case r
                Case Windows.Forms.DialogResult.OK

                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select

            If .FileName <> "" Then
                nomeFile = .FileName
            Else
                Exit Sub
            End If
        End With


        ' Only values held by the form are copied here. longitudineComune, latitudineComune, spost
        ' and the snow altitudineComune are stored by the chb_InsCoordinate, txt_spostamento and
        ' altitude handlers, so the file gets whatever those handlers last wrote.
        Azioni.Hedi = TxtToSng(txt_Hedi.Text)
        With Azioni.sisma
            .chkCoordinate = chb_InsCoordinate.Checked
            .IndexCatTopog = cmb_catTopo.SelectedIndex
            .IndexClasseEdificio = cmb_classe.SelectedIndex
            .IndexTipoCostruzione = cmb_tipoCostruzione.SelectedIndex
            .IndexTipoSuolo = cmb_suolo.SelectedIndex
            .latitudine = TxtToSng(txt_latitudine.Text)
            .longitudine = TxtToSng(txt_longitudine.Text)
            .q = TxtToSng(txt_q.Text)
            ' The comune is saved by its name; ApriArchivio later finds it again by that name in
            ' cmb_comune.
            .TextComune = sisma.Comune.località
        End With
        With Azioni.neve
            .altitudine = TxtToSng(txt_altitudine.Text)
            .angoloFalda = TxtToSng(txt_angCop.Text)
            .chkAltitudine = Chk_altitudine.Checked
            .IndexEsposizione = cmb_EsposNeve.SelectedIndex
        End With

        ' Wind values come from sisma.vento, the result of the last azioniCoeff run, not from the
        ' controls. caricaVento puts them back when a file is opened.
        With Azioni.vento
            .categoria = sisma.vento.categoria
            .cd = sisma.vento.cd
            .cp = sisma.vento.cp
            .ct = sisma.vento.ct
            .IndexRugosità = sisma.vento.index_rugosità
            .periodoRitorno = sisma.vento.Tr
        End With

        ' The whole Azioni object is written in binary form. ApriArchivio reads it back with a
        ' BinaryFormatter and casts it to datiAzioni.
        Using fs As New System.IO.FileStream(nomeFile, System.IO.FileMode.Create)

            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            bf.Serialize(fs, Azioni)
            bf.AssemblyFormat = System.Runtime.Serialization.Formatters.FormatterAssemblyStyle.Simple

        End Using


    End Sub

    Private Sub btn_ApriArchivio_Click(sender As Object, e As EventArgs) Handles btn_ApriArchivio.Click
        ApriArchivio()
    End Sub

    ''' <summary>
    ''' Loads a .dor file into Azioni and replays it into the form through sisma. When file is
    ''' empty, the user picks the path in OpenFileDialog1; otherwise the given path is used as is.
    ''' </summary>
    Sub ApriArchivio(Optional file As String = "")

        Dim nomeFile As String
        Dim nomeArchv As String
        Dim estensFile As String

        If file = "" Then
            With OpenFileDialog1
                .Filter = SetSito.LS(32)
                .FilterIndex = 1
                .RestoreDirectory = True
                Dim r As DialogResult = .ShowDialog()
                Select Case r
                    Case Windows.Forms.DialogResult.OK

                    Case Windows.Forms.DialogResult.Cancel
                        Exit Sub
                End Select

                If .FileName <> "" Then
                    nomeFile = .FileName
                    ' For "C:\dati\casa.dor", estensFile becomes "dor" (the text after the last
                    ' dot) and nomeArchv becomes "casa" (the text between the last backslash and
                    ' the last dot).
                    estensFile = nomeFile.Substring(nomeFile.LastIndexOf(".") + 1, nomeFile.Length - nomeFile.LastIndexOf(".") - 1)

                    nomeArchv = nomeFile.Substring(nomeFile.LastIndexOf("\") + 1, nomeFile.LastIndexOf(".") - nomeFile.LastIndexOf("\") - 1)
                Else
                    Exit Sub
                End If
            End With
        Else
            nomeFile = file
            estensFile = nomeFile.Substring(nomeFile.LastIndexOf(".") + 1, nomeFile.Length - nomeFile.LastIndexOf(".") - 1)

            nomeArchv = nomeFile.Substring(nomeFile.LastIndexOf("\") + 1, nomeFile.LastIndexOf(".") - nomeFile.LastIndexOf("\") - 1)

        End If
        ' FaseCaricoFile stays True for the whole load and is reset on both the success path and
        ' the failure path.
        FaseCaricoFile = True
        Try
            Using fs As New System.IO.FileStream(nomeFile, System.IO.FileMode.Open)

                Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                bf.Binder = New SoloDatiAzioni
                ' A file that does not deserialize, or whose content does not cast to datiAzioni,
                ' throws here and ends in the Catch below.
                Dim o As Object = bf.Deserialize(fs)

                Azioni = CType(o, datiAzioni)
            End Using
            ' Setting txt_Hedi raises txt_Hedi_TextChanged, which pushes Hedi into sisma and
            ' recomputes the wind before the seismic data are replayed.
            txt_Hedi.Text = Azioni.Hedi
            With Azioni.sisma

                ' While this flag is True, the combo and text handlers that test it skip their
                ' sisma calls, so CaricaSisma can set controls without each change recomputing
                ' half-loaded data. Handlers that do not test it still run: the coefficient boxes,
                ' snow exposure, roof angle, altitude, Hedi, displacement and chb_InsCoordinate.
                inibisceSisma = True

                sisma.CaricaSisma(.IndexTipoCostruzione, .IndexClasseEdificio, .TextComune, _
                          .IndexTipoSuolo, .IndexCatTopog, .q, _
                          Azioni.Hedi, _
                          .chkCoordinate, .longitudine, .latitudine, _
                 .longitudineComune, .latitudineComune)
                ' Cleared before wind and snow are replayed, so the rugosity and radio-button
                ' handlers raised by caricaVento and caricaNeve do call sisma.
                inibisceSisma = False
            End With
            ' spost is restored only after CaricaSisma. caricaVento and caricaNeve then recompute
            ' wind and snow with the restored displacement added to the altitude.
            txt_spostamento.Text = Azioni.spost

            With Azioni.vento
                sisma.caricaVento(.IndexRugosità, .ct, .cp, .cd, .categoria, .periodoRitorno)
            End With

            With Azioni.neve
                sisma.caricaNeve(.IndexEsposizione, .angoloFalda, .chkAltitudine, .altitudine, .altitudineComune)
            End With

        Catch
            ' Any failure resets both flags and shows LS(33). This includes the exception
            ' CaricaSisma throws for a comune missing from the list. Controls already set before
            ' the failure keep their new values.
            inibisceSisma = False
            FaseCaricoFile = False
            MessageBox.Show(SetSito.LS(33))
            Exit Sub
        End Try
        FaseCaricoFile = False

    End Sub


    ''' <summary>
    ''' The inputs are enabled one step at a time: the construction type enables cmb_classe, the
    ''' class enables txt_comune, a comune enables cmb_suolo, the soil enables cmb_catTopo, and the
    ''' topographic category enables txt_q.
    ''' </summary>
    Private Sub cmb_classe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_classe.SelectedIndexChanged

        Try
            If inibisceSisma = False Then
                sisma.Azioni_ClasseEdificio()
                ' azioni_suolo also picks up the current soil and topography selections before the
                ' spectrum is computed again.
                sisma.azioni_suolo()
                txt_comune.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' Only Enter has an effect. Azioni_Key selects the first comune whose name starts with the
    ''' typed text, and that selection then runs cmb_comune_SelectedIndexChanged.
    ''' </summary>
    Private Sub cmb_comune_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_comune.KeyPress
        Try
            If inibisceSisma = False Then
                sisma.Azioni_Key(e.KeyChar)
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Azioni_Comuni loads the selected comune and recomputes the seismic grid, the spectrum, snow
    ''' and wind.
    ''' </summary>
    Private Sub cmb_comune_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_comune.SelectedIndexChanged
        Try
            If inibisceSisma = False Then
                sisma.Azioni_Comuni()
                cmb_suolo.Enabled = True
                chb_InsCoordinate.Enabled = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmb_tipoCostruzione_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_tipoCostruzione.SelectedIndexChanged
        Try
            If inibisceSisma = False Then
                sisma.Azioni_TipoCotruzione()
                sisma.azioni_suolo()

                cmb_classe.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub cmb_suolo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_suolo.SelectedIndexChanged
        If inibisceSisma = False Then
            sisma.azioni_suolo()
            cmb_catTopo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each edit of the behaviour factor recomputes the spectrum; azioni_q treats a value of zero
    ''' or below as 1.
    ''' </summary>
    Private Sub txt_q_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_q.TextChanged
        If inibisceSisma = False Then
            sisma.azioni_q()
        End If
    End Sub

    Private Sub cmb_catTopo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_catTopo.SelectedIndexChanged
        If inibisceSisma = False Then
            sisma.azioni_suolo()
            txt_q.Enabled = True
        End If
    End Sub

    Private Sub cmb_classeRugosità_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_classeRugosità.SelectedIndexChanged
        If inibisceSisma = False Then
            sisma.azioni_rugosità()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all six category buttons. Vento_azioni_categoria reads the checked one as
    ''' category 1 to 6, or 0 when none is checked.
    ''' </summary>
    Private Sub rdb_1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdb_1.CheckedChanged, rdb_2.CheckedChanged, rdb_3.CheckedChanged, rdb_4.CheckedChanged, rdb_5.CheckedChanged, rdb_6.CheckedChanged
        If inibisceSisma = False Then
            sisma.Vento_azioni_categoria()
        End If
    End Sub

    ''' <summary>
    ''' Not gated by inibisceSisma: any change to ct, cp or cd recomputes the wind and, through
    ''' azioni_q, the spectrum.
    ''' </summary>
    Private Sub Txt_esposTop_TextChanged(sender As System.Object, e As System.EventArgs) Handles Txt_esposTop.TextChanged, txt_coeffForma.TextChanged, txt_coeffDinamico.TextChanged
        sisma.azioniCoeff()
    End Sub


    Private Sub cmb_EsposNeve_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmb_EsposNeve.SelectedIndexChanged
        sisma.azioniEsposizioneNeve()
    End Sub

    Private Sub txt_angCop_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_angCop.TextChanged
        sisma.azioniAngolo()
    End Sub

    ''' <summary>
    ''' Asks the same question as closing the window, then ends the application.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Select Case MessageBox.Show(SetSito.LS(24), SetSito.LS(25), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            Case Windows.Forms.DialogResult.No
                Exit Sub
        End Select
        If Me.Disposing Then If components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(Disposing)
        ' The FormClosing handler is detached before Application.Exit, so its confirmation is not
        ' asked a second time.
        RemoveHandler Me.FormClosing, AddressOf Form1_FormClosing
        Application.Exit()
        End

    End Sub

    ''' <summary>
    ''' Switches between the comune's coordinates, shown in the labels, and coordinates typed by the
    ''' user in the text boxes. The handler runs whether or not inibisceSisma is set, and
    ''' CaricaSisma relies on that when it changes Checked.
    ''' </summary>
    Private Sub chb_InsCoordinate_CheckedChanged(sender As Object, e As EventArgs) Handles chb_InsCoordinate.CheckedChanged
        If chb_InsCoordinate.Checked = True Then

            lbl_Latitudine.Visible = False
            txt_latitudine.Visible = True
            lbl_Longitudine.Visible = False
            txt_longitudine.Visible = True

            ' Before the typed coordinates take over, the comune's coordinates still shown in the
            ' labels are kept in Azioni.sisma, so they are saved with the file.
            Azioni.sisma.longitudineComune = TxtToSng(lbl_Longitudine.Text)
            Azioni.sisma.latitudineComune = TxtToSng(lbl_Latitudine.Text)
            cmb_comune.Enabled = False
            btn_sismaCoord.Enabled = True
            txt_longitudine.Focus()

            Dim long_ As Single = TxtToSng(txt_longitudine.Text)
            Dim lat_ As Single = TxtToSng(txt_latitudine.Text)

            Azioni.sisma.longitudine = long_
            Azioni.sisma.latitudine = lat_
            Azioni.sisma.chkCoordinate = True
            ' azioni_coordinate chooses the four grid points around the typed position; azioni_q
            ' then refreshes the spectrum.
            sisma.azioni_coordinate(long_, lat_)

            cmb_suolo.Enabled = True

            sisma.azioni_q()

        Else
            lbl_Latitudine.Visible = True
            txt_latitudine.Visible = False
            lbl_Longitudine.Visible = True
            txt_longitudine.Visible = False
            btn_sismaCoord.Enabled = False
            cmb_comune.Enabled = True

            ' Returning to the comune: its coordinates are read again from the labels, and the
            ' stored typed coordinates are set to 0.
            Dim long_ As Single = TxtToSng(lbl_Longitudine.Text)
            Dim lat_ As Single = TxtToSng(lbl_Latitudine.Text)
            sisma.azioni_coordinate(long_, lat_)

            cmb_suolo.Enabled = True
            Azioni.sisma.longitudine = 0
            Azioni.sisma.latitudine = 0
            Azioni.sisma.chkCoordinate = False

            sisma.azioni_q()

        End If
    End Sub

    ''' <summary>
    ''' Recomputes for the coordinates currently typed; the button is enabled only while typed
    ''' coordinates are in use.
    ''' </summary>
    Private Sub btn_sismaCoord_Click(sender As Object, e As EventArgs) Handles btn_sismaCoord.Click
        If inibisceSisma = False Then

            Dim long_ As Single = TxtToSng(txt_longitudine.Text)
            Dim lat_ As Single = TxtToSng(txt_latitudine.Text)
            Azioni.sisma.longitudine = long_
            Azioni.sisma.latitudine = lat_
            Azioni.sisma.chkCoordinate = True
            sisma.azioni_coordinate(long_, lat_)
            cmb_suolo.Enabled = True
            sisma.azioni_q()

        End If
    End Sub

    ''' <summary>
    ''' Enter takes the first name in lst_comuni; Escape hides the list.
    ''' </summary>
    Private Sub txt_comune_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_comune.KeyPress
        Try
            If inibisceSisma = False Then
                sisma.Azioni_KeyTXT(e.KeyChar)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The value -1 tells Azioni_ComuniTXT to use the entry highlighted in lst_comuni; that name is
    ''' then looked up and selected in cmb_comune.
    ''' </summary>
    Private Sub lst_comuni_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lst_comuni.SelectedIndexChanged
        Try
            If inibisceSisma = False Then
                sisma.Azioni_ComuniTXT(-1, False)
                sisma.azioni_suolo()
                cmb_suolo.Enabled = True
                chb_InsCoordinate.Enabled = True

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' When checked, the typed altitude replaces the comune's altitude in sisma, and the comune's
    ''' own altitude from lbl_altitudine is kept in Azioni.neve.altitudineComune. Unchecking puts
    ''' that stored value back. Both branches recompute snow and wind, which both depend on
    ''' altitude.
    ''' </summary>
    Private Sub Chk_altitudine_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_altitudine.CheckedChanged

        If Chk_altitudine.Checked Then

            Azioni.neve.chkAltitudine = True
            txt_altitudine.Visible = True
            Azioni.neve.altitudine = TxtToSng(txt_altitudine.Text)
            Azioni.neve.altitudineComune = TxtToSng(lbl_altitudine.Text)
            sisma.Comune.altitudine = Azioni.neve.altitudine
            sisma.calcola_neve()   'aggiorna neve
            sisma.azioni_rugosità() 'Aggiorna vento
        Else
            Azioni.neve.chkAltitudine = False
            txt_altitudine.Visible = False
            sisma.Comune.altitudine = Azioni.neve.altitudineComune
            sisma.calcola_neve()   'aggiorna neve
            sisma.azioni_rugosità()  'Aggiorna vento
        End If
    End Sub

    ''' <summary>
    ''' Runs even while the box is unchecked, so setting txt_altitudine.Text always overwrites
    ''' sisma.Comune.altitudine. For that reason caricaNeve sets the altitude again afterwards.
    ''' </summary>
    Private Sub txt_altitudine_TextChanged(sender As Object, e As EventArgs) Handles txt_altitudine.TextChanged
        Azioni.neve.altitudine = TxtToSng(txt_altitudine.Text)
        Azioni.neve.altitudineComune = TxtToSng(lbl_altitudine.Text)
        sisma.Comune.altitudine = Azioni.neve.altitudine
        sisma.calcola_neve()   'aggiorna neve
        sisma.azioniCoeff()

    End Sub

    ''' <summary>
    ''' H sets both T1 = 0.075·H^0.75 in the spectrum and the height z of the wind exposure
    ''' coefficient. azioniCoeff covers both, since it ends by calling azioni_q.
    ''' </summary>
    Private Sub txt_Hedi_TextChanged(sender As Object, e As EventArgs) Handles txt_Hedi.TextChanged
        Azioni.Hedi = TxtToSng(txt_Hedi.Text)
        sisma.Hedi = Azioni.Hedi
        sisma.azioniCoeff()
    End Sub

    ''' <summary>
    ''' Only stores the displacement. Snow and wind add it to the comune's altitude at their next
    ''' recomputation, for example through valutaH or Button2.
    ''' </summary>
    Private Sub txt_spostamento_TextChanged(sender As Object, e As EventArgs) Handles txt_spostamento.TextChanged
        Azioni.spost = TxtToSng(txt_spostamento.Text)
        sisma.spost = Azioni.spost
    End Sub

    ''' <summary>
    ''' Each change filters lst_comuni again by name prefix; an empty box hides the list.
    ''' </summary>
    Private Sub txt_comune_TextChanged(sender As Object, e As EventArgs) Handles txt_comune.TextChanged
        If inibisceSisma = False Then
            sisma.Azioni_ComuniTXT(-1, True)
        End If
    End Sub

    Private Sub rdb_PR50_CheckedChanged(sender As Object, e As EventArgs) Handles rdb_PR50.CheckedChanged, rdb_PR10.CheckedChanged, RDB_PR5.CheckedChanged
        ' rdb_PR50 viene selezionato in InitializeComponent, prima che sisma esista
        If inibisceSisma = False And sisma IsNot Nothing Then
            ' azioniCoeff reads the three buttons as a return period of 10 years, 5 years or, by
            ' default, 50 years.
            sisma.azioniCoeff()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes snow and wind on request, for example after txt_spostamento has changed.
    ''' </summary>
    Private Sub valutaH_Click(sender As Object, e As EventArgs) Handles valutaH.Click, Button2.Click
        sisma.calcola_neve()   'aggiorna neve
        sisma.azioni_rugosità()  'Aggiorna vento
    End Sub

    ''' <summary>
    ''' Appends one semicolon-separated snow line to nomeFileArchivi; AppendAllText creates the file
    ''' if it is missing. For zone II at 150 m with Ce 1 and a flat roof the line ends with
    ''' "neve;II;100;0.80;80".
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        With sisma
            IO.File.AppendAllText(nomeFileArchivi, Now.ToString("dd/MM/yyyy HH:mm") & ";" & .Comune.località & ";neve;" & .Comune.zonaNeve & ";" &
                                  Format(.Neve.qsk, "0") & ";" & Format(.Neve.mu, "0.00") & ";" & Format(.Neve.Qneve, "0") & vbCrLf)
        End With
    End Sub

    ''' <summary>
    ''' Seismic line: the four ag values from SLO to SLC, then F0, Tc* and Se(T1) of SLV. Each has
    ''' three decimals and is read from QuadReticolo.punto as azioni_q last filled it.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim riga As String = Now.ToString("dd/MM/yyyy HH:mm") & ";" & sisma.Comune.località & ";terremoto"
        With sisma.QuadReticolo.punto
            riga &= ";" & Format(.ag_SLO, "0.000") & ";" & Format(.ag_SLD, "0.000") & ";" & Format(.ag_SLV, "0.000") & ";" & Format(.ag_SLC, "0.000") &
                    ";" & Format(.Fo_SLV, "0.000") & ";" & Format(.Tcò_SLV, "0.000") & ";" & Format(.Se_SLV, "0.000")
        End With
        IO.File.AppendAllText(nomeFileArchivi, riga & vbCrLf)
    End Sub

    ''' <summary>
    ''' Writes two lines, the snow line first and then the seismic line.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Button3_Click(sender, e)
        Button6_Click(sender, e)
    End Sub

    Private Sub btn_aggiorna_Click(sender As Object, e As EventArgs) Handles btn_aggiorna.Click
        AU_test.InstallNow()
    End Sub

    ''' <summary>
    ''' Builds the report in a new workbook through late-bound Excel, writing only sheet 1. The
    ''' Attesa window tracks progress on a bar from 0 to 4.
    ''' </summary>
    Private Sub btn_stampaXLS_Click(sender As Object, e As EventArgs) Handles btn_stampaXLS.Click
        Dim finestra As New Attesa
        finestra.Show()
        Dim xlApp As Object = CreateObject("Excel.Application")
        Dim wb As Microsoft.Office.Interop.Excel.Workbook = xlApp.Workbooks.Add
        Dim sheet As Microsoft.Office.Interop.Excel.Worksheet = wb.Worksheets(1)
        Dim stuex As New Scrivi_in_Excel.strutturaExcel
        ' Columns 34 to 37 and a starting row of 1 travel in strutturaExcel. Each writer receives
        ' the structure returned by the one before it, so reordering the four calls changes what
        ' each of them receives.
        With stuex
            .colIndexParagrafo = 37
            .colIndexSottoparagrafo = 35
            .colIndexEvidenziaTitolo = 36
            .colIndexEvidenzia = 34
            .rigaMax = 1
        End With
        With finestra.prb_stampa
            .Maximum = 4
            stuex = scriveGenerali(wb, sheet, stuex)
            .Value = 1
            stuex = ScriveParametriSisma(wb, sheet, stuex)
            .Value = 2
            stuex = disegnaVentoneve(wb, sheet, stuex)
            .Value = 3
            stuex = ScriveParametriNeveVento(wb, sheet, stuex)
            .Value = 4
        End With
        finestra.Close()
        ' Excel is made visible only after all four sections have been written.
        xlApp.Visible = True
    End Sub
End Class
