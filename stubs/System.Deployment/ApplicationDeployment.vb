' Stands in for ClickOnce deployment, which cannot be had here: the deployment manifest that the
' environment variable DEPLOYMENT_MANIFEST names plays the program's update location. Installing
' files is the deployment host's work and is not rebuilt.
Imports System.Linq
Imports System.Runtime.CompilerServices
Imports System.Xml.Linq

Namespace System.Deployment.Application

    Public Class ApplicationDeployment

        Private ReadOnly running As Version

        Private Sub New(running As Version)
            Me.running = running
        End Sub

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return Environment.GetEnvironmentVariable("DEPLOYMENT_MANIFEST") IsNot Nothing
            End Get
        End Property

        ''' <summary>
        ''' The deployment of the program that asks for it: its version is that program's assembly
        ''' version.
        ''' </summary>
        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            <MethodImpl(MethodImplOptions.NoInlining)>
            Get
                Return New ApplicationDeployment(Reflection.Assembly.GetCallingAssembly().GetName().Version)
            End Get
        End Property

        Public Function CheckForDetailedUpdate() As UpdateCheckInfo
            Dim manifest = ReadManifest()
            Dim newest = New Version(AttributeOf(manifest, "assemblyIdentity", "version"))
            Dim minimumText = AttributeOf(manifest, "deployment", "minimumRequiredVersion")
            Dim minimum = If(minimumText Is Nothing, Nothing, New Version(minimumText))
            Return New UpdateCheckInfo(newest > running, minimum IsNot Nothing AndAlso minimum > running, minimum)
        End Function

        Public Sub Update()
            ReadManifest()
        End Sub

        Private Shared Function ReadManifest() As XDocument
            Try
                Return XDocument.Load(Environment.GetEnvironmentVariable("DEPLOYMENT_MANIFEST"))
            Catch ex As Exception
                Throw New DeploymentDownloadException(ex.Message, ex)
            End Try
        End Function

        Private Shared Function AttributeOf(manifest As XDocument, elementName As String, attributeName As String) As String
            Dim element = manifest.Descendants().FirstOrDefault(Function(e) e.Name.LocalName = elementName)
            Return If(element Is Nothing, Nothing, CType(element.Attribute(attributeName), String))
        End Function

    End Class

End Namespace
