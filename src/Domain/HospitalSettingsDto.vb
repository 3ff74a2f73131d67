Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' The hospital's settings row. Patient numbers are stored as the prefix followed by the
    ''' serial number padded with zeros to PatientNumberDigits digits.
    ''' </summary>
    Public Class HospitalSettingsDto
        Public Property PatientNumberPrefix As String = ""
        Public Property PatientNumberDigits As Integer
    End Class
End Namespace
