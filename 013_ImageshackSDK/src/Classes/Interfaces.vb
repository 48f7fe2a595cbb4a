Namespace Classes

End Namespace
#Region "Interfaces"

#End Region
