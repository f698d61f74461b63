''' <summary>
''' Builds the licence, help and settings file paths under Dir_applicazione when the module starts.
''' It also converts between a Short and a text string of binary digits written least significant
''' bit first.
''' </summary>
Module Gestione_start
    Public Dir_licenza As String = Dir_applicazione & "\licence\"
    Public helpfile As String = Dir_applicazione & "\helpfile\percorsobase.html"
    '**************************************************************
    '* Nome file licenza                                          *
    '**************************************************************
    Public nome_file_licenza As String = Dir_applicazione & "\licence\licenza.lic"
    Public nome_file_licenzaXML As String = Dir_applicazione & "\licence\licenza.xml"
    Public nome_Dir_licenza As String = Dir_applicazione & "\licence\"
    Public nome_file_request As String = Dir_applicazione & "\licence\licenza.req"
    Public nomeFileSettaggio As String = Dir_applicazione & "\config.ini"
    Public lic As String
    ''' <summary>
    ''' Character i adds 2^i, and any character other than "0" counts as a one. For example, "101"
    ''' gives 1 + 4 = 5.
    ''' </summary>
    Public Function BIN_SHORT(ByVal b As String) As Short
        Dim i As Short
        Dim bin As Short
        For i = 0 To b.Length - 1
            If b(i) = "0" Then
                bin = bin + 0
            Else
                bin = bin + 2 ^ i
            End If
        Next
        Return bin
    End Function

    ''' <summary>
    ''' Emits remainders least significant first, which is the inverse of BIN_SHORT. For example, 6
    ''' gives "011", and 0 gives "0" because the loop body runs once.
    ''' </summary>
    Public Function SHORT_BIN(ByVal sh As Short) As String
        Dim s As String = ""
        Dim v As Short = sh
        Dim b As Single
        Do
            b = v / 2 - Int(v / 2)
            If b = 0 Then
                s = s & "0"
            Else
                s = s & "1"
            End If
            v = Int(v / 2)
        Loop While v > 0
        Return s
    End Function

End Module
