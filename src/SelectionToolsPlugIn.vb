Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.PlugIns
Imports Rhino.Collections

Imports System
Imports System.Drawing
Imports SelteRenCommons = SelteRenCommons_RH7
Public Class SelectionToolsPlugIn
    Inherits SelteRenCommons.SelteRen.Selteren_PluginAbstractClass

    Private Shared _instance As SelectionToolsPlugIn
    Sub New()
        ' Stores the most recently constructed instance; Instance returns Nothing until this
        ' constructor has run.
        _instance = Me
    End Sub

    ''' <summary>
    ''' Each value is copied from saved settings only when the base holds none, so a value the base
    ''' already has is kept rather than overwritten.
    ''' </summary>
    Protected Overrides Sub OnLoadBeforeLicenseValidation()
        If String.IsNullOrEmpty(MyBase.Settings_ActivationEmail) Then MyBase.Settings_ActivationEmail = My.Settings.ActivationEmail
        ' Comparing with Nothing tests for the type's default value, so an unset check time is
        ' treated as missing and filled.
        If MyBase.Settings_LastUpdateCheck = Nothing Then MyBase.Settings_LastUpdateCheck = My.Settings.LastUpdateCheck
        If String.IsNullOrEmpty(MyBase.Settings_ProductKey) Then MyBase.Settings_ProductKey = My.Settings.ProductKey
        If String.IsNullOrEmpty(MyBase.Settings_EncryptedOfflineLicense) Then MyBase.Settings_EncryptedOfflineLicense = My.Settings.EncryptedOfflineLicense
    End Sub

    ''' <summary>Gets the only instance of the SelectionToolsPlugIn plug-in.</summary>
    Public Shared ReadOnly Property Instance As SelectionToolsPlugIn
        Get
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' On 64bit Rhino gives the plugin titles in the Helper like this: "Selection Tools 1.x (x64)"
    ''' You need to overwrite this to avoid that string in the Helper panel.
    ''' Note: your product commercial name MUST match that of the one set on Gumroad!
    ''' </summary>
    Public Overrides ReadOnly Property ProductCommercialName As String
        Get
            Return "Selection Tools 1.x"
        End Get
    End Property

    ''' <summary>
    ''' You need to overwrite this to avoid a Rhino generic logo to be shown in Helper tab.
    ''' </summary>
    Public Overrides ReadOnly Property Logo As Icon
        Get
            Return My.Resources.Logo_SelectionTools
        End Get
    End Property

    Public Overrides ReadOnly Property ChangelogFileName As String
        Get
            Return "SelectionTools-ChangeLog.txt"
        End Get
    End Property

End Class
