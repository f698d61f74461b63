' Shared helpers for the forms. They parse comma-decimal text into a Single, add a coloured
' four-column row to a ListView, and write merged, formatted and bordered rows into an Excel
' worksheet through interop. They also ask the user for an .out file and split its path into
' parts. Excel addresses are built as column letter plus the row number padded to five digits.
' scriviRigaExcel turns column counts into letter spans and hands each span to
' editaCellaUnitaExcel, and chiedi_file relies on tornaDatiFile to break up the chosen path.
Imports Excel = Microsoft.Office.Interop.Excel
Module Utilità


    ''' <summary>
    ''' Val only accepts a period as the decimal separator, so the first comma is changed to a
    ''' period before parsing: "3,5" becomes "3.5" and then 3.5. Empty text returns 0. A comma at
    ''' index 0 is left unchanged because the test is &gt; 0.
    ''' </summary>
    Public Function TxtToSng(NumTxt As String) As Single
        Dim a As Single
        If NumTxt = "" Then Return 0
        ' Mid is 1-based and IndexOf is 0-based, hence the +1.
        If NumTxt.IndexOf(",") > 0 Then Mid(NumTxt, NumTxt.IndexOf(",") + 1, 1) = "."
        a = Val(NumTxt)
        Console.WriteLine(NumTxt, a)

        Return a
    End Function

    Public Enum ordinePer
        X
        Y
    End Enum
    Public Structure retPoint
        Dim pointIni As Point
        Dim pointFin As Point
    End Structure

    ''' <summary>
    ''' Adds one row to lsv: s_f goes in the first column and s_v, s_u, s_m go in three subitems.
    ''' Each cell takes its own back and fore colour pair from fb, and only the first cell gets the
    ''' font FW.
    ''' </summary>
    Public Sub scrive_item(lsv As ListView, s_f As String, s_v As String, s_u As String,
                           s_m As String, fb As struttura_colori, FW As Font)
        Dim a As ListViewItem
        Dim b1, b2, b3 As ListViewItem.ListViewSubItem
        With lsv
            Dim n_elementi As Short = .Items.Count
            a = .Items.Add(s_f)
            With a
                .BackColor = fb.bc1
                .ForeColor = fb.fc1
                .Font = FW
                ' Without this, the subitems would ignore their own colours and show the item's
                ' style.
                .UseItemStyleForSubItems = False
            End With
            b1 = a.SubItems.Add(s_v)
            With b1
                .BackColor = fb.bc2
                .ForeColor = fb.fc2
            End With
            b2 = a.SubItems.Add(s_u)
            With b2
                .BackColor = fb.bc3
                .ForeColor = fb.fc3
            End With
            b3 = a.SubItems.Add(s_m)
            With b3
                .BackColor = fb.bc4
                .ForeColor = fb.fc4
            End With
        End With
    End Sub
    ''' <summary>
    ''' Merges colini..colfin on row riga_i and then styles and fills it. For example, row 7 with
    ''' "A" and "C" gives the range "A00007" to "C00007". Errors from Merge still propagate, but
    ''' errors in the formatting steps after On Error Resume Next are skipped.
    ''' </summary>
    Public Sub editaRigaExcel(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet,
                              ByVal riga_i As Short, ByVal colini As String, ByVal colfin As String,
                              ByVal colore As Short, ByVal bold As Boolean, ByVal size As Single, ByVal valore As String)
        Dim rangecella As Microsoft.Office.Interop.Excel.Range = Nothing

        With rangecella
            Dim per_riga As String = Format(riga_i, "00000")
            rangecella = sheet.Range(colini & per_riga, colfin & per_riga)
            rangecella.Merge()
            On Error Resume Next
            rangecella.Font.Bold = bold
            rangecella.Font.Size = size
            rangecella.Interior.ColorIndex = colore
            rangecella.Value = valore
        End With
    End Sub
    ''' <summary>
    ''' Puts a page break above row .rigaMax in column 1 and returns stuex unchanged.
    ''' </summary>
    Public Function CambioPagina(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet, stuex As Scrivi_in_Excel.strutturaExcel) As Scrivi_in_Excel.strutturaExcel
        With stuex
            sheet.Cells(.rigaMax, 1).pagebreak = True
        End With
        Return stuex
    End Function
    ''' <summary>
    ''' celleUnite holds the column width of each merged span. voci, colori, bold and size are read
    ''' at the same index, so each must be at least as long. Spans can reach column AZ, which is 52
    ''' letters.
    ''' </summary>
    Public Sub scriviRigaExcel(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet,
                                   ByVal riga As Short, ByVal celleUnite() As Short, ByVal voci() As String,
                                   ByVal colori() As Short, ByVal bold() As Boolean, ByVal size() As Single)
        Dim Lettere() As String = {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P",
            "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "AA", "AB", "AC", "AD", "AE", "AF", "AG", "AH", "AI", "AJ", "AK", "AL", "AM",
            "AN", "AO", "AP", "AQ", "AR", "AS", "AT", "AU", "AV", "AW", "AX", "AY", "AZ"}
        ' Cloning keeps the caller's array unchanged. The first count is reduced by one because
        ' lettera_fin is a 0-based index into Lettere. For {2,3}, Cu becomes {1,3}, which gives
        ' A..B and then C..E.
        Dim Cu() As Short = celleUnite.Clone
        Cu(0) = CShort(celleUnite(0) - 1)
        Dim lettera_ini As Short = 0
        Dim lettera_fin As Short
        Dim colini As String
        Dim colfin As String
        For i = 0 To Cu.Length - 1
            lettera_fin += Cu(i)
            colini = Lettere(lettera_ini)
            colfin = Lettere(lettera_fin)
            editaCellaUnitaExcel(sheet, riga, colini, colfin, colori(i), bold(i), size(i), voci(i))
            lettera_ini = lettera_fin + 1
        Next

    End Sub
    Public Sub editaCellaUnitaExcel(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet,
                            ByVal riga_i As Short, ByVal colini As String, ByVal colfin As String,
                            ByVal colore As Short, ByVal bold As Boolean, ByVal size As Single, ByVal valore As String)
        Dim rangecella As Microsoft.Office.Interop.Excel.Range = Nothing

        With rangecella
            Dim per_riga As String = Format(riga_i, "00000")
            rangecella = sheet.Range(colini & per_riga, colfin & per_riga)
            rangecella.Merge()
            On Error Resume Next
            rangecella.Font.Bold = bold
            rangecella.Font.Size = size
            rangecella.Interior.ColorIndex = colore
            rangecella.Value = valore
        End With
    End Sub
    ''' <summary>
    ''' Applies the line style tipo to the borders of the block from rows riga_i..riga_f and columns
    ''' colini..colfin.
    ''' </summary>
    Public Sub BordaExcel(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet,
                              ByVal riga_i As Short, ByVal riga_f As Short, ByVal colini As String, ByVal colfin As String,
                              Optional ByVal colore As Short = 0, Optional ByVal tipo As Excel.XlLineStyle = Excel.XlLineStyle.xlContinuous)
        Dim rangecella As Microsoft.Office.Interop.Excel.Range = Nothing

        With rangecella
            Dim per_riga_i As String = Format(riga_i, "00000")
            Dim per_riga_f As String = Format(riga_f, "00000")
            rangecella = sheet.Range(colini & per_riga_i, colfin & per_riga_f)
            rangecella.Borders.LineStyle = tipo
        End With
    End Sub
    ''' <summary>
    ''' Shows the save dialog limited to .out files. On cancel or an empty name, it returns empty
    ''' nome and path. Otherwise path is the full path and nome is the file name with its extension.
    ''' </summary>
    Public Function chiedi_file(scheda As Form1) As Dichiarazioni.IdentificaFile
        Dim ris As DialogResult
        With scheda.SaveFileDialog1
            .Filter = "OUT files (*.out)|*.out"
            .FilterIndex = 1
            .RestoreDirectory = True

            ris = .ShowDialog()
            If ris = DialogResult.Cancel Then
                Dim ris_file As New Dichiarazioni.IdentificaFile
                ris_file.nome = ""
                ris_file.path = ""
                Return ris_file
            Else
                If .FileName = "" Then
                    Dim ris_file As New Dichiarazioni.IdentificaFile
                    ris_file.nome = ""
                    ris_file.path = ""
                    Return ris_file
                Else
                    Dim StrFile As String = .FileName
                    Dim dati_file As Dichiarazioni.DatiFile = tornaDatiFile(StrFile)
                    Dim ris_file As New Dichiarazioni.IdentificaFile
                    ris_file.path = dati_file.PercorsoCompleto
                    ris_file.nome = dati_file.file
                    Return ris_file
                End If
            End If
        End With
    End Function
    ''' <summary>
    ''' Splits the path at the last backslash and the last dot. For "C:\dati\prova.out" it gives
    ''' path "C:\dati\", file "prova.out", ext ".out" and nome "prova". The text must have a dot
    ''' after the last backslash, otherwise the Substring calls raise an error.
    ''' </summary>
    Public Function tornaDatiFile(StrFile As String) As Dichiarazioni.DatiFile
        Dim dati_file As New Dichiarazioni.DatiFile
        Dim u_slash As Short = StrFile.LastIndexOf("\")
        Dim p_punto As Short = StrFile.LastIndexOf(".")
        dati_file.path = StrFile.Substring(0, u_slash + 1)
        dati_file.file = StrFile.Substring(u_slash + 1, StrFile.Length - u_slash - 1)
        dati_file.PercorsoCompleto = StrFile
        dati_file.ext = StrFile.Substring(p_punto, StrFile.Length - p_punto)
        dati_file.nome = StrFile.Substring(u_slash + 1, p_punto - u_slash - 1)
        Return dati_file
    End Function


End Module
