Namespace PericolositàSisma

    Public Enum ClassiRugosità
        A
        B
        C
        D
    End Enum

    Public Enum TipiSuolo
        A
        B
        C
        D
        E
    End Enum

    Public Enum CategorieTopografiche
        T1
        T2
        T3
        T4
    End Enum

    ''' <summary>
    ''' Una riga di comuni.txt: coordinate in gradi decimali, altitudine in m.
    ''' </summary>
    Public Structure DatiComune
        Dim località As String
        Dim provincia As String
        Dim regione As String
        Dim longitudine As Single
        Dim latitudine As Single
        Dim altitudine As Single
        Dim zonaVento As Short
        Dim zonaNeve As String
    End Structure

    ''' <summary>
    ''' Una riga di reticolo.txt: valori(i, 0..2) = ag [g/10], F0, Tc* al periodo di ritorno i.
    ''' </summary>
    Public Structure PuntoReticolo
        Dim ID As String
        Dim longitudine As Single
        Dim latitudine As Single
        Dim valori(,) As Single
    End Structure

    ''' <summary>
    ''' Vb in m/s, Qr e pressione in N/m².
    ''' </summary>
    Public Structure DatiVento
        Dim categoria As Short
        Dim cd As Single
        Dim cp As Single
        Dim ct As Single
        Dim index_rugosità As Short
        Dim Tr As Short
        Dim ClasseRugosità As ClassiRugosità
        Dim Vb As Single
        Dim Qr As Single
        Dim pressione As Single
    End Structure

    ''' <summary>
    ''' qsk e Qneve in daN/m².
    ''' </summary>
    Public Structure DatiNeve
        Dim Ce As Single
        Dim angolo As Single
        Dim qsk As Single
        Dim mu As Single
        Dim Qneve As Single
    End Structure

    ''' <summary>
    ''' Parametri del sito per SLO, SLD, SLV e SLC: ag in g, tempi in s.
    ''' </summary>
    Public Structure PuntoSito
        Dim TrSLO, ag_SLO, Fo_SLO, Tcò_SLO, Tb_SLO, Tc_SLO, Td_SLO, S_SLO, st_SLO, Se_SLO As Single
        Dim TrSLD, ag_SLD, Fo_SLD, Tcò_SLD, Tb_SLD, Tc_SLD, Td_SLD, S_SLD, st_SLD, Se_SLD As Single
        Dim TrSLV, ag_SLV, Fo_SLV, Tcò_SLV, Tb_SLV, Tc_SLV, Td_SLV, S_SLV, st_SLV, Se_SLV As Single
        Dim TrSLC, ag_SLC, Fo_SLC, Tcò_SLC, Tb_SLC, Tc_SLC, Td_SLC, S_SLC, st_SLC, Se_SLC As Single
        Dim T1 As Single
    End Structure

    Public Structure DatiReticolo
        Dim TipoCostruzione As String
        Dim ClasseEdificioTxt As String
        Dim VitaNominale As Single
        Dim coefficenteDuso As Single
        Dim PeriodoRiferimento As Single
        Dim punto As PuntoSito
    End Structure

End Namespace
