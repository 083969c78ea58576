''' <summary>
''' Declares no members; the tests open it as a form through My.Forms.
''' </summary>
Public Class Updatelog
End Class
