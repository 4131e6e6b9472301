Imports SelectionTools.SelectionTools
Imports Xunit

Public Class PlugInTests
    <Fact>
    Public Sub LoadFillsMissingSettingsThenRefusesLicence()
        ' Saved settings are seeded before load, and the plug-in is expected to copy each one into
        ' its matching property only while that property is still unset.
        With SelectionTools.SelectionTools.My.Settings
            !ActivationEmail = "mail"
            !LastUpdateCheck = #1/2/2026#
            !ProductKey = "saved"
            !EncryptedOfflineLicense = "licence"
        End With
        ' The product key is preset, so the later check shows that "held" survives and the saved
        ' "saved" does not replace it.
        Dim plugIn As New SelectionToolsPlugIn With {.Settings_ProductKey = "held"}
        Dim errorMessage = ""
        ' The stub's licence check always refuses, so OnLoad returns False after the settings are
        ' filled.
        Assert.False(plugIn.OnLoad(errorMessage))
        Assert.Same(plugIn, SelectionToolsPlugIn.Instance)
        ' The stub builds this message from ProductCommercialName.
        Assert.Contains("Selection Tools 1.x", errorMessage)
        Assert.Equal("mail", plugIn.Settings_ActivationEmail)
        Assert.Equal(#1/2/2026#, plugIn.Settings_LastUpdateCheck)
        Assert.Equal("held", plugIn.Settings_ProductKey)
        Assert.Equal("licence", plugIn.Settings_EncryptedOfflineLicense)
    End Sub

    <Fact>
    Public Sub HelperPanelGetsLogoAndChangelog()
        Dim plugIn As New SelectionToolsPlugIn
        Assert.Equal(16, plugIn.Logo.Width)
        ' The name is resolved against the test's base directory, so the changelog file must sit
        ' beside the test assembly.
        Assert.True(IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, plugIn.ChangelogFileName)))
    End Sub
End Class
