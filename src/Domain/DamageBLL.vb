Imports Cylaza.Mediware.CAS.Core
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    Public Class DamageBLL

        ' The outlet's next damage number: each outlet numbers its own entries.
        Public Function GetDamageSlno(ByVal sOutletCode As String) As String
            Return DataAccess.GetDataTable("SELECT COALESCE(MAX(DM_NO), 0) + 1 FROM DAMAGE WHERE OU_CODE = @p0", sOutletCode).Rows(0)(0).ToString()
        End Function

        ' The outlet's entries that are not cancelled, newest first; only entry DMC_SLNO when it is set.
        Public Function GetDamageHistoryList(ByVal objCriteria As DamageDto) As DataTable
            Return DataAccess.GetDataTable("SELECT ROW_NUMBER() OVER (ORDER BY DM_NO DESC) AS RowSlno, DM_NO, DMC_DESCRIPTION, TO_CHAR(DMD_DATE, 'DD/MM/YYYY') AS DMD_DATE, DMN_AMOUNT, DMC_SLNO FROM DAMAGE WHERE OU_CODE = @p0 AND DMC_CANCEL = 'N' AND (@p1 = '' OR CAST(DMC_SLNO AS varchar) = @p1) ORDER BY DM_NO DESC", objCriteria.OU_CODE, If(objCriteria.DMC_SLNO, ""))
        End Function

        ' The items of entry DMC_SLNO.
        Public Function GetDamageEntryDetails(ByVal objCriteria As DamageDto) As DataTable
            Return DataAccess.GetDataTable("SELECT D.DAN_ROWSLNO AS RowSlno, I.ITC_DESC, D.ITC_BATCHNO, TO_CHAR(S.ITD_EXPDATE, 'DD/MM/YYYY') AS ITD_EXPDATE, D.DAN_QTY, I.ITC_MRPTYPE, S.ITN_PRATE, D.DAN_AMOUNT FROM DAMAGE_DETAIL D JOIN DAMAGE M ON M.DMC_SLNO = D.DMC_SLNO JOIN ITEM I ON I.IT_CODE = D.IT_CODE LEFT JOIN ITEM_STOCK S ON S.OU_CODE = M.OU_CODE AND S.IT_CODE = D.IT_CODE AND S.ITC_BATCHNO = D.ITC_BATCHNO WHERE CAST(D.DMC_SLNO AS varchar) = @p0 ORDER BY D.DAN_ROWSLNO", objCriteria.DMC_SLNO)
        End Function

        ' Stores the entry and its items and takes their quantities off the outlet's batch stock, all or nothing.
        ' With a request number the entry is stored for that approved damage request, which is then no longer approved.
        Public Function InsertDamageEntryForOutLet(ByVal objCriteria As DamageDto, ByVal sRequestSlno As String) As Boolean
            Try
                Using con As NpgsqlConnection = DataAccess.Open(), tran As NpgsqlTransaction = con.BeginTransaction()
                    Dim iSlno As Integer = CInt(DataAccess.NewCommand(con, "INSERT INTO DAMAGE (OU_CODE, DM_NO, DMC_DESCRIPTION, DMD_DATE, DMN_AMOUNT, DMC_CANCEL, US_CODE, MH_CODE, DRC_SLNO) VALUES (@p0, CAST(@p1 AS integer), @p2, @p3, @p4, @p5, @p6, @p7, CAST(NULLIF(@p8, '') AS integer)) RETURNING DMC_SLNO",
                        objCriteria.OU_CODE, objCriteria.DM_NO, objCriteria.DMC_DESCRIPTION, objCriteria.DMD_DATE, objCriteria.DMN_AMOUNT, objCriteria.DMC_CANCEL, objCriteria.US_CODE, objCriteria.MH_CODE, sRequestSlno).ExecuteScalar())
                    Dim iRow As Integer = 0
                    For Each objItem As DamageItemDto In objCriteria.DamageItem
                        iRow += 1
                        DataAccess.NewCommand(con, "INSERT INTO DAMAGE_DETAIL (DMC_SLNO, DAN_ROWSLNO, IT_CODE, ITC_BATCHNO, DAN_QTY, DAN_AMOUNT) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                            iSlno, iRow, objItem.IT_CODE, objItem.ITC_BATCHNO, objItem.DAN_QTY, objItem.DAN_AMOUNT).ExecuteNonQuery()
                    Next
                    MoveStock(con, iSlno, -1)
                    DataAccess.NewCommand(con, "UPDATE DAMAGE_REQUEST SET DRC_STATUS = 'D' WHERE CAST(DRC_SLNO AS varchar) = @p0", sRequestSlno).ExecuteNonQuery()
                    tran.Commit()
                End Using
                Return True
            Catch ex As Exception
                Dim GFunc As New GenFunction
                GFunc.AddToLogFile("Method : InsertDamageEntryForOutLet , Exception: " & ex.Message, ex, objCriteria.US_CODE, "")
                Return False
            End Try
        End Function

        ' Marks entry DMC_SLNO of the outlet cancelled by US_CODE and puts its quantities back into stock.
        Public Function CancelDamageEntry(ByVal objCriteria As DamageDto) As Boolean
            Try
                Using con As NpgsqlConnection = DataAccess.Open(), tran As NpgsqlTransaction = con.BeginTransaction()
                    Dim objSlno As Object = DataAccess.NewCommand(con, "UPDATE DAMAGE SET DMC_CANCEL = 'Y', DMC_CANCEL_US_CODE = @p2 WHERE CAST(DMC_SLNO AS varchar) = @p0 AND OU_CODE = @p1 AND DMC_CANCEL = 'N' RETURNING DMC_SLNO",
                        objCriteria.DMC_SLNO, objCriteria.OU_CODE, objCriteria.US_CODE).ExecuteScalar()
                    If objSlno Is Nothing Then Return False
                    MoveStock(con, CInt(objSlno), 1)
                    tran.Commit()
                End Using
                Return True
            Catch ex As Exception
                Dim GFunc As New GenFunction
                GFunc.AddToLogFile("Method : CancelDamageEntry , Exception: " & ex.Message, ex, objCriteria.US_CODE, "")
                Return False
            End Try
        End Function

        ' Adds iSign times each item's quantity of entry iSlno to its batch stock at the entry's outlet.
        Private Sub MoveStock(ByVal con As NpgsqlConnection, ByVal iSlno As Integer, ByVal iSign As Integer)
            DataAccess.NewCommand(con, "UPDATE ITEM_STOCK S SET ITN_STOCK = S.ITN_STOCK + @p1 * D.DAN_QTY FROM DAMAGE_DETAIL D JOIN DAMAGE M ON M.DMC_SLNO = D.DMC_SLNO WHERE D.DMC_SLNO = @p0 AND S.OU_CODE = M.OU_CODE AND S.IT_CODE = D.IT_CODE AND S.ITC_BATCHNO = D.ITC_BATCHNO",
                iSlno, iSign).ExecuteNonQuery()
        End Sub
    End Class
End Namespace
