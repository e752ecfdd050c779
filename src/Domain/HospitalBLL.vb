Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalBLL
        ''' <summary>
        ''' Ignores objCriteria and returns one HospitalDto per HOSPITAL row in MH_CODE order; a
        ''' NULL HOSPITALDECIMAL makes CInt throw.
        ''' </summary>
        Public Function Retrieve(ByVal objCriteria As Criteria) As List(Of HospitalDto)
            Dim lstHospital As New List(Of HospitalDto)
            For Each row As DataRow In DataAccess.GetDataTable("SELECT HOSPITALDECIMAL FROM HOSPITAL ORDER BY MH_CODE").Rows
                lstHospital.Add(New HospitalDto With {.HospitalDecimal = CInt(row("HOSPITALDECIMAL"))})
            Next
            Return lstHospital
        End Function
    End Class
End Namespace
