''' <summary>
''' Shows message boxes for file errors and checks numeric text typed into forms. controlla_input
''' does the checking: it turns an empty field into zero, converts it with Utilità.TxtToSng and,
''' under the chosen tipi_ritorno rule, either warns the user and returns False or returns True so
''' the caller can go on. Each failure message says the program moves on to the next field.
''' </summary>
Module Gestione_messaggi
    Public Enum ritorni_calcolo
        corretto
        lamdaXover
        lamdaYover
        lamdaXmax
        lamdaYmax
        rifiutoLamdaXmax
        rifiutoLamdaYmax
    End Enum

    Public Enum tipi_ritorno
        necessario_MaggireDi0 = 1
        necessario_MaggioreUgualeA0 = 2
        necessario_MaggireDi0ealtroFalse = 3
        soloMessaggioInsufficienzaDati = 100
    End Enum

    ''' <summary>
    ''' Any tipo other than 1 or 2 shows nothing.
    ''' </summary>
    Public Sub Messaggi_applicazione(ByVal tipo As Short, ByVal stringa As String)
        Select Case tipo
            Case 1 'manca licenza
                MessageBox.Show(" Non trovo il file '" & stringa & "'.", "Errore lettura file", MessageBoxButtons.OK)
            Case 2 'file non leggibile
                MessageBox.Show("Il file " + stringa + " è corrotto o non leggibile.", "Errore lettura file", MessageBoxButtons.OK)
        End Select
    End Sub

    Public Function Messaggi_dimensionamento(ByVal RTN As ritorni_calcolo) As DialogResult

        Select Case RTN
            Case ritorni_calcolo.lamdaXover
            Case ritorni_calcolo.lamdaYover
            Case ritorni_calcolo.lamdaXmax
            Case ritorni_calcolo.lamdaYmax
        End Select

        Return DialogResult.None
    End Function

    Public Function controlla_input(ByRef dato As String, ByVal str_dato As String, ByVal tipo_rit As tipi_ritorno, Optional ByVal controllo_or As Boolean = True) As Boolean
        ' Because dato is ByRef, the caller's empty string is replaced by "0". For example, ""
        ' checked with necessario_MaggireDi0 becomes "0", converts to 0, shows the message and
        ' returns False.
        If dato = "" Then dato = 0

        Select Case tipo_rit
            Case tipi_ritorno.necessario_MaggireDi0 'contollo il campo del form... solo nel caso di FDL
                If Utilità.TxtToSng(dato) = 0! Or Utilità.TxtToSng(dato) < 0 Then
                    MessageBox.Show("Il campo '" + str_dato + "' deve essere compilato." & vbCrLf & " passo al successivo.", "Dato mancante", MessageBoxButtons.OK)
                    Return False
                End If
            Case tipi_ritorno.necessario_MaggioreUgualeA0
                If Utilità.TxtToSng(dato) < 0 Then
                    MessageBox.Show("Il campo '" + str_dato + "' non può. " & vbCrLf & " passo al successivo.", "Dato mancante", MessageBoxButtons.OK)
                    Return False
                End If
            Case tipi_ritorno.necessario_MaggireDi0ealtroFalse
                ' This fails only when the value is zero or negative and controllo_or is False.
                ' With the default True, any value passes.
                If (Utilità.TxtToSng(dato) = 0! Or Utilità.TxtToSng(dato) < 0) And controllo_or = False Then
                    MessageBox.Show("Il campo '" + str_dato + "' deve essere compilato." & vbCrLf & " passo al successivo.", "Dato mancante", MessageBoxButtons.OK)
                    Return False
                End If
            ' This only informs the user. It does not stop the caller, because control falls
            ' through to Return True.
            Case tipi_ritorno.soloMessaggioInsufficienzaDati
                MessageBox.Show("Dati insufficienti per il calcolo. Inserire '" + str_dato + "'.", "Dato mancante", MessageBoxButtons.OK)
            Case Else
        End Select
        Return True
    End Function
End Module
