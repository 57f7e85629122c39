' Stand-in for System.Deployment.Application.ApplicationDeployment (ClickOnce), which is not to be
' had here. A program started here is never deployed over the network.
Namespace System.Deployment.Application

    Public Class ApplicationDeployment

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return False
            End Get
        End Property

        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Throw New InvalidOperationException("Application was not deployed through ClickOnce.")
            End Get
        End Property

        Public ReadOnly Property CurrentVersion As Version = New Version(1, 0, 0, 0)

    End Class

End Namespace
