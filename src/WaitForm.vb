''' <summary>
''' Declares a WaitForm class whose body adds no members or behavior.
''' </summary>
Public Class WaitForm

End Class
