Imports System.Reflection

''' <summary>
''' Apre Form1 come all'avvio, con la cartella di supporto dei test, e legge ciò che mostra.
''' </summary>
Module Aiuti

    ''' <summary>
    ''' Folder of the test assembly. The support folder, the version file and the scratch files the
    ''' tests write are all built from this path.
    ''' </summary>
    Public ReadOnly Cartella As String = TestContext.CurrentContext.TestDirectory
    ''' <summary>
    ''' Version file named by the updater control's FileVersione member, placed in the test folder.
    ''' Tests write and delete it to steer what Form1 shows about updates when it is created.
    ''' </summary>
    Public ReadOnly FileVersione As String = IO.Path.Combine(Cartella, wyDay.Controls.AutomaticUpdater.FileVersione)

    Public Function NuovaForm() As Form1
        ' With the invariant culture, numbers shown by the form use a dot, for example "37.5027",
        ' so tests can compare the text directly and read it back with Val.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        ' Dir_supporto is assigned before the form is built, so the form sees the tests' supporto
        ' folder from the start.
        Dir_supporto = IO.Path.Combine(Cartella, "supporto")
        Dim f As New Form1
        f.Show()
        ' Processes pending window messages so the freshly shown form has settled before tests
        ' read or change its controls.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Tipo di costruzione, classe d'uso e un comune scelto dall'elenco come fa l'utente.</summary>
    Public Function FormConComune(ByVal iniziali As String, ByVal voce As Integer, Optional ByVal tipo As Integer = 1, Optional ByVal classe As Integer = 2) As Form1
        Dim f As Form1 = NuovaForm()
        ' Type and class come first, before the comune. For example, tipo 1 with classe 2 gives VN
        ' 50, CU 1.5 and VR 75, as TipoEClasseDannoVNCUeVR checks.
        f.cmb_tipoCostruzione.SelectedIndex = tipo
        f.cmb_classe.SelectedIndex = classe
        ' Typing the initials fills lst_comuni with the matches, so voce is an index into that
        ' list. For "ca" the list is Caserta, Catania, Cagliari, so voce 1 picks Catania.
        f.txt_comune.Text = iniziali
        f.lst_comuni.SelectedIndex = voce
        Return f
    End Function

    ''' <summary>
    ''' Val reads the leading number of the cell text and returns 0 for empty or non-numeric text.
    ''' Column 0 is the item text and subitems start at 1.
    ''' </summary>
    Public Function Cella(ByVal lsv As ListView, ByVal riga As Integer, ByVal colonna As Integer) As Single
        Return Val(lsv.Items(riga).SubItems(colonna).Text)
    End Function

    Public Sub Clic(ByVal c As Control)
        ' Invokes the protected OnClick through reflection, so the Click handlers run on any
        ' Control, not only on buttons.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Public Sub Tasto(ByVal c As Control, ByVal k As Char)
        ' Raises KeyPress with the given character. The tests use ChrW(13) for Enter and ChrW(27)
        ' for Escape.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyPressEventArgs(k)})
    End Sub

    ''' <summary>Quello che azione scrive su standard output.</summary>
    Public Function Uscita(ByVal azione As Action) As String
        ' Console.Out is swapped for a StringWriter and restored in Finally even if azione throws,
        ' so later tests write to the real console again.
        Dim vecchia = Console.Out
        Dim sw As New IO.StringWriter
        Console.SetOut(sw)
        Try
            azione()
        Finally
            Console.SetOut(vecchia)
        End Try
        Return sw.ToString
    End Function

    ''' <summary>
    ''' Esegue azione rispondendo al dialogo modale che apre (Mono): nel dialogo di salvataggio
    ''' scrive file e conferma; di un messaggio restituisce il testo e preme OK.
    ''' </summary>
    Public Function ConDialogo(ByVal azione As Action, Optional ByVal dialogo As FileDialog = Nothing, Optional ByVal file As String = "") As String
        ' Stays empty when no message box appears while azione runs.
        Dim testo As String = ""
        ' A Forms Timer ticks on the UI thread, and the modal dialog runs its own message loop.
        ' That lets this handler act while the dialog is blocking azione.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each frm As Form In Application.OpenForms
                                   ' The message box is recognised by its type name and read
                                   ' through its private msgbox_text field, because its type is
                                   ' not public.
                                   If frm.Modal AndAlso frm.GetType.Name = "MessageBoxForm" Then
                                       testo = frm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
                                       ' Setting DialogResult closes the modal form, so the
                                       ' blocked call returns and azione carries on.
                                       frm.DialogResult = DialogResult.OK
                                       ' Handles one dialog per tick. The timer keeps running, so
                                       ' a dialog opened later is handled on a later tick.
                                       Exit Sub
                                   ElseIf frm.Modal AndAlso dialogo IsNot Nothing Then
                                       Dim fd = GetType(FileDialog)
                                       fd.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo).Text = file
                                       fd.GetMethod("OnClickOpenSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialogo, {Nothing, EventArgs.Empty})
                                       Exit Sub
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            azione()
        Finally
            ' Stopped in Finally so the timer cannot fire into later tests.
            t.Stop()
        End Try
        Return testo
    End Function

End Module
