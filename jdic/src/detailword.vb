''' <summary>
''' Declares the class here without adding any members of its own.
''' </summary>
Public Class detailWord

End Class
