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
            ' Clearing the variable makes IsNetworkDeployed False again for later tests.
            Environment.SetEnvironmentVariable("DEPLOYMENT_MANIFEST", Nothing)
        End Try
    End Function

    <Fact>
    Public Sub TheSameVersionIsUpToDate()
        ' The same version is not greater than Running, so no update is offered and Form4 never
        ' shows.
        Assert.Equal({"Installed version is up to date."}, CheckForUpdates(ManifestOffering(Running.ToString())))
        Assert.False(My.Forms.Form4.Visible)
    End Sub

    ''' <summary>Checks for updates as CheckForUpdates does, running the answer once Form4 asks.</summary>
    Private Function CheckAnswering(manifest As String, answer As Action) As List(Of String)
        ' Form4 is shown with ShowDialog, which blocks the check; this timer ticks inside that
        ' modal loop and gives the answer.
        Using asker As New Timer With {.Interval = 100}
            AddHandler asker.Tick,
                Sub()
                    If My.Forms.Form4.Visible Then
                        ' Stopping first makes the answer run once, even if Form4 stays visible
                        ' while it runs.
                        asker.Stop()
                        answer()
                    End If
                End Sub
            asker.Start()
            Return CheckForUpdates(manifest)
        End Using
    End Function

    <Fact>
    Public Sub ANewerOptionalVersionIsOfferedAndInstalledOnlyAfterOK()
        Dim newer = New Version(Running.Major, Running.Minor, Running.Build, Running.Revision + 1)
        Dim manifest = ManifestOffering(newer.ToString())
        ' Cancel leaves the flag unset, so nothing is installed and no message or notice appears.
        Assert.Empty(CheckAnswering(manifest, Sub() My.Forms.Form4.btnCancel.PerformClick()))
        Assert.False(My.Forms.Form4.Visible)
        Assert.False(My.Forms.Form5.Visible)

        ' The stand-in reads the manifest again to install, so without it the download fails.
        Assert.Empty(CheckAnswering(manifest, Sub()
                                                  IO.File.Delete(manifest)
                                                  My.Forms.Form4.btnOK.PerformClick()
                                              End Sub))
        ' The failed install shows Form5 rather than a message box.
        Assert.True(My.Forms.Form5.Visible)
        ' btnOK set the flag, so False here shows that the update check cleared it after reading
        ' it.
        Assert.False(My.Forms.Form4.OKbtnClicked)
        My.Forms.Form5.btnOK.PerformClick()
    End Sub

    <Fact>
    Public Sub AManifestThatCannotBeReadCannotBeDownloaded()
        Dim messages = CheckForUpdates(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()))
        Assert.StartsWith("The new version of the application cannot be downloaded at this time.", messages.Single())
    End Sub

    <Fact>
    Public Sub AManifestWithoutAVersionShowsTheFailureNotice()
        ' "newest" cannot be parsed by New Version, so the check fails outside the download path,
        ' and the program answers with Form5 instead of a message.
        Assert.Empty(CheckForUpdates(ManifestOffering("newest")))
        Assert.True(My.Forms.Form5.Visible)
        My.Forms.Form5.btnOK.PerformClick()
    End Sub

    <Fact>
    Public Sub WithoutADeploymentNothingHappens()
        ' Nothing removes the variable, so IsNetworkDeployed is False and no check takes place.
        Assert.Empty(CheckForUpdates(Nothing))
        Assert.False(My.Forms.Form4.Visible)
        Assert.False(My.Forms.Form5.Visible)
    End Sub

End Class
