''' <summary>
''' Help → About. LicenseOK and EnterLicenseDialog.CheckCode write the licence's end date into
''' lblLicense.
''' </summary>
Public Class About

End Class
