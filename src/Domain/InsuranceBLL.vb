Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain

    Public Class InsuranceBLL

        ' The bills of a batch, in the column order that the page reads.
        Private Const BillsSql As String =
            "SELECT b.MODULE, b.PTNO, b.PATIENTNAME, b.OPNO, b.OPDATE, INC_DESC AS INSURANCE, TPA_NAME AS TPA," &
            " CUC_NAME AS CUSTOMER, b.INSURANCECLAIM, b.VISITDATE, b.NETAMOUNT, b.RPN_PTPAYABLE, b.CREDITAMOUNT," &
            " b.IPNO, b.POCODE" &
            " FROM INS_ECLAIMSUB s JOIN INS_ECLAIMSUB_BILL sb ON sb.INN_SUBNO = s.INN_SUBNO" &
            " JOIN CREDIT_BILL b ON b.OPNO = sb.OPNO" &
            " LEFT JOIN INS_COMPANY i ON i.INC_CODE = s.INC_CODE LEFT JOIN TPA t ON t.TPA_CODE = s.TPA_CODE" &
            " LEFT JOIN CORP_CUSTOMER c ON c.CUC_CODE = s.CU_CODE AND c.HO_CODE = s.HO_CODE" &
            " WHERE s.HO_CODE = @hoCode AND s.INN_SUBNO = @batchNo"

        ''' <summary>The Format pattern of amounts, from the signed-in hospital's decimal places: 2 gives "#0.00".</summary>
        Public Function FormatDecimal() As String
            Dim places As Integer = CInt(New HospitalBLL().SelectColumns("HOC_DECIMAL", New Criteria).Rows(0)(0))
            Return "#0" & If(places > 0, "." & New String("0"c, places), "")
        End Function

        ''' <summary>
        ''' The sent batches, one row each, their dates as dd/MM/yyyy text. filterMode "NoFilter"
        ''' takes every send date, else those from fromDate to toDate; condition is SQL appended to
        ''' the WHERE clause, with the batch table named INS_ECLAIMSUB. This page passes the other
        ''' filters empty.
        ''' </summary>
        Public Function GetBatchDetails(ByVal fromDate As Date, ByVal toDate As Date, ByVal insurance As String, ByVal tpa As String,
                                        ByVal customer As String, ByVal filterMode As String, ByVal condition As String,
                                        ByVal status As String) As DataTable
            Dim sql As String =
                "SELECT INS_ECLAIMSUB.INN_SUBNO, to_char(IND_SUBFROM, 'DD/MM/YYYY') AS IND_SUBFROM," &
                " to_char(IND_SUBTO, 'DD/MM/YYYY') AS IND_SUBTO, INC_DESC, TPA_NAME, CUC_NAME AS CUC_CUST," &
                " INS_ECLAIMSUB.CU_CODE, (SELECT COUNT(*) FROM INS_ECLAIMSUB_BILL sb" &
                " WHERE sb.INN_SUBNO = INS_ECLAIMSUB.INN_SUBNO) AS count, INS_SEND_BY, INS_COURIERNAME, INS_CONSITMENTNO," &
                " to_char(INS_SEND_DTE, 'DD/MM/YYYY') AS INS_SEND_DTE, INS_SEND_REMARK," &
                " to_char(INS_ACKN_EDATE, 'DD/MM/YYYY') AS INS_ACKN_EDATE, INS_ACKN_REMARK, INC_FILENAME" &
                " FROM INS_ECLAIMSUB LEFT JOIN INS_COMPANY i ON i.INC_CODE = INS_ECLAIMSUB.INC_CODE" &
                " LEFT JOIN TPA t ON t.TPA_CODE = INS_ECLAIMSUB.TPA_CODE" &
                " LEFT JOIN CORP_CUSTOMER c ON c.CUC_CODE = INS_ECLAIMSUB.CU_CODE AND c.HO_CODE = INS_ECLAIMSUB.HO_CODE" &
                " WHERE 1 = 1"
            If filterMode <> "NoFilter" Then sql &= " AND INS_SEND_DTE BETWEEN @fromDate AND @toDate"
            Return GetTable(sql & condition & " ORDER BY INS_ECLAIMSUB.INN_SUBNO", "fromDate", fromDate.Date, "toDate", toDate.Date)
        End Function

        ''' <summary>One row: the web address under which the signed-in hospital's patient documents lie.</summary>
        Public Function Getweblink() As DataTable
            Return New HospitalBLL().SelectColumns("HOC_WEB_IMAGEPATH", New Criteria)
        End Function

        ''' <summary>The bills of a batch of the hospital. This page passes the other filters empty.</summary>
        Public Function GetPendingClaims(ByVal hoCode As String, ByVal insurance As String, ByVal tpa As String, ByVal fromDate As Object,
                                         ByVal toDate As Object, ByVal ptNo As String, ByVal ipNo As String, ByVal billNo As String,
                                         ByVal ip As Boolean, ByVal op As Boolean, ByVal credit As Boolean, ByVal cash As Boolean,
                                         ByVal mode As String, ByVal moduleName As String, ByVal batchNo As String, ByVal customer As String,
                                         ByVal status As String) As DataTable
            Return GetTable(BillsSql & " ORDER BY b.OPNO", "hoCode", hoCode, "batchNo", batchNo)
        End Function

        ''' <summary>The bills of a batch of the hospital for a corporate customer.</summary>
        Public Function GetCust_PendingClaims(ByVal hoCode As String, ByVal custCode As String, ByVal fromDate As Object,
                                              ByVal toDate As Object, ByVal ptNo As String, ByVal ipNo As String, ByVal billNo As String,
                                              ByVal ip As Boolean, ByVal op As Boolean, ByVal credit As Boolean, ByVal cash As Boolean,
                                              ByVal mode As String, ByVal moduleName As String, ByVal batchNo As String,
                                              ByVal status As String) As DataTable
            Return GetTable(BillsSql & " AND s.CU_CODE = @custCode ORDER BY b.OPNO", "hoCode", hoCode, "batchNo", batchNo, "custCode", custCode)
        End Function

        ''' <summary>One row: how many times the bill was sent again after its first batch.</summary>
        Public Function GetResubmissionCount(ByVal billNo As String) As DataTable
            Return GetTable("SELECT GREATEST(COUNT(*) - 1, 0) FROM INS_ECLAIMSUB_BILL WHERE OPNO = @billNo", "billNo", billNo)
        End Function

        ''' <summary>Mode "Ack" records the payer's acknowledgement of the batch. True when the batch was updated.</summary>
        Public Function UpdateBatchDetails(ByVal batch As InsuranceClaimBatchDto, ByVal mode As String) As Boolean
            If mode <> "Ack" Then Return False
            Return Execute("UPDATE INS_ECLAIMSUB SET INS_DESP_STATUS = @status, INS_ACKN_EDATE = @ackDate," &
                           " INS_ACKN_REMARK = @remarks, INS_ACKN_USER = @userCode WHERE INN_SUBNO = @batchNo",
                           "status", batch.DespStatus, "ackDate", batch.AckDate.Date, "remarks", batch.AckRemarks,
                           "userCode", batch.AckUserCode, "batchNo", batch.BatchNo) > 0
        End Function

        ''' <summary>The insurance companies (TYPE "I") and TPAs (TYPE "T") of that name.</summary>
        Public Function GetInsurance(ByVal name As String) As DataTable
            Return GetTable(
                "SELECT 'I' AS TYPE, INC_DESC AS NAME, INC_ADD1 AS ADD1, INC_ADD2 AS ADD2, INC_PHONE AS PHNO," &
                " INC_EMAIL AS EMAILID, INC_EMAILREQ AS EMAILREQ FROM INS_COMPANY WHERE INC_DESC = @name" &
                " UNION ALL SELECT 'T', TPA_NAME, TPA_ADD1, TPA_ADD2, TPA_PHONE, TPA_EMAIL, TPA_EMAILREQ" &
                " FROM TPA WHERE TPA_NAME = @name", "name", name)
        End Function

        ''' <summary>The hospital's corporate customer (TYPE "C").</summary>
        Public Function Getcorperate_Customer(ByVal custCode As String, ByVal hoCode As String, ByVal flag As String) As DataTable
            Return GetTable("SELECT 'C' AS TYPE, CUC_NAME, CUC_ADD1, CUC_ADD2, CUC_PHONE, CUC_EMAIL FROM CORP_CUSTOMER" &
                            " WHERE CUC_CODE = @custCode AND HO_CODE = @hoCode", "custCode", custCode, "hoCode", hoCode)
        End Function

    End Class

End Namespace
