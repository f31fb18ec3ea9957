Partial Class adminForm
    Inherits System.Windows.Forms.Form

End Class
