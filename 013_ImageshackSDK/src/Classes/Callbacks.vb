Namespace Classes
#Region "Callback Classes"

#End Region
End Namespace
