Partial Class formBase
    Inherits System.Windows.Forms.Form

End Class
