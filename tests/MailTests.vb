Imports System.IO
Imports System.Text.RegularExpressions

' Send Mail on the sample batches, read from the mail server stand-in's maildir.
Public Class MailTests

    ''' <summary>
    ''' Reads every message file in the mail server's maildir/new folder and keeps those whose
    ''' X-RcptTo header names the address. A missing folder means no mail has arrived yet. Files are
    ''' not removed between runs, so callers narrow the results by batch number.
    ''' </summary>
    Private Shared Function MessagesTo(ByVal address As String) As List(Of String)
        Dim folder As String = Path.Combine(PageClient.RepoRoot, "stubs", "run", "maildir", "new")
        If Not Directory.Exists(folder) Then Return New List(Of String)
        Return Directory.GetFiles(folder).Select(AddressOf File.ReadAllText).
            Where(Function(m) m.Contains("X-RcptTo: " & address)).ToList()
    End Function

    ''' <summary>
    ''' Signs in to the hospital, loads the page for the query and posts back as the Mail button
    ''' with no field changes. Returns the partial response, which carries the ShowError call.
    ''' </summary>
    Private Shared Function SendMail(ByVal query As String, Optional ByVal hoCode As String = "H001") As String
        Return New PageClient(query, hoCode).PostBack("btnMail", New Dictionary(Of String, String))
    End Function

    <Theory>
    <InlineData("BatchNo=B0001&Status=Sent", "bills@mediassist.example", "MediAssist TPA<br/>44 Residency Road<br/>Bengaluru<br/>080-5550199", "OP1001 OP1002 OP1003")>
    <InlineData("BatchNo=B0002&Status=Acknowledged", "claims@starhealth.example", "Star Health Insurance<br/>5 Marine Drive<br/>Mumbai<br/>022-5550101", "OP1004 OP1005")>
    <InlineData("BatchNo=B0003&Status=Sent&custcode=C001", "accounts@acme.example", "Acme Industries<br/>Plot 17, Industrial Estate<br/>Aluva<br/>0484-5550123", "OP1006 OP1007")>
    Public Sub SendMail_DeliversTheBillListToThePayer(ByVal query As String, ByVal payer As String, ByVal address As String, ByVal bills As String)
        ' "BatchNo=" is eight characters long, so characters 8 to 12 hold the five-character batch
        ' number.
        Dim batchNo As String = query.Substring(8, 5)
        Assert.Contains("ShowError('Warning','Mail Sent')", SendMail(query))
        ' Last picks the newest match, since earlier runs may have mailed the same payer the same
        ' batch.
        Dim message As String = MessagesTo(payer).Last(Function(m) m.Contains(batchNo))
        Assert.Contains("From: claims@hospital.example", message)
        Assert.Contains("To,<br />" & address & "</p>", message)
        For Each bill As String In bills.Split(" "c)
            Assert.Contains(">" & bill & "</td>", message)
        Next
        ' The header's name and value are compared in lower case, because their letter case is not
        ' fixed; the body's cid reference is checked as written.
        Assert.Contains("content-id: <hospitallogo.png>", message.ToLowerInvariant())
        Assert.Contains("cid:HospitalLogo.png", message)
    End Sub

    <Fact>
    Public Sub SendMail_ComesOnceFromTheSignedInHospital()
        Assert.Contains("ShowError('Warning','Mail Sent')", SendMail("BatchNo=B0006&Status=Sent", "A000"))
        ' Single fails if the batch was mailed more than once. The sender and name come from the
        ' hospital signed in as "A000", not from the default "H001".
        Dim message As String = MessagesTo("bills@mediassist.example").Where(Function(m) m.Contains("B0006")).Single()
        Assert.Contains("From: billing@riverside.example", message)
        Assert.Contains("<strong>Riverside Clinic</strong>", message)
        Assert.Contains(">RC2001</td>", message)
    End Sub

    <Theory>
    <InlineData("B0007", "mumbai@unity.example", "21 Hill Road<br/>Mumbai", "delhi@unity.example", "8 Mall Road<br/>Delhi")>
    <InlineData("B0008", "kolkata@unity.example", "2 Lake Road<br/>Kolkata", "chennai@unity.example", "5 Beach Road<br/>Chennai")>
    Public Sub SendMail_ToPayersSharingAName_SendsEachItsOwnMail(ByVal batchNo As String, ByVal ParamArray payersAndAddresses As String())
        Assert.Contains("ShowError('Warning','Mail Sent')", SendMail("BatchNo=" & batchNo & "&Status=Sent"))
        ' The arguments come in pairs of recipient and address lines, and each recipient must get
        ' exactly one message addressed to itself.
        For i As Integer = 0 To payersAndAddresses.Length - 1 Step 2
            Dim message As String = MessagesTo(payersAndAddresses(i)).Where(Function(m) m.Contains(batchNo)).Single()
            Assert.Contains("To,<br />Unity Health<br/>" & payersAndAddresses(i + 1) & "</p>", message)
            ' Each message must carry the logo part once, not once for every payer sharing the
            ' name.
            Assert.Single(Regex.Matches(message.ToLowerInvariant(), "content-id: <hospitallogo.png>"))
        Next
    End Sub

    <Fact>
    Public Sub SendMail_ToACustomerWithoutAddress_SaysNoMailWasSent()
        ' A customer with no address gets a warning rather than an error.
        Assert.Contains("ShowError('Warning','Mail not sent')", SendMail("BatchNo=B0009&Status=Sent&custcode=C002"))
    End Sub

    <Fact>
    Public Sub SendMail_ToAPayerThatTakesNoMail_SendsNothing()
        Assert.Contains("ShowError('Warning','Mail sending paramater is not set.')", SendMail("BatchNo=B0005&Status=Sent"))
        ' Besides the warning, no message may reach that payer.
        Assert.Empty(MessagesTo("post@paperonly.example"))
    End Sub

    <Fact>
    Public Sub SendMail_ToACompanyWithoutAddress_ShowsTheError()
        ' A company without an address is reported as an Error, not as a Warning.
        Assert.Contains("ShowError('Error','Receipients Email Address cannot be empty');", SendMail("BatchNo=B0004&Status=Sent"))
    End Sub

End Class
