Imports System.Configuration
Imports System.IO
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

' Makes the schema of src/App_Data/schema.sql afresh in the tests' own PostgreSQL schema, with a
' few rows of two hospitals.
Public Class DataFixture
    ''' <summary>
    ''' xUnit builds this once for the test class: it drops and recreates the datatests schema, so
    ''' every run starts from the same rows whatever earlier runs changed.
    ''' </summary>
    Public Sub New()
        Dim schemaSql As String = File.ReadAllText(Path.Combine(PageClient.RepoRoot, "src", "App_Data", "schema.sql"))
        Dim site As String = ConfigurationManager.ConnectionStrings("Site").ConnectionString
        Using con As New NpgsqlConnection(site)
            con.Open()
            ' SET search_path sends the schema script's unqualified tables into datatests. Bill X1
            ' sits in three batches, B3 belongs to H2, and customer C1 exists under both hospitals
            ' with different names.
            Dim sql As String = "DROP SCHEMA IF EXISTS datatests CASCADE; CREATE SCHEMA datatests; SET search_path TO datatests;" &
                schemaSql & "
                INSERT INTO HOSPITAL (HO_CODE, HOC_NAME) VALUES ('H1', 'First Hospital'), ('H2', 'Second Hospital');
                INSERT INTO INS_COMPANY (INC_CODE, INC_DESC, INC_EMAIL) VALUES ('I1', 'Alpha Insurance', 'a@alpha.example');
                INSERT INTO TPA (TPA_CODE, TPA_NAME, TPA_EMAILREQ) VALUES ('T1', 'Beta TPA', 'N');
                INSERT INTO CORP_CUSTOMER (CUC_CODE, HO_CODE, CUC_NAME) VALUES ('C1', 'H1', 'Gamma Ltd'), ('C1', 'H2', 'Delta Ltd');
                INSERT INTO CREDIT_BILL (OPNO, MODULE, PTNO, PATIENTNAME, OPDATE, NETAMOUNT, CREDITAMOUNT) VALUES
                    ('X1', 'IP', 'P1', 'ONE', '2026-01-02', 100.50, 90.50), ('X2', 'OP', 'P2', 'TWO', '2026-01-03', 20, 20),
                    ('X3', 'OP', 'P3', 'THREE', '2026-01-04', 30, 30), ('X4', 'OP', 'P4', 'FOUR', '2026-01-05', 40, 40);
                INSERT INTO INS_ECLAIMSUB (INN_SUBNO, HO_CODE, IND_SUBFROM, IND_SUBTO, INC_CODE, TPA_CODE, CU_CODE, INS_SEND_BY, INS_SEND_DTE) VALUES
                    ('B1', 'H1', '2026-01-01', '2026-01-31', 'I1', 'T1', NULL, 'C', '2026-02-10'),
                    ('B2', 'H1', '2026-01-01', '2026-01-31', NULL, NULL, 'C1', 'M', '2026-02-11'),
                    ('B3', 'H2', '2026-01-01', '2026-01-31', 'I1', NULL, NULL, 'H', '2026-03-01'),
                    ('B4', 'H1', '2026-02-01', '2026-02-28', 'I1', NULL, NULL, 'H', '2026-03-02');
                INSERT INTO INS_ECLAIMSUB_BILL VALUES ('B1', 'X2'), ('B1', 'X1'), ('B2', 'X3'), ('B3', 'X4'), ('B3', 'X1'), ('B4', 'X1');"
            ' The whole script runs as one command, so a failing statement stops the fixture and
            ' no test runs.
            Using cmd As New NpgsqlCommand(sql, con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class

Public Class DataLayerTests
    Implements IClassFixture(Of DataFixture)

    Private ReadOnly _ins As New InsuranceBLL()

    ''' <summary>
    ''' The fixture is not kept; taking it as a parameter is what makes xUnit build the data before
    ''' any test.
    ''' </summary>
    Public Sub New(ByVal fixture As DataFixture)
    End Sub

    ''' <summary>
    ''' Only hospital and batch reach the SQL, so the other arguments are left empty or true.
    ''' </summary>
    Private Function PendingClaims(ByVal hoCode As String, ByVal batchNo As String) As DataTable
        Return _ins.GetPendingClaims(hoCode, "", "", Nothing, Nothing, "", "", "", True, True, True, True, "BP", "", batchNo, "", "")
    End Function

    <Fact>
    Public Sub PendingClaims_AreTheBillsOfThatBatchAndHospitalInThePagesColumnOrder()
        Dim dt As DataTable = PendingClaims("H1", "B1")
        Assert.Equal({"MODULE", "PTNO", "PATIENTNAME", "OPNO", "OPDATE", "INSURANCE", "TPA", "CUSTOMER", "INSURANCECLAIM",
                      "VISITDATE", "NETAMOUNT", "RPN_PTPAYABLE", "CREDITAMOUNT", "IPNO", "POCODE"},
                     dt.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName.ToUpperInvariant()))
        ' X1 comes before X2 although the batch lists X2 first, because the query orders by
        ' b.OPNO.
        Assert.Equal({"X1", "X2"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(3))))
        Assert.Equal("Alpha Insurance", dt.Rows(0)("INSURANCE"))
        Assert.Equal("Beta TPA", dt.Rows(0)("TPA"))
        ' X1's credit of 90.50 plus X2's 20 gives 110.5.
        Assert.Equal(110.5D, CDec(dt.Compute("Sum(CREDITAMOUNT)", "")))
        Assert.IsType(Of Date)(dt.Rows(0)("OPDATE"))
        ' B1 belongs to H1, so asking for it under H2 returns no rows.
        Assert.Equal(0, PendingClaims("H2", "B1").Rows.Count)
    End Sub

    <Fact>
    Public Sub CustomerPendingClaims_AreOnlyThoseOfThatCustomer()
        Dim dt As DataTable = _ins.GetCust_PendingClaims("H1", "C1", Nothing, Nothing, "", "", "", True, True, True, True, "BP", "", "B2", "")
        Assert.Equal("X3", dt.Rows.Cast(Of DataRow)().Single()("OPNO"))
        ' C1 is joined on hospital as well as code, which picks H1's name out of the two C1 rows.
        Assert.Equal("Gamma Ltd", dt.Rows(0)("CUSTOMER"))
        ' An unknown customer code leaves the batch's bills out entirely.
        Assert.Equal(0, _ins.GetCust_PendingClaims("H1", "C9", Nothing, Nothing, "", "", "", True, True, True, True, "BP", "", "B2", "").Rows.Count)
    End Sub

    <Fact>
    Public Sub ResubmissionCount_CountsTheBatchesAfterTheFirst()
        ' X2 is in one batch: 1 - 1 = 0. X1 is in B1, B3 and B4: 3 - 1 = 2.
        Assert.Equal(0L, CLng(_ins.GetResubmissionCount("X2").Rows(0)(0)))
        Assert.Equal(2L, CLng(_ins.GetResubmissionCount("X1").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Acknowledgement_ChangesOnlyItsBatch()
        Dim batch As New InsuranceClaimBatchDto With {.BatchNo = "B4", .DespStatus = "A", .AckDate = #3/20/2026#,
                                                      .AckRemarks = "Got it", .AckUserCode = "U7"}
        Assert.True(_ins.UpdateBatchDetails(batch, "Ack"))
        ' "NoFilter" skips the send-date range, so the dates passed are ignored; rows are ordered
        ' by batch number, putting B3 at index 0 and B4 at 1.
        Dim rows As DataTable = _ins.GetBatchDetails(Now, Now, "", "", "", "NoFilter", " AND INS_ECLAIMSUB.INN_SUBNO IN ('B3', 'B4')", "")
        Assert.Equal("20/03/2026", rows.Rows(1)("INS_ACKN_EDATE"))
        Assert.Equal("Got it", rows.Rows(1)("INS_ACKN_REMARK"))
        ' B3 shares the condition but was not updated, so its acknowledgement date stays NULL.
        Assert.True(IsDBNull(rows.Rows(0)("INS_ACKN_EDATE")))
        ' GetBatchDetails does not return status or user, so they are read directly: status "A"
        ' joined to user "U7" gives "AU7".
        Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Hospital").ConnectionString),
              cmd As New NpgsqlCommand("SELECT INS_DESP_STATUS || INS_ACKN_USER FROM INS_ECLAIMSUB WHERE INN_SUBNO = 'B4'", con)
            con.Open()
            Assert.Equal("AU7", cmd.ExecuteScalar())
        End Using
        batch.BatchNo = "B9"
        ' No batch B9 exists, so the update changes zero rows and returns False.
        Assert.False(_ins.UpdateBatchDetails(batch, "Ack"))
    End Sub

    <Fact>
    Public Sub BatchDetails_FilterByTheGivenConditionOrBySendDate()
        Dim dt As DataTable = _ins.GetBatchDetails(Now, Now, "", "", "", "NoFilter", " AND INS_ECLAIMSUB.INN_SUBNO='B1' ", "")
        Dim row As DataRow = dt.Rows.Cast(Of DataRow)().Single()
        ' The count subquery finds B1's two bills, X2 and X1.
        Assert.Equal(2L, CLng(row("count")))
        Assert.Equal("01/01/2026", row("IND_SUBFROM"))
        Assert.Equal("Alpha Insurance", row("INC_DESC"))
        Assert.Equal("Beta TPA", row("TPA_NAME"))
        ' PostgreSQL returns unquoted aliases in lower case, and DataRow lookups fall back to a
        ' case-insensitive match, so either case finds the column. B1 has no customer, so the left
        ' join gives NULL.
        Assert.True(IsDBNull(row("CUC_CUST")) AndAlso IsDBNull(row("inc_filename")))
        Assert.Equal("Gamma Ltd", _ins.GetBatchDetails(Now, Now, "", "", "", "NoFilter", " AND INS_ECLAIMSUB.INN_SUBNO='B2'", "").Rows(0)("CUC_CUST"))
        ' An empty filterMode applies the send-date range; GetBatchDetails has no hospital
        ' condition of its own, so H2's B3 appears next to H1's B4.
        dt = _ins.GetBatchDetails(#3/1/2026#, #3/31/2026#, "", "", "", "", "", "")
        Assert.Equal({"B3", "B4"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("INN_SUBNO"))))
    End Sub

    <Fact>
    Public Sub Payers_ComeWithTheirTypeAndHospital()
        Dim company As DataRow = _ins.GetInsurance("Alpha Insurance").Rows.Cast(Of DataRow)().Single()
        Assert.Equal({"I", "a@alpha.example", "Y"}, {company("TYPE"), company("EMAILID"), company("EMAILREQ")})
        Dim tpa As DataRow = _ins.GetInsurance("Beta TPA").Rows.Cast(Of DataRow)().Single()
        Assert.Equal({"T", "N"}, {tpa("TYPE"), tpa("EMAILREQ")})
        ' The flag is not used; hospital H2 picks its own C1 row.
        Dim customer As DataRow = _ins.Getcorperate_Customer("C1", "H2", "N").Rows.Cast(Of DataRow)().Single()
        Assert.Equal({"C", "Delta Ltd"}, {customer("TYPE"), customer("CUC_NAME")})
    End Sub

    <Fact>
    Public Sub ConvertToDate_TakesDatesAndExactlyTheFormat()
        Dim gen As New GenFunction()
        Dim result As Date
        Assert.True(gen.ConvertToDate("05/03/2026", result, "dd/MM/yyyy"))
        ' VB date literals put the month first, so the expected value matches the day-first text.
        Assert.Equal(#3/5/2026#, result)
        ' A Date value is taken as it is, without the format.
        Assert.True(gen.ConvertToDate(#7/1/2026#, result, "dd/MM/yyyy"))
        Assert.Equal(#7/1/2026#, result)
        ' The text must match the pattern exactly, so a year-first form fails, as do an impossible
        ' day and empty text below.
        Assert.False(gen.ConvertToDate("2026-03-05", result, "dd/MM/yyyy"))
        Assert.False(gen.ConvertToDate("31/02/2026", result, "dd/MM/yyyy"))
        Assert.False(gen.ConvertToDate("", result, "dd/MM/yyyy"))
    End Sub

End Class
