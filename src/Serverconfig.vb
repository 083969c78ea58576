''' <summary>
''' A class that declares no members and no behaviour of its own.
''' </summary>
Public Class Serverconfig
End Class
