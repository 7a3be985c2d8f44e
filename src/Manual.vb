''' <summary>
''' Declares no members; Finish still clears its default form instance.
''' </summary>
Public Class Manual

End Class
