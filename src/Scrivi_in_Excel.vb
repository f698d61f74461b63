Module Scrivi_in_Excel
    ''' <summary>
    ''' Carries layout state between the writer functions below. Because it is a Structure passed
    ''' ByVal, each function works on its own copy and returns it, so a caller must keep the
    ''' returned value or the row advances are lost.
    ''' </summary>
    Structure strutturaExcel
        Dim colIndexParagrafo As Short
        Dim colIndexSottoparagrafo As Short
        Dim colIndexEvidenziaTitolo As Short
        Dim colIndexEvidenzia As Short
        ''' <summary>
        ''' Next row to write. Each writer starts at this row and leaves it on the first free row
        ''' after its content. As a Short it cannot go past 32767.
        ''' </summary>
        Dim rigaMax As Short
        Dim Rng1 As Microsoft.Office.Interop.Excel.Range
        ''' <summary>
        ''' These five arrays are parallel per-row inputs to scriviRigaExcel, one entry per item:
        ''' celleUnite, voci, colore, bold and size. Every row below fills them with equal counts.
        ''' </summary>
        Dim celleUnite() As Short
        Dim voci() As String
        Dim colore() As Short
        Dim bold() As Boolean
        Dim size() As Single
        ''' <summary>
        ''' First row of a multi-row block. It is saved before the block's rows are written so one
        ''' BordaExcel call can span from here to the block's last row.
        ''' </summary>
        Dim rini As Short
    End Structure
    Enum azione
        sisma
        vento
    End Enum
    ''' <summary>
    ''' Writes the title row at rigaMax and embeds one picture from Dir_supporto. It then sets
    ''' rigaMax to the fixed value 21 instead of advancing it, so whatever row the call started on,
    ''' the next writer begins at row 21.
    ''' </summary>
    Function scriveGenerali(wb As Microsoft.Office.Interop.Excel.Workbook, sheet As Microsoft.Office.Interop.Excel.Worksheet, stuex As strutturaExcel) As strutturaExcel
        ' The trailing 1 is the value written into the row, and 16 is a larger size than the 12
        ' and 10 used by the later headings.
        editaRigaExcel(sheet, stuex.rigaMax, 16486, 777215, stuex.colIndexParagrafo, True, 16, 1)
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, 16486, 777215)
        sheet.Rows(stuex.rigaMax).rowheight = 18
        Dim percorso As String = Dir_supporto & "\Domus Professional.jpg"
        ' The picture is placed in points (left 10, top 24, 430 by 275), not by row, so its
        ' position does not follow rigaMax.
        disegnaSuExcel(sheet, percorso, 10, 24, 430, 275)
        stuex.rigaMax = 21
        Return stuex
    End Function
    ''' <summary>
    ''' Places two 220 by 220 pictures side by side at the same top offset, with left offsets 5 and
    ''' 230, leaving a 5-point gap between them. The picture offsets are fixed in points, but
    ''' rigaMax still advances by 15.
    ''' </summary>
    Function disegnaVentoneve(wb As Microsoft.Office.Interop.Excel.Workbook, sheet As Microsoft.Office.Interop.Excel.Worksheet, stuex As strutturaExcel) As strutturaExcel
        Dim percorso As String = Dir_supporto & "\Domus_img_sisma.png"
        disegnaSuExcel(sheet, percorso, 5, 450, 220, 220)
        percorso = Dir_supporto & "\Domus_img_sisma_copertura.bmp"
        disegnaSuExcel(sheet, percorso, 230, 450, 220, 220)
        stuex.rigaMax += 15
        Return stuex
    End Function
    ''' <summary>
    ''' Writes the seismic section: a location heading, a sub-heading, a two-row parameter table, a
    ''' spacer row, and a five-row table. The five-row table is one header row plus four data rows,
    ''' each read from sisma.QuadReticolo.punto.
    ''' </summary>
    Function ScriveParametriSisma(wb As Microsoft.Office.Interop.Excel.Workbook, sheet As Microsoft.Office.Interop.Excel.Worksheet, stuex As strutturaExcel) As strutturaExcel
        ' Format with "0.0" keeps one decimal, so a distance of 1234.56 prints as "1234.6".
        Dim spostamento As String = "Coordinate geografiche del punto interno al quadro reticolo di riferimento; distanza = " & Format(sisma.spost, "0.0") & " m;"
        editaRigaExcel(sheet, stuex.rigaMax, 16486, 777215, stuex.colIndexParagrafo, True, 12, spostamento)
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, 16486, 777215)
        stuex.rigaMax += 1
        ' The longitude and latitude use an empty format string, so no fixed decimal count is
        ' imposed on them.
        editaRigaExcel(sheet, stuex.rigaMax, 16486, 777215, stuex.colIndexSottoparagrafo, True, 10, sisma.Comune.località & ", Provincia di " & sisma.Comune.provincia & "; coord.(ED50): lon. " & Format(sisma.Comune.longitudine, "") & "° lat. " & Format(sisma.Comune.latitudine, "") & "°;")
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, 16486, 777215)
        stuex.rigaMax += 1
        ReDim stuex.voci(0)
        ReDim stuex.celleUnite(0)
        ReDim stuex.colore(0)
        ReDim stuex.bold(0)
        ReDim stuex.size(0)
        ' The ten spans add up to 29. The second table's fourteen spans of 2 add up to 28.
        stuex.celleUnite = {6, 4, 2, 2, 2, 3, 3, 3, 1, 3}
        'riga 2 intestazione
        stuex.voci = {tagsset.PARAMETRIBASE_Prob_di_superamento_in_vita_nominale,
                     tagsset.PARAMETRIBASE_Periodo_di_ritorno,
                     tagsset.PARAMETRIBASE_accelerazione,
                     tagsset.PARAMETRIBASE_Fo,
                     tagsset.PARAMETRIBASE_Tc,
                     tagsset.PARAMETRIBASE_TB,
                     tagsset.PARAMETRIBASE_TC,
                     tagsset.PARAMETRIBASE_TD,
                     "",
                     tagsset.PARAMETRIBASE_Fattore_di_struttura}
        ' The ninth entry has colour 0 and empty text. Its span of 1 separates the first eight
        ' header items from the last one.
        stuex.colore = {stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        0,
                        stuex.colIndexEvidenzia}
        stuex.bold = {True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True}
        stuex.size = {10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10}
        ' Each row is bordered right after it is written, using the same bound pair as the
        ' headings.
        scriviRigaExcel(sheet, stuex.rigaMax, stuex.celleUnite, stuex.voci, stuex.colore, stuex.bold, stuex.size)
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, 16486, 777215)
        stuex.rigaMax += 1
        'riga 3 valori
        ReDim stuex.voci(0)
        ReDim stuex.bold(0)
        ReDim stuex.colore(0)
        ' ReDim after the header leaves colore as ten zeros and bold as ten False values. The
        ' value row is therefore written without the header's colour and bold. size keeps the
        ' header's 10s, and celleUnite keeps the header's spans so the values line up under their
        ' headings.
        ReDim stuex.colore(9)
        ReDim stuex.bold(9)
        With sisma
            ' CInt rounds half to even, so a VitaNominale of 50.5 shows as 50 and 51.5 as 52.
            ' Azioni.Hedi is formatted to three decimals, so 1.23456 prints as "1.235".
            stuex.voci = {.QuadReticolo.TipoCostruzione,
                          .QuadReticolo.ClasseEdificioTxt,
                          CInt(.QuadReticolo.VitaNominale),
                          .QuadReticolo.coefficenteDuso,
                          CInt(.QuadReticolo.PeriodoRiferimento),
                          .TipoSuolo.ToString,
                          .CategoriaTopografica.ToString,
                          .q,
                          "",
                          Format(Azioni.Hedi, "0.000")}
        End With
        scriviRigaExcel(sheet, stuex.rigaMax, stuex.celleUnite, stuex.voci, stuex.colore, stuex.bold, stuex.size)
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, 16486, 777215)
        stuex.rigaMax += 1
        ' A 5-point-high empty row separates the first table from the second. rigaMax then skips
        ' past it.
        sheet.Rows(stuex.rigaMax).rowheight = 5
        stuex.rigaMax += 1
        'gestione tabella
        ReDim stuex.voci(0)
        ReDim stuex.celleUnite(0)
        ReDim stuex.colore(0)
        ReDim stuex.bold(0)
        ReDim stuex.size(0)
        ' Fourteen equal spans of 2. The header, the four data rows and the colour, bold and size
        ' arrays all hold fourteen entries to match.
        stuex.celleUnite = {2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2}
        'riga 2 intestazione
        stuex.voci = {"",
                     tagsset.PARAMETRIBASE_Punto_num,
                     tagsset.PARAMETRIBASE_ID_SLO,
                     tagsset.PARAMETRIBASE_ID_SLD,
                     tagsset.PARAMETRIBASE_ID_SLV,
                     tagsset.PARAMETRIBASE_ID_SLC,
                     "",
                     tagsset.PARAMETRIBASE_Tr2,
                     tagsset.PARAMETRIBASE_ag2,
                     tagsset.PARAMETRIBASE_Fo2,
                     tagsset.PARAMETRIBASE_Tc2,
                     tagsset.PARAMETRIBASE_TB2,
                     tagsset.PARAMETRIBASE_TC2,
                     tagsset.PARAMETRIBASE_TD2}
        ' Only the first, empty column is left uncoloured. Unlike the first table, the seventh,
        ' empty column here still gets the highlight colour.
        stuex.colore = {0,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia}
        stuex.bold = {True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True}
        stuex.size = {10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10}
        scriviRigaExcel(sheet, stuex.rigaMax, stuex.celleUnite, stuex.voci, stuex.colore, stuex.bold, stuex.size)
        ' This header row gets empty strings as border bounds, unlike the numeric bounds used for
        ' the other rows.
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, "", "")
        stuex.rigaMax += 1
        ' rini marks the first data row, so the closing border at the end of this table covers all
        ' four data rows together.
        stuex.rini = stuex.rigaMax
        ReDim stuex.voci(0)
        ReDim stuex.bold(0)
        ReDim stuex.colore(0)
        ' Resetting to 14 entries gives the data rows no colour and no bold, while size and
        ' celleUnite carry over from the header.
        ReDim stuex.colore(13)
        ReDim stuex.bold(13)
        With sisma
            ' Each of the four data rows has the same shape. The rows differ only in the constant
            ' second entry (81, 63, 10, 5) and in the _SLO, _SLD, _SLV or _SLC suffix. T1 is the
            ' same value in all four.
            stuex.voci = {"",
                          81.0F,
                          Format(.QuadReticolo.punto.TrSLO, "0"),
                          Format(.QuadReticolo.punto.ag_SLO, "0.0"),
                          Format(.QuadReticolo.punto.Fo_SLO, "0.0"),
                          Format(.QuadReticolo.punto.Tcò_SLO, "0.0"),
                          "",
                          Format(.QuadReticolo.punto.T1, "0.0"),
                          Format(.QuadReticolo.punto.Tb_SLO, "0.0"),
                          Format(.QuadReticolo.punto.Tc_SLO, "0.0"),
                          Format(.QuadReticolo.punto.Td_SLO, "0.0"),
                          Format(.QuadReticolo.punto.S_SLO, "0.0"),
                          Format(.QuadReticolo.punto.st_SLO, "0.0"),
                          Format(.QuadReticolo.punto.Se_SLO, "0.0")}
        End With
        ' The data rows get no per-row border. They are bordered as one block after the fourth
        ' row.
        scriviRigaExcel(sheet, stuex.rigaMax, stuex.celleUnite, stuex.voci, stuex.colore, stuex.bold, stuex.size)
        stuex.rigaMax += 1
        With sisma
            stuex.voci = {"",
                          63.0F,
                          Format(.QuadReticolo.punto.TrSLD, "0"),
                          Format(.QuadReticolo.punto.ag_SLD, "0.0"),
                          Format(.QuadReticolo.punto.Fo_SLD, "0.0"),
                          Format(.QuadReticolo.punto.Tcò_SLD, "0.0"),
                          "",
                          Format(.QuadReticolo.punto.T1, "0.0"),
                          Format(.QuadReticolo.punto.Tb_SLD, "0.0"),
                          Format(.QuadReticolo.punto.Tc_SLD, "0.0"),
                          Format(.QuadReticolo.punto.Td_SLD, "0.0"),
                          Format(.QuadReticolo.punto.S_SLD, "0.0"),
                          Format(.QuadReticolo.punto.st_SLD, "0.0"),
                          Format(.QuadReticolo.punto.Se_SLD, "0.0")}
        End With
        scriviRigaExcel(sheet, stuex.rigaMax, stuex.celleUnite, stuex.voci, stuex.colore, stuex.bold, stuex.size)
        stuex.rigaMax += 1
        With sisma
            stuex.voci = {"",
                          10.0F,
                          Format(.QuadReticolo.punto.TrSLV, "0"),
                          Format(.QuadReticolo.punto.ag_SLV, "0.0"),
                          Format(.QuadReticolo.punto.Fo_SLV, "0.0"),
                          Format(.QuadReticolo.punto.Tcò_SLV, "0.0"),
                          "",
                          Format(.QuadReticolo.punto.T1, "0.0"),
                          Format(.QuadReticolo.punto.Tb_SLV, "0.0"),
                          Format(.QuadReticolo.punto.Tc_SLV, "0.0"),
                          Format(.QuadReticolo.punto.Td_SLV, "0.0"),
                          Format(.QuadReticolo.punto.S_SLV, "0.0"),
                          Format(.QuadReticolo.punto.st_SLV, "0.0"),
                          Format(.QuadReticolo.punto.Se_SLV, "0.0")}
        End With
        scriviRigaExcel(sheet, stuex.rigaMax, stuex.celleUnite, stuex.voci, stuex.colore, stuex.bold, stuex.size)
        stuex.rigaMax += 1
        With sisma
            stuex.voci = {"",
                          5.0F,
                          Format(.QuadReticolo.punto.TrSLC, "0"),
                          Format(.QuadReticolo.punto.ag_SLC, "0.0"),
                          Format(.QuadReticolo.punto.Fo_SLC, "0.0"),
                          Format(.QuadReticolo.punto.Tcò_SLC, "0.0"),
                          "",
                          Format(.QuadReticolo.punto.T1, "0.0"),
                          Format(.QuadReticolo.punto.Tb_SLC, "0.0"),
                          Format(.QuadReticolo.punto.Tc_SLC, "0.0"),
                          Format(.QuadReticolo.punto.Td_SLC, "0.0"),
                          Format(.QuadReticolo.punto.S_SLC, "0.0"),
                          Format(.QuadReticolo.punto.st_SLC, "0.0"),
                          Format(.QuadReticolo.punto.Se_SLC, "0.0")}
        End With
        scriviRigaExcel(sheet, stuex.rigaMax, stuex.celleUnite, stuex.voci, stuex.colore, stuex.bold, stuex.size)
        ' The border runs from rini to the last data row, with 16486 as the first bound and an
        ' empty second bound.
        BordaExcel(sheet, stuex.rini, stuex.rigaMax, 16486, "")
        ' Advancing by 2 leaves one empty row after the table.
        stuex.rigaMax += 2
        Return stuex
    End Function
    ''' <summary>
    ''' Writes the wind and snow section: a location heading with altitude, then a row that carries
    ''' two labelled segments. These are followed by a thirteen-column header row and a single value
    ''' row. Seven wind items and five snow items are split by an empty gap column.
    ''' </summary>
    Function ScriveParametriNeveVento(wb As Microsoft.Office.Interop.Excel.Workbook, sheet As Microsoft.Office.Interop.Excel.Worksheet, stuex As strutturaExcel) As strutturaExcel
        editaRigaExcel(sheet, stuex.rigaMax, 16486, 777215, stuex.colIndexParagrafo, True, 12, sisma.Comune.località & ", Provincia di " & sisma.Comune.provincia & "; quota sul livello del mare: " & Format(sisma.Comune.altitudine, "") & " mt.")
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, 16486, 777215)
        stuex.rigaMax += 1
        ' Format with "0" rounds the return period to a whole number, so 49.6 prints as "50 anni".
        Dim riga As String = "Tempo di ritorno: " & Format(sisma.vento.Tr, "0") & " anni;  Classificazione del sito"
        ' Two editaRigaExcel calls write into the same row with different bounds. The first writes
        ' the return-period text between 16486 and 16489. The second writes "Parametri" with an
        ' empty first bound and 777215 as the second.
        editaRigaExcel(sheet, stuex.rigaMax, 16486, 16489, stuex.colIndexSottoparagrafo, True, 10, riga)
        editaRigaExcel(sheet, stuex.rigaMax, "", 777215, stuex.colIndexSottoparagrafo, True, 10, "Parametri")
        ' The border is split into the same two bound pairs as the two segments written above.
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, 16486, 16489)
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, "", 777215)
        stuex.rigaMax += 1
        stuex.rini = stuex.rigaMax
        ReDim stuex.voci(0)
        ReDim stuex.celleUnite(0)
        ReDim stuex.colore(0)
        ReDim stuex.bold(0)
        ReDim stuex.size(0)
        ' The thirteen spans add up to 29, the same total as the first seismic table. The span of
        ' 1 at position eight is the empty gap between the two groups.
        stuex.celleUnite = {2, 2, 2, 2, 3, 3, 3, 1, 2, 2, 2, 2, 3}
        'riga 2 intestazione
        stuex.voci = {tagsset.PARAMETRI_Classe_di_rugosita,
                     tagsset.PARAMETRI_Vb,
                     tagsset.PARAMETRI_Qb,
                     tagsset.PARAMETRI_Pressione_cinetica_q,
                     tagsset.PARAMETRI_Coefficente_di_forma,
                     tagsset.PARAMETRI_Coefficente_di_esposizione_Ce,
                     tagsset.PARAMETRI_Coefficente_termico_Ct,
                     "",
                     tagsset.PARAMETRI_Coefficente_di_forma_scivolo,
                     tagsset.PARAMETRI_Angolo_inclinazione_scivolo,
                     tagsset.PARAMETRI_Carico_neve_al_suolo_qsk,
                     tagsset.PARAMETRI_Coefficente_di_forma,
                     tagsset.PARAMETRI_Carico_neve_sulla_copertura}
        stuex.colore = {stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        0,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia,
                        stuex.colIndexEvidenzia}
        stuex.bold = {True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True,
                      True}
        stuex.size = {10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10,
                      10}
        scriviRigaExcel(sheet, stuex.rigaMax, stuex.celleUnite, stuex.voci, stuex.colore, stuex.bold, stuex.size)
        ' The header row is set to 28 points high, taller than the 18 of the title row.
        sheet.Rows(stuex.rigaMax).rowheight = 28

        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, 16486, 16489)
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, "", 777215)
        stuex.rigaMax += 1
        'gestione tabella
        ReDim stuex.voci(0)
        ReDim stuex.bold(0)
        ReDim stuex.colore(0)

        ' ReDim to index 12 gives thirteen zero colours and thirteen False bold flags for the
        ' value row. size and celleUnite keep their header values.
        ReDim stuex.colore(12)
        ReDim stuex.bold(12)
        With sisma
            ' Some entries are formatted and some are passed raw. The pressure is divided by 10
            ' before formatting, so 4567 prints as "456.70". qsk and Qneve are rounded to whole
            ' numbers.
            stuex.voci = {.vento.ClasseRugosità.ToString,
                          .vento.ct,
                          .vento.cd,
                          .vento.cp,
                          Format(.vento.Vb, "0.00"),
                          Format(.vento.Qr, "0.00"),
                          Format(.vento.pressione / 10, "0.00"),
                          "",
                          .Neve.Ce,
                          .Neve.angolo,
                          Format(.Neve.qsk, "0"),
                          .Neve.mu,
                          Format(.Neve.Qneve, "0")}
        End With
        scriviRigaExcel(sheet, stuex.rigaMax, stuex.celleUnite, stuex.voci, stuex.colore, stuex.bold, stuex.size)
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, 16486, 16489)
        BordaExcel(sheet, stuex.rigaMax, stuex.rigaMax, "", 777215)
        ' Advancing by 2 leaves one empty row after the table.
        stuex.rigaMax += 2
        Return stuex
    End Function

    ''' <summary>
    ''' Embeds an image file on the sheet. The arguments named row and col are passed to AddPicture
    ''' as the left and top offsets in points, and w and h as width and height.
    ''' </summary>
    Sub disegnaSuExcel(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal immagine As String, ByVal row As Short, ByVal col As Short, ByVal w As Integer, ByVal h As Integer)
        Dim i As Short = (1)
        ' With LinkToFile set to msoFalse and SaveWithDocument set to msoTrue, the picture is
        ' stored inside the workbook rather than linked to the file at the given path.
        sheet.Shapes.AddPicture(immagine, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, row, col, w, h)
    End Sub

End Module
