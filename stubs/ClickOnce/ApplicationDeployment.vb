' A stand-in for ClickOnce (System.Deployment.Application), which Mono does not have. It plays an
' install whose update location is the text file named by CLICKONCE_UPDATE_FILE: its first line is
' the newest published version, an optional second line the minimum required version. Unset, the
' program is not network-deployed. Nothing can be downloaded here, so Update always fails.
Namespace Global.System.Deployment.Application

    Public Class ApplicationDeployment

        Private ReadOnly currentVersion As Version

        Private Sub New(currentVersion As Version)
            Me.currentVersion = currentVersion
        End Sub

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return Environment.GetEnvironmentVariable("CLICKONCE_UPDATE_FILE") <> ""
            End Get
        End Property

        ' The calling assembly is the deployed program, whatever process hosts it.
        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            <MethodImpl(MethodImplOptions.NoInlining)>
            Get
                Return New ApplicationDeployment(Assembly.GetCallingAssembly().GetName().Version)
            End Get
        End Property

        Public Function CheckForDetailedUpdate() As UpdateCheckInfo
            Try
                Dim lines As String() = IO.File.ReadAllLines(Environment.GetEnvironmentVariable("CLICKONCE_UPDATE_FILE"))
                Dim newest As New Version(lines(0).Trim())
                Dim minimum As Version = If(lines.Length > 1 AndAlso lines(1).Trim() <> "", New Version(lines(1).Trim()), Nothing)
                Return New UpdateCheckInfo(newest > currentVersion, minimum IsNot Nothing AndAlso minimum > currentVersion, minimum)
            Catch ex As Exception
                Throw New DeploymentDownloadException("The update location could not be read: " & ex.Message)
            End Try
        End Function

        Public Sub Update()
            Throw New DeploymentDownloadException("The update cannot be downloaded.")
        End Sub

    End Class

    Public Class UpdateCheckInfo

        Public ReadOnly Property UpdateAvailable As Boolean
        Public ReadOnly Property IsUpdateRequired As Boolean
        Public ReadOnly Property MinimumRequiredVersion As Version

        Friend Sub New(updateAvailable As Boolean, isUpdateRequired As Boolean, minimumRequiredVersion As Version)
            Me.UpdateAvailable = updateAvailable
            Me.IsUpdateRequired = isUpdateRequired
            Me.MinimumRequiredVersion = minimumRequiredVersion
        End Sub

    End Class

    Public Class DeploymentDownloadException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub

    End Class

End Namespace
