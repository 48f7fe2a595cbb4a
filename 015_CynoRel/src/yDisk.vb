''' <summary>
''' Holds two string properties, signature and uuid, and has no behavior.
''' </summary>
Public Structure yDisk

   Public Property signature As String
   Public Property uuid As String



End Structure
