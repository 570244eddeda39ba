' Help > Check for Updates, through the ClickOnce stand-in in stubs/System.Deployment.
Public Class UpdateTests
    Inherits FormTest

    Private Shared ReadOnly Running As Version = GetType(Form1).Assembly.GetName().Version

    ''' <summary>Writes a deployment manifest that offers the given version.</summary>
    Private Shared Function ManifestOffering(version As String) As String
        Dim file = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "<assembly xmlns=""urn:schemas-microsoft-com:asm.v1""><assemblyIdentity name=""ArduinoSerialTester.application"" version=""" & version & """ /><deployment install=""true"" /></assembly>")
        Return file
    End Function

    ''' <summary>Clicks Help > Check for Updates with DEPLOYMENT_MANIFEST set to the manifest, and returns the messages.</summary>
    Private Function CheckForUpdates(manifest As String) As List(Of String)
        Environment.SetEnvironmentVariable("DEPLOYMENT_MANIFEST", manifest)
        Try
            StartForm1()
            Return MessagesShownBy(Sub() form.ToolStripMenuItemUpdate.PerformClick())
        Finally
            Environment.SetEnvironmentVariable("DEPLOYMENT_MANIFEST", Nothing)
        End Try
    End Function

    <Fact>
    Public Sub TheSameVersionIsUpToDate()
        Assert.Equal({"Installed version is up to date."}, CheckForUpdates(ManifestOffering(Running.ToString())))
        Assert.False(My.Forms.Form4.Visible)
    End Sub

    <Fact>
    Public Sub ANewerOptionalVersionIsOffered()
        Dim newer = New Version(Running.Major, Running.Minor, Running.Build, Running.Revision + 1)
        Assert.Empty(CheckForUpdates(ManifestOffering(newer.ToString())))
        Assert.True(My.Forms.Form4.Visible)
        My.Forms.Form4.btnCancel.PerformClick()
        Assert.False(My.Forms.Form4.Visible)
        Assert.False(My.Forms.Form4.OKbtnClicked)
    End Sub

    <Fact>
    Public Sub AManifestThatCannotBeReadCannotBeDownloaded()
        Dim messages = CheckForUpdates(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()))
        Assert.StartsWith("The new version of the application cannot be downloaded at this time.", messages.Single())
    End Sub

    <Fact>
    Public Sub AManifestWithoutAVersionShowsTheFailureNotice()
        Assert.Empty(CheckForUpdates(ManifestOffering("newest")))
        Assert.True(My.Forms.Form5.Visible)
        My.Forms.Form5.btnOK.PerformClick()
    End Sub

    <Fact>
    Public Sub WithoutADeploymentNothingHappens()
        Assert.Empty(CheckForUpdates(Nothing))
        Assert.False(My.Forms.Form4.Visible)
        Assert.False(My.Forms.Form5.Visible)
    End Sub

End Class
