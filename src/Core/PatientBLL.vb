Namespace Cylaza.Mediware.CAS.Core
    Public Class PatientBLL
        ''' <summary>
        ''' Turns a typed patient number into its stored form: a serial number, with or without the
        ''' hospital's prefix, becomes the prefix and the serial padded with zeros to the set number
        ''' of digits ("12" and "op12" give "OP000012"). Anything else is only put in upper case.
        ''' </summary>
        Public Function PatientNumberConvert(ByVal patientNumber As String) As String
            Dim settings = New SettingsBLL().GetHospitalSettings()
            Dim prefix As String = settings.PatientNumberPrefix.ToUpper()
            Dim typed As String = patientNumber.Trim().ToUpper()
            Dim serial As String = If(typed.StartsWith(prefix), typed.Substring(prefix.Length), typed)
            If serial.Length = 0 OrElse Not serial.All(AddressOf Char.IsDigit) Then Return typed
            Return prefix & serial.PadLeft(settings.PatientNumberDigits, "0"c)
        End Function
    End Class
End Namespace
