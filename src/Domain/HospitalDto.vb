Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalDto
        ''' <summary>
        ''' The HOSPITALDECIMAL column, read as an integer.
        ''' </summary>
        Public Property HospitalDecimal As Integer
    End Class
End Namespace
