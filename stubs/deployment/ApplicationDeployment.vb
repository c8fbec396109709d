' Stand-in for System.Deployment's ApplicationDeployment (ClickOnce), which Mono does not have.
' A copy of the program run here is never installed by ClickOnce, so it is never network-deployed.
Namespace System.Deployment.Application

    Public Class ApplicationDeployment

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Only a network-deployed program has a current deployment.</summary>
        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Throw New InvalidOperationException("The program was not deployed by ClickOnce.")
            End Get
        End Property

        Public ReadOnly Property IsFirstRun As Boolean
            Get
                Return False
            End Get
        End Property
    End Class
End Namespace
