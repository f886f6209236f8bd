Imports System.Configuration
Imports Npgsql

' Viewing and acknowledging the sample batches of stubs/sample-data.sql through the started site.
Public Class PageTests

    ''' <summary>
    ''' Expects B0001's three bills in grid order, with blank cells rendered as a non-breaking space
    ''' (ChrW(160)), not as an empty string.
    ''' </summary>
    <Fact>
    Public Sub SentBatch_ShowsHeaderDispatchBillsTotalAndAttachment()
        Dim page As New PageClient("BatchNo=B0001&Status=Sent")
        Assert.Equal({"B0001", "3", "Star Health Insurance", "MediAssist TPA", "01/11/2026", "10/11/2026"},
                     {"txtBatchNo", "txtNoOfBills", "txtInsurance", "txtTPA", "txtFromDate", "txtToDate"}.Select(AddressOf page.Value))
        Assert.Equal({"BY COURIER", "Courier Company", "Blue Courier", "CN-448812", "25/11/2026", "Originals with discharge summaries"},
                     {"divLbl_Mode", "txtSender", "divLbl_Courier", "divLbl_ConstmentNo", "divLbl_Date", "divLbl_Remarks"}.Select(AddressOf page.Value))
        Dim rows As List(Of String()) = page.GridRows()
        Assert.Equal({"OP1001", "OP1002", "OP1003"}, rows.Select(Function(r) r(4)))
        ' Checks the whole third row by column position: index 4 is the bill number and 8 is a
        ' blank cell. The last three amounts reconcile, since 42000.00 minus 5000.00 is 37000.00,
        ' shown with two decimals.
        Assert.Equal({"3", "IP", "PT0003", "MARY JOSEPH", "OP1003", "09/11/2026", "Star Health Insurance", "MediAssist TPA", ChrW(160),
                      "CL-7003", "03/11/2026", "First", "42000.00", "5000.00", "37000.00"}, rows(2))
        Assert.Equal(ChrW(160), rows(0)(11))
        ' The hidden "#0.00" pattern matches the two-decimal amounts in the grid and the total.
        Assert.Equal("#0.00", page.Value("hdndecimal"))
        Assert.Equal("61800.50", page.Value("lbl_totalamt"))
        ' The batch number must also reach the page's inline script, not only the visible fields.
        Assert.Contains("var BatchNo = 'B0001';", page.Html)
        Dim link As String = PageClient.Attr(page.Tag("_a_claim"), "href")
        ' The link is Site plus the hospital's image folder and the claim file name. Fetch then
        ' proves the file is actually served and mentions the batch.
        Assert.Equal(PageClient.Site & "/HospitalImages/PatientDocs/0000000000/DischargeBill/claims_B0001.txt", link)
        Assert.Equal("claims_B0001.txt", page.Value("_a_claim"))
        Assert.Contains("B0001", page.Fetch(link))
        Assert.False(page.IsDisabled("txtDate") OrElse page.IsDisabled("btnSave"))
    End Sub

    <Fact>
    Public Sub OtherHospitalsBatch_ShowsItsOwnAmountFormatAndAttachment()
        ' The extra constructor argument yields a batch with three-decimal amounts and a different
        ' image folder than B0001.
        Dim page As New PageClient("BatchNo=B0006&Status=Sent", "A000")
        Assert.Equal("#0.000", page.Value("hdndecimal"))
        ' Keeps column 4 and columns 12 onward: the bill number, then the three amounts. 15400.250
        ' minus 400.000 is 15000.250, all with three decimals as "#0.000" requires.
        Assert.Equal({"RC2001", "15400.250", "400.000", "15000.250"}, page.GridRows().Single().Where(Function(c, i) i = 4 OrElse i >= 12))
        Dim link As String = PageClient.Attr(page.Tag("_a_claim"), "href")
        Assert.Equal(PageClient.Site & "/HospitalImages/Riverside/PatientDocs/0000000000/DischargeBill/claims_B0006.txt", link)
        Assert.Contains("B0006", page.Fetch(link))
    End Sub

    <Fact>
    Public Sub CustomerBatch_ShowsTheCustomersBillsWithoutAttachment()
        Dim page As New PageClient("BatchNo=B0003&Status=Sent&custcode=C001")
        Assert.Equal({"Acme Industries", "C001", "", "MAIL", "Courier Company"},
                     {"txtCustomer", "hdn_customer", "txtInsurance", "divLbl_Mode", "txtSender"}.Select(AddressOf page.Value))
        Assert.Equal({"OP1006", "OP1007"}, page.GridRows().Select(Function(r) r(4)))
        Assert.Equal("3500.00", page.Value("lbl_totalamt"))
        ' Empty results here mean a customer batch renders neither the claim link nor its image.
        Assert.Equal("", page.Tag("_a_claim"))
        Assert.Equal("", page.Tag("ImgClaim"))
    End Sub

    <Fact>
    Public Sub AcknowledgedBatch_ShowsItsAcknowledgementReadOnly()
        Dim page As New PageClient("BatchNo=B0002&Status=Acknowledged")
        Assert.Equal({"28/11/2026", "Received in full", "BY HAND", "Sender Name", "Ravi Kumar"},
                     {"txtDate", "txtRemarks", "divLbl_Mode", "txtSender", "divLbl_Courier"}.Select(AddressOf page.Value))
        ' Once acknowledged, the stored date and remarks are shown but cannot be edited or saved
        ' again.
        Assert.True(page.IsDisabled("txtDate") AndAlso page.IsDisabled("txtRemarks") AndAlso page.IsDisabled("btnSave"))
    End Sub

    <Fact>
    Public Sub Save_AsksForAValidDateThenRecordsTheAcknowledgement()
        Const query As String = "BatchNo=B0004&Status=Sent"
        ' Each post uses a fresh PageClient, so a rejected attempt cannot leave state behind for
        ' the next. An empty date and an ISO date are refused; only dd/MM/yyyy is accepted.
        Assert.Contains("Showerror('Warning','Select Date')",
                        New PageClient(query).PostBack("btnSave", New Dictionary(Of String, String) From {{"txtDate", ""}}, isPartial:=False))
        Assert.Contains("Showerror('Warning','Enter Valid Date')",
                        New PageClient(query).PostBack("btnSave", New Dictionary(Of String, String) From {{"txtDate", "2026-12-03"}}))
        Assert.Contains("ShowSuccess();",
                        New PageClient(query).PostBack("btnSave", New Dictionary(Of String, String) From {{"txtDate", "03/12/2026"}, {"txtRemarks", "Queries answered"}}))
        ' Reads B0004 back from the database to confirm the save stored status "A" with the date,
        ' remark and user. If the row were missing, the GetString calls would throw and fail the
        ' test.
        Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Site").ConnectionString),
              cmd As New NpgsqlCommand("SELECT INS_DESP_STATUS, INS_ACKN_EDATE, INS_ACKN_REMARK, INS_ACKN_USER FROM INS_ECLAIMSUB WHERE INN_SUBNO = 'B0004'", con)
            con.Open()
            Using reader As NpgsqlDataReader = cmd.ExecuteReader()
                reader.Read()
                Assert.Equal({"A", "03/12/2026", "Queries answered", "U001"},
                             {reader.GetString(0), reader.GetDateTime(1).ToString("dd/MM/yyyy"), reader.GetString(2), reader.GetString(3)})
            End Using
        End Using
    End Sub

End Class
