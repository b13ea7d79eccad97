Partial Class talriRel
    Inherits System.Windows.Forms.Form

End Class
