Partial Class LogsDt
    Inherits System.Windows.Forms.Form

End Class
