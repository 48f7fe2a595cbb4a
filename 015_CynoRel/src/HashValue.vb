''' <summary>
''' Pairs a value string with its hash string as two public fields.
''' </summary>
Public Structure HashValue

   Public val As String
   Public hash As String


End Structure
