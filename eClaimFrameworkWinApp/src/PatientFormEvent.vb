''' <summary>
''' Declares a public class whose body here holds no members or Inherits clause.
''' </summary>
Public Class PatientFormEvent
End Class
