' Holds program-wide state: status flags, the application, support and resource directories, the
' current action settings and the anchoring types. The seismic, wind and snow settings are grouped
' in datiAzioni, which can be serialized as a whole. SoloDatiAzioni limits deserialization of such
' data to datiAzioni and its three nested setting structures. The remaining structures hold file
' names and paths, color sets and wind load results.
Imports Localizzazione
Public Module Dichiarazioni
#Region "costanti"


#End Region

    Public Ok_schedaSisma As Boolean
    Public Ok_schedaVento As Boolean
    Public ModificaAttiva As Boolean
    Public SaltaSalvataggio As Boolean
    Public FaseCaricoFile As Boolean
    Public Passa As Boolean
    ''' <summary>
    ''' inizializzazione starts True, while the other flags start False, the Boolean default.
    ''' </summary>
    Public inizializzazione As Boolean = True
    ''' <summary>
    ''' Module fields are initialized in declaration order, so Dir_supporto and Dir_risorse must
    ''' stay below Dir_applicazione, and nomeFileArchivi below Dir_supporto. If they were moved
    ''' above, they would be built without the directory prefix.
    ''' </summary>
    Public Dir_applicazione As String = Application.StartupPath
    Public Dir_supporto As String = Dir_applicazione & s.S0015
    Public Dir_risorse As String = Dir_applicazione & s.S0016
    Public nomeFileArchivi As String = Dir_supporto & s.S0017
    Public sisma As PericolositàSisma.AzioniComuniItalia
    Public inibisceSisma As Boolean = False
    Public Azioni As datiAzioni

    Public tipologieAncoraggio As Ancoraggi

#Region "strutture"
    <Serializable()>
    Public Structure Ancoraggi
        Public tipoAncoraggio() As String
        Public picAncor() As Image
    End Structure
    <Serializable()>
    Public Structure datiAzioni
        Public Hedi As Single
        Public spost As Single
        Public sisma As setSisma
        Public vento As setVento
        Public neve As setNeve
    End Structure
    ''' <summary>
    ''' Un archivio .dor contiene solo un datiAzioni: ogni altro tipo nel file è rifiutato.
    ''' </summary>
    Public Class SoloDatiAzioni
        Inherits System.Runtime.Serialization.SerializationBinder
        ''' <summary>
        ''' Only the type name is matched. The assembly name sent by the stream is ignored, and the
        ''' type is resolved in the assembly that defines datiAzioni. Any name other than the four
        ''' listed ends in a SerializationException carrying that name.
        ''' </summary>
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            Select Case typeName
                Case GetType(datiAzioni).FullName, GetType(setSisma).FullName, GetType(setVento).FullName, GetType(setNeve).FullName
                    Return GetType(datiAzioni).Assembly.GetType(typeName)
            End Select
            Throw New System.Runtime.Serialization.SerializationException(typeName)
        End Function
    End Class
    <Serializable()>
    Public Structure setSisma
        Public IndexTipoCostruzione As Short
        Public IndexClasseEdificio As Short
        Public TextComune As String
        Public IndexTipoSuolo As Short
        Public IndexCatTopog As Short
        Public q As Single
        Public chkCoordinate As Boolean
        Public longitudine As Single
        Public latitudine As Single
        Public longitudineComune As Single
        Public latitudineComune As Single
    End Structure
    <Serializable()>
    Public Structure setVento
        Public IndexRugosità As Short
        Public cd As Single
        Public cp As Single
        Public ct As Single
        Public categoria As Short
        Public periodoRitorno As Short
    End Structure
    <Serializable()>
    Public Structure setNeve
        Public IndexEsposizione As Short
        Public angoloFalda As Single
        Public chkAltitudine As Boolean
        Public altitudine As Single
        Public altitudineComune As Single
    End Structure
    Public Structure IdentificaFile
        Public nome As String
        Public path As String
    End Structure
    Public Structure DatiFile
        Public PercorsoCompleto As String
        Public path As String
        Public nome As String
        Public ext As String
        Public file As String
    End Structure
    <Serializable()>
    Public Structure struttura_colori
        Dim bc1 As Color 'back color 1
        Dim bc2 As Color 'back color 2
        Dim bc3 As Color 'back color 3
        Dim bc4 As Color 'back color 4
        Dim fc1 As Color 'fore color 1
        Dim fc2 As Color 'fore color 2
        Dim fc3 As Color 'fore color 3
        Dim fc4 As Color 'fore color 4
    End Structure
    <Serializable()>
    Public Structure ListaCarichiVento
        Dim qvd As Single
        Dim cedir As Single
        Dim ceindir As Single
        Dim cecopdir As Single
        Dim cecopindir As Single
        Dim cedirproiez As Single
        Dim ceindirproiez As Single
        Dim noSuperfici As Short
        ''' <summary>
        ''' These arrays start as Nothing and must be sized with ReDim before use. The structure
        ''' itself does not tie their length to noSuperfici.
        ''' </summary>
        Dim h() As Single
        Dim LfronteX() As Single
        Dim LretroX() As Single
        Dim LfronteY() As Single
        Dim LretroY() As Single
        Dim SuperficieFronteX() As Single
        Dim SuperficieRetroX() As Single
        Dim SuperficieFronteY() As Single
        Dim SuperficieRetroY() As Single
        Dim azioneVentoDirX() As Single
        Dim azioneVentoIndirX() As Single
        Dim azioneVentoX() As Single
        Dim HazioneVento() As Single
        Dim azioneVentoDirY() As Single
        Dim azioneVentoIndirY() As Single
        Dim azioneVentoY() As Single
        Dim DescrizioneSuperfici() As String
    End Structure
    <Serializable()>
    Public Structure stringhe_unità
        Dim a As Short
    End Structure
#End Region

End Module
