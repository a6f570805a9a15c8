Partial Class FormERecursos
    Inherits System.Windows.Forms.Form

End Class
