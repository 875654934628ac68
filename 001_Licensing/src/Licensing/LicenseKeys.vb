' Declares forty shared String fields on LicenseKeys, nested inside HardwareLicenseProvider. None
' has an initializer, so each holds Nothing until some code assigns it. Because they are Shared,
' every caller sees the same single value per field.
Namespace Licensing

Partial Friend Class HardwareLicenseProvider
	Partial Friend Class LicenseKeys

		Friend Shared SettingKey01 As String
		Friend Shared SettingKey02 As String
		Friend Shared SettingKey03 As String
		Friend Shared SettingKey04 As String
		Friend Shared SettingKey05 As String
		Friend Shared SettingKey06 As String
		Friend Shared SettingKey07 As String
		Friend Shared SettingKey08 As String
		Friend Shared SettingKey09 As String
		Friend Shared SettingKey10 As String
		Friend Shared SettingKey11 As String
		Friend Shared SettingKey12 As String
		Friend Shared SettingKey13 As String
		Friend Shared ProductNameKey As String
		Friend Shared SettingKey14 As String
		Friend Shared SettingKey15 As String
		Friend Shared SettingKey16 As String
		Friend Shared SettingKey17 As String
		Friend Shared SettingKey18 As String
		Friend Shared SettingKey19 As String
		Friend Shared SettingKey20 As String
		Friend Shared SettingKey21 As String
		Friend Shared SettingKey22 As String
		Friend Shared SettingKey23 As String
		Friend Shared SettingKey24 As String
		Friend Shared SettingKey25 As String
		Friend Shared ProductIdKey As String
		Friend Shared EditionKey As String
		Friend Shared LicenseCountKey As String
		Friend Shared SettingKey30 As String
		Friend Shared HardwareIdKey As String
		Friend Shared CreatedDateKey As String
		Friend Shared ExpiryDateKey As String
		Friend Shared CustomerNameKey As String
		Friend Shared LastVerifiedDateKey As String
		Friend Shared IsActiveKey As String
		Friend Shared CompanyNameKey As String
		Friend Shared EmailKey As String
		Friend Shared SettingKey26 As String
		Friend Shared SettingKey27 As String

		''' <summary>
		''' Does nothing; every field is Shared, so an instance carries no state of its own.
		''' </summary>
		Public Sub New()
		End Sub
	End Class

End Class

End Namespace
