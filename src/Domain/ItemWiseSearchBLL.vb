Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Item searches of the pharmacy store.</summary>
    Public Class ItemWiseSearchBLL

        ''' <summary>
        ''' Items of the store with stock whose names hold the word, other than excludeItemCode, to
        ''' issue in place of a requested item. With singleBatch each item comes with the batch it
        ''' issues from (the earliest expiry); otherwise with its whole stock.
        ''' </summary>
        Public Function GetAlternativeItems(ByVal word As String, ByVal storeCounter As String, ByVal excludeItemCode As String, ByVal singleBatch As Boolean) As DataTable
            Dim items As String = "SELECT i.IT_CODE, i.ITC_DESC, i.ITN_STRIP, i.ITN_PACK, i.MCC_BATCHRQD, s.ITN_QOH FROM ITEM i" &
                " JOIN (SELECT IT_CODE, SUM(ITN_QTY) AS ITN_QOH FROM STORE_STOCK WHERE ST_CODE=@p1 AND ITN_QTY > 0 GROUP BY IT_CODE) s ON s.IT_CODE = i.IT_CODE" &
                " WHERE i.ITC_DESC LIKE CONCAT('%', @p0, '%') AND i.IT_CODE <> @p2"
            If Not singleBatch Then Return Db.Query(items & " ORDER BY i.ITC_DESC LIMIT 50", word, storeCounter, excludeItemCode)
            Return Db.Query("SELECT a.*, b.ITC_SLNO, b.ITC_BATCHNO, DATE_FORMAT(b.ITD_EXPDATE, '%d/%m/%Y') AS ITD_EXPDATE, b.ITN_QTY, b.ITN_MRP, b.ITN_PRATE," &
                            " b.ITN_ORIGINALMRP, b.SU_CODE, b.ITC_DOCNO, DATE_FORMAT(b.ITD_DOCDT, '%d/%m/%Y') AS ITD_DOCDT, b.ITC_DOCTYPE, b.TX_CODE, b.ITC_PURTYPE," &
                            " b.ITC_MRPTYPE, b.RKC_DESC, b.PDN_BARCODE, b.ITC_MANUBARCODE FROM (" & items & ") a" &
                            " JOIN (SELECT s.*, ROW_NUMBER() OVER (PARTITION BY s.IT_CODE ORDER BY s.ITD_EXPDATE IS NULL, s.ITD_EXPDATE, s.ITC_SLNO) AS N" &
                            " FROM STORE_STOCK s WHERE s.ST_CODE=@p1 AND s.ITN_QTY > 0) b ON b.IT_CODE = a.IT_CODE AND b.N = 1 ORDER BY a.ITC_DESC LIMIT 50",
                            word, storeCounter, excludeItemCode)
        End Function

    End Class

End Namespace
