' Stand-in for ClickOnce (System.Deployment.Application), which does not exist here: it answers
' that the program was not installed through ClickOnce, so no update is ever looked for.
Namespace System.Deployment.Application

    Public Class ApplicationDeployment

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return False
            End Get
        End Property

        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Throw New InvalidOperationException("Application identity is not set.")
            End Get
        End Property

        Public Function CheckForDetailedUpdate() As UpdateCheckInfo
            Throw New InvalidOperationException("The application is not installed through ClickOnce.")
        End Function

        Public Sub Update()
            Throw New InvalidOperationException("The application is not installed through ClickOnce.")
        End Sub
    End Class

    Public Class UpdateCheckInfo
        Public ReadOnly Property UpdateAvailable As Boolean
        Public ReadOnly Property IsUpdateRequired As Boolean
        Public ReadOnly Property MinimumRequiredVersion As Version
    End Class

    Public Class DeploymentDownloadException
        Inherits SystemException
    End Class
End Namespace
