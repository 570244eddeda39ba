' Stands in for ClickOnce deployment: what ApplicationDeployment.CheckForDetailedUpdate found in
' the deployment manifest.
Namespace System.Deployment.Application

    ''' <summary>
    ''' ClickOnce's class also has AvailableVersion and UpdateSizeBytes, which this stub lacks.
    ''' </summary>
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

End Namespace
