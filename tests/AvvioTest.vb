<TestFixture>
Public Class AvvioTest

    <TearDown>
    Public Sub Pulisci()
        IO.File.Delete(FileVersione)
    End Sub

    <Test>
    Public Sub TitoloEControlloAggiornamenti()
        Dim v = Reflection.Assembly.GetEntryAssembly().GetName().Version
        Dim f As Form1 = NuovaForm()
        Assert.AreEqual(SetSito.LS(26) & v.Major & "." & v.Minor, f.Text)
        Assert.AreEqual(SetSito.LS(27), f.lbl_aggiorna2.Text)
        Assert.IsFalse(f.btn_aggiorna.Visible)

        IO.File.WriteAllText(FileVersione, "1.1.0.0")
        f = NuovaForm()
        Assert.IsTrue(f.Panel5.Visible)
        Assert.IsTrue(f.btn_aggiorna.Visible)
        Assert.AreEqual(SetSito.LS(28) & "1.1.0.0" & SetSito.LS(29), f.lbl_aggiorna2.Text)

        IO.File.WriteAllText(FileVersione, GetType(Form1).Assembly.GetName().Version.ToString)
        f = NuovaForm()
        Assert.AreEqual(SetSito.LS(30), f.lbl_aggiorna2.Text)
        Assert.IsFalse(f.btn_aggiorna.Visible)
    End Sub

    <Test>
    Public Sub RigaColorataERispostaDelDimensionamento()
        Dim lsv As New ListView
        scrive_item(lsv, "a", "b", "c", "d", New struttura_colori With {.bc2 = Drawing.Color.Red}, lsv.Font)
        ' With a colour set in bc2, subitems must not use the item style, otherwise ListView would
        ' ignore per-cell colours.
        Assert.IsFalse(lsv.Items(0).UseItemStyleForSubItems)
        Assert.AreEqual(DialogResult.None, Messaggi_dimensionamento(ritorni_calcolo.lamdaXover))
    End Sub

End Class
