' FindFocussedControl follows ActiveControl down through nested container controls to the
' innermost focused control, and returns Nothing when a container has none; ActivateMe activates a
' form and brings it forward.
Namespace SAM.Controller
    Public Class MainViewController
        Public Shared Function FindFocussedControl(ByVal ctr As Control) As Control
            While TypeOf ctr Is ContainerControl
                Dim container As ContainerControl = TryCast(ctr, ContainerControl)
                ctr = container.ActiveControl
            End While

            Return ctr
        End Function

        Public Shared Sub ActivateMe(MainView As Form)
            MainView.Activate()
            MainView.BringToFront()
        End Sub
    End Class
End Namespace
