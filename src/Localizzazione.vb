''' <summary>
''' Testi del programma in italiano: messaggi di Form1, intestazioni del rapporto Excel e
''' percorsi relativi alla cartella dell'applicazione.
''' </summary>
Namespace Global.Localizzazione

    Public Module SetSito
        ''' <summary>
        ''' Returns the interface text for message number n. Numbers 31 and 32 share the .dor
        ''' filter, so the save dialog and the open dialog list the same files. Any number not
        ''' listed falls to Case Else.
        ''' </summary>
        Public Function LS(ByVal n As Integer) As String
            Select Case n
                Case 24 : Return "Uscire dal programma?"
                Case 25 : Return "Chiusura"
                ' Form1_Load appends Major.Minor to this text; the trailing space separates it
                ' from the version.
                Case 26 : Return "Dorvivel - versione "
                Case 27 : Return "Impossibile verificare la presenza di aggiornamenti."
                ' Texts 28 and 29 go before and after the version number found by the update
                ' check.
                Case 28 : Return "È disponibile la versione "
                Case 29 : Return ": premere Verifica per installarla."
                Case 30 : Return "Il programma è aggiornato."
                Case 31, 32 : Return "Archivio Dorvivel (*.dor)|*.dor"
                ' ApriArchivio shows this text for any failure during a load, not only for a file
                ' that cannot be read.
                Case 33 : Return "Il file non è leggibile o non corrisponde ai dati disponibili."
                Case Else : Return ""
            End Select
        End Function
    End Module

    ''' <summary>
    ''' Intestazioni delle colonne del rapporto Excel. Visual Basic non distingue le maiuscole:
    ''' PARAMETRIBASE_Tc e PARAMETRIBASE_TC (come Tc2 e TC2) sono lo stesso membro.
    ''' </summary>
    Public Module tagsset
        ''' <summary>
        ''' Several constants hold the same text (accelerazione and ag2 are both "ag", Tc and Tc2
        ''' both "Tc"). Each name is still a separate constant and can be changed on its own.
        ''' </summary>
        Public Const PARAMETRIBASE_Prob_di_superamento_in_vita_nominale As String = "Prob. di superamento in VN"
        Public Const PARAMETRIBASE_Periodo_di_ritorno As String = "Periodo di ritorno"
        Public Const PARAMETRIBASE_accelerazione As String = "ag"
        Public Const PARAMETRIBASE_Fo As String = "Fo"
        Public Const PARAMETRIBASE_Tc As String = "Tc"
        Public Const PARAMETRIBASE_TB As String = "TB"
        Public Const PARAMETRIBASE_TD As String = "TD"
        Public Const PARAMETRIBASE_Fattore_di_struttura As String = "Fattore di struttura"
        Public Const PARAMETRIBASE_Punto_num As String = "Punto n."
        Public Const PARAMETRIBASE_ID_SLO As String = "ID SLO"
        Public Const PARAMETRIBASE_ID_SLD As String = "ID SLD"
        Public Const PARAMETRIBASE_ID_SLV As String = "ID SLV"
        Public Const PARAMETRIBASE_ID_SLC As String = "ID SLC"
        Public Const PARAMETRIBASE_Tr2 As String = "Tr"
        Public Const PARAMETRIBASE_ag2 As String = "ag"
        Public Const PARAMETRIBASE_Fo2 As String = "Fo"
        Public Const PARAMETRIBASE_Tc2 As String = "Tc"
        Public Const PARAMETRIBASE_TB2 As String = "TB"
        Public Const PARAMETRIBASE_TD2 As String = "TD"
        Public Const PARAMETRI_Classe_di_rugosita As String = "Classe di rugosità"
        Public Const PARAMETRI_Vb As String = "Vb"
        Public Const PARAMETRI_Qb As String = "Qb"
        Public Const PARAMETRI_Pressione_cinetica_q As String = "Pressione cinetica q"
        Public Const PARAMETRI_Coefficente_di_forma As String = "Coefficiente di forma"
        Public Const PARAMETRI_Coefficente_di_esposizione_Ce As String = "Coefficiente di esposizione Ce"
        Public Const PARAMETRI_Coefficente_termico_Ct As String = "Coefficiente termico Ct"
        Public Const PARAMETRI_Coefficente_di_forma_scivolo As String = "Coefficiente di forma scivolo"
        Public Const PARAMETRI_Angolo_inclinazione_scivolo As String = "Angolo inclinazione scivolo"
        Public Const PARAMETRI_Carico_neve_al_suolo_qsk As String = "Carico neve al suolo qsk"
        Public Const PARAMETRI_Carico_neve_sulla_copertura As String = "Carico neve sulla copertura"
    End Module

    ''' <summary>
    ''' Percorsi relativi a Application.StartupPath, ciascuno inizia con il separatore.
    ''' </summary>
    Public Module s
        Public Const S0015 As String = "\supporto"
        Public Const S0016 As String = "\risorse"
        Public Const S0017 As String = "\archivio.txt"
    End Module

End Namespace
