''' <summary>
''' Holds one shared string, Value, set from Const_Enc.GetString at offset 46 when the module is
''' first used.
''' </summary>
Friend Module Globals
    Public Property Value As String = Const_Enc.GetString(46)
End Module
