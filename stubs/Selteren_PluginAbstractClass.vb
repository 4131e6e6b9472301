' Stand-in for the maker's library SelteRenCommons_RH7: the plug-in base; its licence check always refuses.
Namespace SelteRenCommons_RH7.SelteRen
    Public MustInherit Class Selteren_PluginAbstractClass
        Public Property Settings_ActivationEmail As String
        Public Property Settings_LastUpdateCheck As Date
        Public Property Settings_ProductKey As String
        Public Property Settings_EncryptedOfflineLicense As String
        Public MustOverride ReadOnly Property ProductCommercialName As String
        Public MustOverride ReadOnly Property Logo As Drawing.Icon
        Public MustOverride ReadOnly Property ChangelogFileName As String
        Protected MustOverride Sub OnLoadBeforeLicenseValidation()

        Public Function OnLoad(ByRef errorMessage As String) As Boolean
            OnLoadBeforeLicenseValidation()
            errorMessage = "Licence server unreachable: " & ProductCommercialName & " is refused."
            Return False
        End Function
    End Class
End Namespace
