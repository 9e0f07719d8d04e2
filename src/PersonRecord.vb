''' <summary>
''' Stores a name and an age in public fields, with no validation.
''' </summary>
Public Class PersonRecord

Public _name As String
Public _age As Integer

End Class
