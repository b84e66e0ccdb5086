Partial Class EditLanguage
    Inherits System.Windows.Forms.Form

End Class
