''' <summary>
''' Declares the account info dialog class with no members or handlers here.
''' </summary>
Public Class DialogShowAccountInfo

End Class
