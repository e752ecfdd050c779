Namespace Cylaza.Mediware.CAS.Domain
    Public Class GeneralStoreBLL

        ''' <summary>
        ''' Only rows whose code equals sOutletCode, with their description OUC_DESC.
        ''' </summary>
        Public Function GetOutlets(ByVal sOutletCode As String) As DataTable
            Return DataAccess.GetDataTable("SELECT OU_CODE, OUC_DESC FROM OUTLET WHERE OU_CODE = @p0", sOutletCode)
        End Function

        ' Medicines in stock at the outlet whose name holds sText.
        Public Function GetStockMedicines(ByVal sOutletCode As String, ByVal sText As String) As DataTable
            ' ILIKE gives a case-insensitive substring match, and a Nothing text becomes "", so
            ' '%%' matches every name; only items with a positive stock row at this outlet
            ' qualify, sorted by name, at most 50.
            Return DataAccess.GetDataTable("SELECT I.IT_CODE, I.ITC_DESC FROM ITEM I WHERE I.ITC_DESC ILIKE '%' || @p1 || '%' AND EXISTS (SELECT 1 FROM ITEM_STOCK S WHERE S.IT_CODE = I.IT_CODE AND S.OU_CODE = @p0 AND S.ITN_STOCK > 0) ORDER BY I.ITC_DESC LIMIT 50", sOutletCode, If(sText, ""))
        End Function

        ' The medicine's batches in stock at the outlet.
        Public Function GetStockBatches(ByVal sOutletCode As String, ByVal sItemCode As String) As DataTable
            ' Batches with stock 0 are left out; earliest expiry comes first, then batch number;
            ' MRPTYPE is 'NO' for code N and 'YES' for any other code.
            Return DataAccess.GetDataTable("SELECT S.ITC_BATCHNO, TO_CHAR(S.ITD_EXPDATE, 'DD/MM/YYYY') AS ITD_EXPDATE, S.ITN_STOCK, I.ITC_MRPTYPE, CASE I.ITC_MRPTYPE WHEN 'N' THEN 'NO' ELSE 'YES' END AS MRPTYPE, S.ITN_PRATE FROM ITEM_STOCK S JOIN ITEM I ON I.IT_CODE = S.IT_CODE WHERE S.OU_CODE = @p0 AND S.IT_CODE = @p1 AND S.ITN_STOCK > 0 ORDER BY S.ITD_EXPDATE, S.ITC_BATCHNO", sOutletCode, sItemCode)
        End Function
    End Class
End Namespace
