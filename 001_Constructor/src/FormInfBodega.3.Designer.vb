Partial Class FormInfBodega
    Inherits System.Windows.Forms.Form

End Class
