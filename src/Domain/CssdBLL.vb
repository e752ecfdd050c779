Namespace Cylaza.Mediware.CAS.Domain
    ' Damage requests, written by the approval screen: DRC_STATUS A = approved, D = written off by a damage entry.
    Public Class CssdBLL

        ' Approved request sSlno; sOutletCode "" takes requests of every outlet.
        Public Function GetApprovedDamage(ByVal sOutletCode As String, ByVal sSlno As String) As DataTable
            Return DataAccess.GetDataTable("SELECT DRC_SLNO, OU_CODE, DRC_DESCRIPTION, DRN_AMOUNT FROM DAMAGE_REQUEST WHERE DRC_STATUS = 'A' AND CAST(DRC_SLNO AS varchar) = @p1 AND (@p0 = '' OR OU_CODE = @p0)", sOutletCode, sSlno)
        End Function

        ' The items of request sSlno while it has status sStatus, as rows of the damage item list.
        Public Function GetDamageRequestDetails(ByVal sSlno As String, ByVal sStatus As String) As DataTable
            Return DataAccess.GetDataTable("SELECT D.DRN_ROWSLNO AS Slno, D.DRN_ROWSLNO AS ItemSlno, D.DRN_ROWSLNO AS DbSerialNo, 'I' AS ItemCancel, D.DRN_ROWSLNO AS ItemOrder, D.IT_CODE AS MedCode, I.ITC_DESC AS MedName, D.ITC_BATCHNO AS BatchCode, TO_CHAR(S.ITD_EXPDATE, 'DD/MM/YYYY') AS ExpDate, S.ITN_STOCK AS BatchQty, D.DRN_QTY AS Qty, I.ITC_MRPTYPE AS TypeCode, CASE I.ITC_MRPTYPE WHEN 'N' THEN 'NO' ELSE 'YES' END AS Type, S.ITN_PRATE AS Rate, D.DRN_AMOUNT AS Amount" &
                " FROM DAMAGE_REQUEST R JOIN DAMAGE_REQUEST_DETAIL D ON D.DRC_SLNO = R.DRC_SLNO JOIN ITEM I ON I.IT_CODE = D.IT_CODE LEFT JOIN ITEM_STOCK S ON S.OU_CODE = R.OU_CODE AND S.IT_CODE = D.IT_CODE AND S.ITC_BATCHNO = D.ITC_BATCHNO WHERE CAST(R.DRC_SLNO AS varchar) = @p0 AND R.DRC_STATUS = @p1 ORDER BY D.DRN_ROWSLNO", sSlno, sStatus)
        End Function
    End Class
End Namespace
