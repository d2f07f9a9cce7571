' Stand-in for System.Deployment.Application.ApplicationDeployment (ClickOnce), whose Mono
' assembly holds no types. The program here is never network deployed: IsNetworkDeployed is False
' and, as with ClickOnce, CurrentDeployment refuses when the program was not deployed. Only the
' members that QE Creator uses.
Namespace Global.System.Deployment.Application

    Public Class ApplicationDeployment

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return False
            End Get
        End Property

        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Throw New InvalidOperationException("Application identity is not set: the application is not network deployed.")
            End Get
        End Property

        ''' <summary>The deployed version; the entry assembly's version.</summary>
        Public ReadOnly Property CurrentVersion As Version
            Get
                Return Reflection.Assembly.GetEntryAssembly().GetName().Version
            End Get
        End Property

        ''' <summary>Looks for and installs an update; there is no deployment server, so none is found.</summary>
        Public Function Update() As Boolean
            Return False
        End Function

    End Class

End Namespace
