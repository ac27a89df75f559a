Partial Class Atlantis
    Inherits System.Windows.Forms.Form

    Friend WithEvents VersionTitle As Label
    Friend WithEvents DeleteSaves As Button
    Friend WithEvents Warning As Label
    Friend WithEvents LicenseCheck As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents LanguageCheck As Label
    Friend WithEvents LanguageLabel As Label
    Friend WithEvents LanguageSelected As ComboBox
    Friend WithEvents TitleLabel As Label
    Friend WithEvents ExplainLabel1 As Label
    Friend WithEvents ExplainLabel2 As Label
    Friend WithEvents ExplainLabel3 As Label
End Class
