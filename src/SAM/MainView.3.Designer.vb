Namespace SAM
Partial Class MainView
    Inherits System.Windows.Forms.Form

End Class
End Namespace
