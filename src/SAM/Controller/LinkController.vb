' Each Read replaces Links with a set loaded from the configured links file; before any Read,
' Links is Nothing.
Namespace SAM.Controller
    Public Class LinkController
        Private Property Config As Models.AppConfig

        Public Links As Models.Links
        Public Sub New(Config As Models.AppConfig)
            Me.Config = Config
        End Sub
        Public Sub Read()
            Me.Links = New Models.Links(Me.Config.LinksFilePath)
        End Sub
    End Class
End Namespace
