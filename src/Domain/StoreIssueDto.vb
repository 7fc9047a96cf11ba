Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>An issue against a store requisition, as the Store Issue page fills it for saving.</summary>
    Public Class StoreIssueMasterDto
        ''' <summary>
        ''' Saved as the issue's MH_CODE.
        ''' </summary>
        Public Property MultiHospitalCode As String
        Public Property UserCode As String
        Public Property SIC_RECVDBY As String
        Public Property SIC_MANINNO As String
        Public Property SIC_ISSUEDBY As String
        Public Property SRD_DATE As Date
        Public Property SID_DATE As Date
        ''' <summary>
        ''' Holds the requisition serial (SRC_SLNO), not its number. The save writes it to
        ''' STORE_ISSUE.SRC_SLNO and uses it to find the requisition lines.
        ''' </summary>
        Public Property SR_NO As String
        Public Property SIC_MARK As String
        Public Property OUC_STOCK As String
        Public Property ST_CODE As String
        ''' <summary>
        ''' Stored as given; the save does not total the lines.
        ''' </summary>
        Public Property SIN_AMOUNT As Double
        Public Property OU_CODE As String
        ''' <summary>
        ''' An empty value is stored as NULL.
        ''' </summary>
        Public Property SIC_DESTMHCODE As String
        ''' <summary>
        ''' The save walks this list in order, so it must not be Nothing. An empty list saves a
        ''' header alone.
        ''' </summary>
        Public Property SIC_DETL As List(Of StoreIssueDetailDTO)
    End Class

    ''' <summary>One issued line: the requested item, the issued item and the batch it comes from.</summary>
    Public Class StoreIssueDetailDTO
        ''' <summary>
        ''' The requested item; its requisition line receives SIN_QTY as supplied quantity.
        ''' </summary>
        Public Property IT_CODE As String
        Public Property ITC_BATCHNO As String
        Public Property ITC_DOCNO As String
        Public Property ITC_DOCTYPE As String
        Public Property ITC_MRPTYPE As String
        Public Property ITC_PURTYPE As String
        ''' <summary>
        ''' The store stock row the quantity is taken from. Its batch details are copied into the
        ''' saved line.
        ''' </summary>
        Public Property ITC_SLNO As String
        Public Property ITD_DOCDT As Date
        Public Property ITD_EXPDATE As Date
        Public Property ITN_MRP As Double
        Public Property ITN_ORIGINALMRP As Double
        Public Property ITN_PACK As String
        Public Property ITN_PRATE As String
        Public Property ITN_STRIP As String
        Public Property PDN_BARCODE As String
        Public Property SIC_ITCSLNO As String
        ''' <summary>
        ''' The line's position in the saved issue, used to sort the lines when the issue is read
        ''' back.
        ''' </summary>
        Public Property SIN_ORDER As Integer
        Public Property SIN_QTY As Double
        Public Property SU_CODE As String
        Public Property TX_CODE As String
        Public Property SMN_QTY As Double
        Public Property SRC_SLNO As String
        Public Property SIC_UOMTYPE As String
        Public Property SIN_UOMQTY As Double
        ''' <summary>
        ''' Empty or Nothing means the requested item itself is issued.
        ''' </summary>
        Public Property SMC_ISSITCODE As String
        Public Property UserCode As String
        Public Property MultiHospitalCode As String
        Public Property SIC_DESTMHCODE As String
    End Class

End Namespace
