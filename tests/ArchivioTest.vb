''' <summary>
''' Tests saving a fully configured Form1 to an archive and reopening it in a new form, refusing
''' files that cannot be loaded, the Excel report written to standard output, the update button, and
''' appending snow and seismic lines to the archive text file. Catania builds the shared configured
''' form. Mostrato turns everything the form displays into one string array, so the saved form and
''' the reopened one can be compared element by element. Dialogs are answered through ConDialogo and
''' console output is captured through Uscita.
''' </summary>
<TestFixture>
Public Class ArchivioTest

    ''' <summary>Catania con suolo, topografia, q, altezza, vento, neve e altitudine manuale.</summary>
    Private Shared Function Catania() As Form1
        ' Item 1 for "ca" is Catania. valutaH is clicked last, after altitude and displacement are
        ' typed, so the 20 m displacement is applied to the results.
        Dim f As Form1 = FormConComune("ca", 1)
        f.cmb_suolo.SelectedIndex = 3
        f.cmb_catTopo.SelectedIndex = 2
        f.txt_q.Text = "1.5"
        f.txt_Hedi.Text = "9"
        f.cmb_classeRugosità.SelectedIndex = 2
        f.rdb_3.Checked = True
        f.rdb_PR10.Checked = True
        f.Txt_esposTop.Text = "1.2"
        f.cmb_EsposNeve.SelectedIndex = 2
        f.txt_angCop.Text = "40"
        f.Chk_altitudine.Checked = True
        f.txt_altitudine.Text = "350"
        f.txt_spostamento.Text = "20"
        Clic(f.valutaH)
        Return f
    End Function

    Private Shared Function Mostrato(ByVal f As Form1) As String()
        Dim testi As New List(Of String)
        ' The order is fixed: both list views cell by cell, then the labels and text boxes, then
        ' the three check states. Array equality fails on any difference in order or count.
        For Each lsv In {f.lsv_parametriSisma, f.lsv_parametriSisma1}
            For Each riga As ListViewItem In lsv.Items
                For Each cella As ListViewItem.ListViewSubItem In riga.SubItems
                    testi.Add(cella.Text)
                Next
            Next
        Next
        For Each c As Control In {f.lbl_VR, f.lbl_regione, f.lbl_p1, f.lbl_d1, f.lbl_velRif, f.lbl_pressCin, f.lbl_pressFin, f.lbl_rugosità,
                                  f.lbl_qsk, f.lbl_mu, f.lbl_Qneve, f.lbl_esposizioneNeve, f.txt_q, f.txt_Hedi, f.txt_altitudine}
            testi.Add(c.Text)
        Next
        ' Concatenating Booleans with & gives text such as "TrueTrueTrue", so the three states are
        ' compared as one string.
        testi.Add(f.rdb_3.Checked & f.rdb_PR10.Checked & f.Chk_altitudine.Checked)
        Return testi.ToArray
    End Function

    <Test>
    Public Sub SalvaERiapre()
        Dim f As Form1 = Catania()
        Dim file As String = IO.Path.Combine(Cartella, "prova.dor")
        ' Removes any file from an earlier run, so reopening cannot succeed on stale data.
        IO.File.Delete(file)
        ' Button5 opens SaveFileDialog1, and ConDialogo types the path and confirms.
        ConDialogo(Sub() Clic(f.Button5), f.SaveFileDialog1, file)
        Dim atteso() As String = Mostrato(f)
        ' Checks that the expected values are real computed results, not blanks, before they are
        ' compared with the reopened form.
        Assert.AreEqual("81", f.lbl_qsk.Text)
        Dim g As Form1 = NuovaForm()
        g.ApriArchivio(file)
        Assert.AreEqual(atteso, Mostrato(g))
        Assert.AreEqual("Catania", g.cmb_comune.Text)
    End Sub

    <Test>
    Public Sub FileNonLeggibili()
        Dim f As Form1 = NuovaForm()
        Dim dati As New datiAzioni
        ' "Atlantide" is not a comune in the list. The object still serializes fine, yet loading
        ' it must give the same message as garbage or empty files.
        dati.sisma.TextComune = "Atlantide"
        Dim file As String = IO.Path.Combine(Cartella, "sconosciuto.dor")
        Using fs As New IO.FileStream(file, IO.FileMode.Create)
            Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(fs, dati)
        End Using
        Assert.AreEqual(SetSito.LS(33), ConDialogo(Sub() f.ApriArchivio(file)))
        ' The loading flag must be back to False after a failed load.
        Assert.IsFalse(FaseCaricoFile)

        For Each contenuto In {"non è un archivio", ""}
            IO.File.WriteAllText(file, contenuto) ' un file rimasto aperto non si riscrive
            Assert.AreEqual(SetSito.LS(33), ConDialogo(Sub() f.ApriArchivio(file)))
        Next
    End Sub

    <Test>
    Public Sub RapportoExcel()
        Dim f As Form1 = Catania()
        ' The report goes to standard output. The fragments below match the form: coordinates, the
        ' 350 m manual altitude, 10 years from rdb_PR10, TR 712 and 1462, and snow 81 and 48.
        Dim foglio As String = Uscita(Sub() Clic(f.btn_stampaXLS))
        For Each atteso In {"= Catania, Provincia di Catania; coord.(ED50): lon. 15.0873° lat. 37.5027°;",
                            "= Catania, Provincia di Catania; quota sul livello del mare: 350 mt.",
                            "= Tempo di ritorno: 10 anni", "= 712 [", "= 1462 [", "= 0.3 [", "= 25.29 [", "= 81 [", "= 48 [",
                            "immagine " & Dir_supporto & "\Domus Professional.jpg"}
            StringAssert.Contains(atteso, foglio)
        Next
        ' No Attesa waiting form may remain open after the report is done.
        Assert.IsFalse(Application.OpenForms.OfType(Of Attesa).Any)
    End Sub

    <Test>
    Public Sub InstallaAggiornamento()
        ' The version file is written before the form is created, and deleted in Finally so other
        ' tests do not see it.
        IO.File.WriteAllText(FileVersione, "2.0")
        Try
            Dim f As Form1 = NuovaForm()
            StringAssert.Contains("2.0", Uscita(Sub() Clic(f.btn_aggiorna)))
        Finally
            IO.File.Delete(FileVersione)
        End Try
    End Sub

    <Test>
    Public Sub ArchiviaNeveETerremoto()
        Dim f As Form1 = Catania()
        ' nomeFileArchivi is shared state. It is pointed at the test folder and emptied, so
        ' exactly the lines Button1 appends are read.
        nomeFileArchivi = IO.Path.Combine(Cartella, "archivio.txt")
        IO.File.Delete(nomeFileArchivi)
        Clic(f.Button1)
        Dim righe() As String = IO.File.ReadAllLines(nomeFileArchivi)
        Assert.AreEqual(2, righe.Length)
        StringAssert.EndsWith(";Catania;neve;III;81;0.53;48", righe(0))
        ' The seismic line carries ag 0.078 and 0.101, then F0-free values 0.282 and 0.377, the
        ' same four ag values as the first column of Catania's seismic table.
        StringAssert.Contains(";Catania;terremoto;0.078;0.101;0.282;0.377;", righe(1))
    End Sub

End Class
