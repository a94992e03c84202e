' Stand-in for System.Deployment.Application (ClickOnce). Mono's System.Deployment.dll is empty,
' so Program.Main could not start without it. This program is never deployed by ClickOnce here.
Namespace System.Deployment.Application

    Public NotInheritable Class ApplicationDeployment

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return False
            End Get
        End Property

    End Class

End Namespace
