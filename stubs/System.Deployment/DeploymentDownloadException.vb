' Stands in for ClickOnce deployment: thrown when the deployment manifest cannot be read.
Namespace System.Deployment.Application

    Public Class DeploymentDownloadException
        Inherits Exception

        Public Sub New(message As String, innerException As Exception)
            MyBase.New(message, innerException)
        End Sub

    End Class

End Namespace
