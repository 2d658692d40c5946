Partial Class DialogSearch
    Inherits System.Windows.Forms.Form

End Class
