''' <summary>
''' Friend limits this empty class to the declaring assembly.
''' </summary>
Friend Class ILLicenseModule
End Class 'Class
