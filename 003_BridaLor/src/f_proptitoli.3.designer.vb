Partial Class f_proptitoli
    Inherits System.Windows.Forms.Form

End Class
