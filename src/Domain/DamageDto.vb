Namespace Cylaza.Mediware.CAS.Domain
    ' A damage entry of an outlet: stock written off as damaged.
    Public Class DamageDto
        ''' <summary>
        ''' Kept as a string because the queries compare it through CAST(DMC_SLNO AS varchar);
        ''' GetDamageHistoryList treats Nothing or "" as no filter.
        ''' </summary>
        Public Property DMC_SLNO As String
        Public Property OU_CODE As String
        Public Property DM_NO As String
        Public Property DMC_DESCRIPTION As String
        Public Property DMD_DATE As Date
        Public Property DMN_AMOUNT As Double
        Public Property DMC_CANCEL As String
        Public Property US_CODE As String
        Public Property MH_CODE As String
        ''' <summary>
        ''' Starts as an empty list, so the save loop needs no null check; items are numbered 1, 2,
        ''' ... in list order.
        ''' </summary>
        Public Property DamageItem As New List(Of DamageItemDto)
    End Class

    Public Class DamageItemDto
        Public Property IT_CODE As String
        Public Property ITC_BATCHNO As String
        Public Property DAN_QTY As Decimal
        Public Property DAN_AMOUNT As Decimal
    End Class
End Namespace
