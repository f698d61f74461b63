Partial Public Module Dichiarazioni
#Region "costanti"


#End Region
#Region "strutture"


#End Region
End Module
