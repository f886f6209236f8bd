Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Net.Mail
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Text
Imports System.Data.SqlClient

Partial Class PF_PatientFeedBackEntry
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Shared by Page_Load, FillGrid, btnSave_Click and btnMail_Click, so every query and update in
    ''' a request goes through this one instance.
    ''' </summary>
    Dim _insBll As New InsuranceBLL()
    Dim _pfDto As New PFeedBackDto()
    ''' <summary>
    ''' Filled by FillGrid and bound to grdBatch. It is a new, empty table on each request, so it
    ''' holds rows only in a request where FillGrid has run.
    ''' </summary>
    Dim _dt As New DataTable
    Private Property txtOpAge As Object
    ''' <summary>
    ''' Does all its work on the first GET only. It loads the amount format, binds the claims grid,
    ''' then reads the batch header and fills the read-only fields, the send details, the
    ''' acknowledgement fields and the attachment link. On postbacks it does nothing, and the
    ''' buttons work from the values already on the page. Any exception is logged, and the page
    ''' renders with whatever was filled before the failure.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim GenFn As New GenFunction
            Dim strMessage As String = ""
            Dim StrBatchno As String = Request("BatchNo")
            Dim dt As New DataTable
            Dim ins As New InsuranceBLL
            ' The same current time is passed as both date bounds. The batch itself is picked by
            ' the extra WHERE fragment built on the next line.
            Dim LogDate As DateTime = System.DateTime.Now
            Dim totalAmount As String
            If (Not IsPostBack) Then
                ' Must run before FillGrid. DataBind raises grdBatch_RowDataBound, which formats
                ' the amount cells with this hidden value.
                hdndecimal.Value = ins.FormatDecimal()
                FillGrid()
                ' Single quotes in the batch number are doubled so the value stays inside the
                ' quoted SQL literal. For example, AB'1 becomes 'AB''1'.
                dt = _insBll.GetBatchDetails(LogDate, LogDate, "", "", "", "NoFilter", " AND INS_ECLAIMSUB.INN_SUBNO='" & Replace(StrBatchno, "'", "''") & "' ", "")
                ' Only Status=Sent lets the user enter an acknowledgement. Any other value, or no
                ' Status at all, shows the stored acknowledgement read-only and disables Save.
                If Request("Status") = "Sent" Then
                    txtDate.Enabled = True
                    txtRemarks.Enabled = True
                Else
                    ' Guards the row access. With no matching batch, the acknowledgement fields
                    ' stay empty but are still disabled.
                    If dt.Rows.Count > 0 Then
                        txtDate.Text = dt.Rows(0)("INS_ACKN_EDATE").ToString
                        txtRemarks.Text = dt.Rows(0)("INS_ACKN_REMARK").ToString
                    End If
                    txtDate.Enabled = False
                    txtRemarks.Enabled = False
                    btnSave.Enabled = False
                End If
                ' All header fields come from the first row only. Further rows for the same batch
                ' number are ignored.
                If dt.Rows.Count > 0 Then
                    txtBatchNo.Value = dt.Rows(0)("INN_SUBNO").ToString
                    txtFromDate.Value = dt.Rows(0)("IND_SUBFROM").ToString
                    txtInsurance.Value = dt.Rows(0)("INC_DESC").ToString
                    txtNoOfBills.Value = dt.Rows(0)("count").ToString
                    txtToDate.Value = dt.Rows(0)("IND_SUBTO").ToString
                    txtTPA.Value = dt.Rows(0)("TPA_NAME").ToString
                    ' DBNull becomes an empty string here. This matters because btnMail_Click
                    ' tests txtCustomer for empty text to choose between the customer claims query
                    ' and the corporate recipient branch.
                    txtCustomer.Value = IIf(IsDBNull(dt.Rows(0)("CUC_CUST")), "", dt.Rows(0)("CUC_CUST"))
                    ' This customer code, not the custcode query value, is what btnMail_Click
                    ' passes to the customer claims and corporate customer lookups.
                    hdn_customer.Value = IIf(IsDBNull(dt.Rows(0)("cu_code")), "", dt.Rows(0)("cu_code"))
                    divLbl_Courier.InnerText = dt.Rows(0)("INS_COURIERNAME").ToString()
                    divLbl_ConstmentNo.InnerText = dt.Rows(0)("INS_CONSITMENTNO").ToString()
                    divLbl_Date.InnerText = dt.Rows(0)("INS_SEND_DTE").ToString()

                    ' "C" means courier and "H" means by hand. Any other value, including empty,
                    ' is treated as mail. The single letter is kept in hdn_data for the page. The
                    ' courier case leaves the txtSender caption as it is in markup.
                    If dt.Rows(0)("INS_SEND_BY").ToString() = "C" Then
                        hdn_data.Value = "C"
                        divLbl_Mode.InnerText = "BY COURIER"
                    ElseIf dt.Rows(0)("INS_SEND_BY").ToString() = "H" Then
                        hdn_data.Value = "H"
                        divLbl_Mode.InnerText = "BY HAND"
                        txtSender.InnerText = "Sender Name"
                    Else
                        divLbl_Mode.InnerText = "MAIL"
                        hdn_data.Value = "M"
                        txtSender.InnerText = "Courier Company"
                    End If

                    divLbl_Remarks.InnerText = dt.Rows(0)("INS_SEND_REMARK").ToString()
                    ' The attachment block is shown only when the batch row has a file name.
                    ' Otherwise all three attachment controls are hidden.
                    If Not IsDBNull(dt.Rows(0)("inc_filename")) Then

                        Dim maxsize As Integer
                        Dim ds1 As DataTable
                        ' The base web path is read from the first column of the first row. A
                        ' DBNull value raises the exception below, and so does an empty table.
                        ' Either way control goes to the Catch block, and the rest of this block
                        ' is skipped.
                        ds1 = _insBll.Getweblink()
                        If IsDBNull(ds1.Rows(0)(0)) Then
                            Throw New Exception("Feild HOC_WEB_IMAGEPATH in hospital table is empty")
                        End If
                        Dim webimagepath As String = ds1.Rows(0)(0).ToString()
                        hidFolderName.Value = "DischargeBill"
                        hdnptno.Value = "0000000000"
                        ' A missing key falls back to "PatientDocs/". A key present but empty adds
                        ' no folder segment. Any other value gets a trailing slash, so Files
                        ' becomes Files/.
                        Dim patFilesFolder As String = ConfigurationManager.AppSettings("PatientFileFolder")
                        If IsNothing(patFilesFolder) Then
                            patFilesFolder = "PatientDocs/"
                        ElseIf String.IsNullOrEmpty(patFilesFolder) Then
                            patFilesFolder = ""
                        Else
                            patFilesFolder = patFilesFolder & "/"
                        End If
                        ' With web path W, the default folder and file claim.pdf, the link is
                        ' W/PatientDocs/0000000000/DischargeBill/claim.pdf. With an empty folder
                        ' setting it is W/0000000000/DischargeBill/claim.pdf.
                        _a_claim.HRef = webimagepath & "/" & patFilesFolder & hdnptno.Value & "/" & hidFolderName.Value.Trim & "/" & dt.Rows(0)("inc_filename")
                        Dim start As Integer
                        ' These give the start and length of the part after the last slash. For
                        ' a/b.pdf, LastIndexOf is 1, so start is 2 and maxsize is 7 - 2 = 5. With
                        ' no slash, LastIndexOf is -1, so start is 0 and maxsize is the full
                        ' length.
                        start = dt.Rows(0)("inc_filename").ToString.LastIndexOf("/") + 1
                        maxsize = dt.Rows(0)("inc_filename").ToString.Length - (dt.Rows(0)("inc_filename").ToString.LastIndexOf("/") + 1)
                        Dim valTitle As String = dt.Rows(0)("inc_filename").ToString
                        ' The link text shows the full stored value, including any folder part
                        ' before the last slash.
                        _a_claim.InnerText = valTitle
                        div_attach1.Visible = True
                        _a_claim.Visible = True
                        ImgClaim.Visible = True
                        hdnCheckFileUploaded1.Value = "3"
                    Else
                        div_attach1.Visible = False
                        _a_claim.Visible = False
                        ImgClaim.Visible = False
                    End If
                End If

            End If


        Catch ex As Exception

            ' Failures are only logged, with the method name and the request URL. The user gets no
            ' message.
            Dim objgenfun As New GenFunction

            objgenfun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try
    End Sub
    ''' <summary>
    ''' Chooses the customer-specific or the general pending-claims query, filtered to this batch.
    ''' It then adds a serial number and a resubmission label to each row, binds the grid and shows
    ''' the credit total. Any exception is logged and leaves the grid unbound.
    ''' </summary>
    Function FillGrid() As Boolean

        Dim strUserId As String = ""
        Dim dt1 As New DataTable
        Try

            ' A missing custcode gives Nothing. VB string comparison treats Nothing as "", so the
            ' general query is used in that case too.
            Dim custcode As String = Request("custcode")
            hdn_custcode.Value = Request("custcode")

            If custcode <> "" Then
                _dt = _insBll.GetCust_PendingClaims(Session("HoCode"), custcode, Nothing, Nothing, "", "", "", True, True, True, True, "BP", "", Request("BatchNo"), "")
            Else
                _dt = _insBll.GetPendingClaims(Session("HoCode"), "", "", Nothing, Nothing, "", "", "", True, True, True, True, "BP", "", Request("BatchNo"), "", "")
            End If
            ' With no rows, nothing is bound and lbl_totalamt keeps its markup text.
            If _dt.Rows.Count > 0 Then
                ' SLNO is placed at ordinal 0, which shifts every returned column right by one.
                ' Resub_Count is appended at the end.
                _dt.Columns.Add("SLNO").SetOrdinal(0)
                _dt.Columns.Add("Resub_Count", Type.GetType("System.String"))

                For i As Integer = 0 To _dt.Rows.Count - 1 Step 1
                    _dt.Rows(i)("SLNO") = i + 1
                    ' Because SLNO was inserted at position 0, index 4 here is the column the
                    ' query returned at index 3. Its value is the key for the resubmission count
                    ' lookup.
                    strUserId = _dt.Rows(i)(4)
                    ' One lookup per grid row, each through a new InsuranceBLL. The result must
                    ' have at least one row, or the Catch block ends the loop before DataBind.
                    dt1 = New Cylaza.Mediware.CAS.Domain.InsuranceBLL().GetResubmissionCount(strUserId)
                    ' strUserId is reused. From here on it holds the count returned for this row,
                    ' not the key.
                    strUserId = dt1.Rows(0)(0).ToString

                    ' The string is compared with numeric cases. For example, "3" gives "Third",
                    ' "0" gives an empty label, and "12" falls to "More than 8".
                    Select Case strUserId
                        Case 0
                            _dt.Rows(i)("Resub_Count") = ""
                        Case 1
                            _dt.Rows(i)("Resub_Count") = "First"
                        Case 2
                            _dt.Rows(i)("Resub_Count") = "Second"
                        Case 3
                            _dt.Rows(i)("Resub_Count") = "Third"
                        Case 4
                            _dt.Rows(i)("Resub_Count") = "Fourth"
                        Case 5
                            _dt.Rows(i)("Resub_Count") = "Fifth"
                        Case 6
                            _dt.Rows(i)("Resub_Count") = "Sixth"
                        Case 7
                            _dt.Rows(i)("Resub_Count") = "Seventh"
                        Case 8
                            _dt.Rows(i)("Resub_Count") = "Eighth"
                        Case Else
                            _dt.Rows(i)("Resub_Count") = "More than 8"
                    End Select

                Next i
                ' Binding raises grdBatch_RowDataBound once per data row, which reformats the
                ' amount cells.
                grdBatch.DataSource = _dt
                grdBatch.DataBind()

                ' The label always uses two decimals, regardless of hdndecimal. For example,
                ' credit amounts 1000 and 234.5 show as 1234.50.
                lbl_totalamt.Text = Format(_dt.Compute("Sum(CREDITAMOUNT)", ""), "#0.00")
            End If
        Catch ex As Exception

            Dim objgenfun As New GenFunction

            objgenfun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Function
    ''' <summary>
    ''' Registers a script block to run in the page. The flag wraps the script in a jQuery
    ''' document-ready handler. The script tags themselves are always added by the final True
    ''' argument.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ' The key is the current second plus the next Rnd value, a Single in [0,1). Scripts
        ' registered in the same request therefore get distinct keys; a repeated key and type
        ' would be registered only once.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub
    ''' <summary>
    ''' Saves the acknowledgement for the batch in the query string. An acknowledgement date is
    ''' required, and the status is set to "A". On success, the client script shows a message,
    ''' closes the dialog and clicks the parent page's Search button to refresh the list. If
    ''' UpdateBatchDetails returns False, the user is shown nothing.
    ''' </summary>
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try

            Dim _insBatch As New InsuranceClaimBatchDto()
            Dim BillGenfun As New GenFunction

            If txtDate.Text <> "" Then
                _insBatch.BatchNo = Request("BatchNo")
                _insBatch.DespStatus = "A"
                ' The date text is read day first, then month. A False result stops the save with
                ' a warning, and nothing is updated.
                If Not BillGenfun.ConvertToDate(txtDate.Text, _insBatch.AckDate, "dd/MM/yyyy") Then
                    RunScript("Showerror('Warning','Enter Valid Date')")
                    txtDate.Focus()
                    Exit Sub
                End If
                _insBatch.AckRemarks = txtRemarks.Text
                _insBatch.AckUserCode = Session("UserCode")

                If _insBll.UpdateBatchDetails(_insBatch, "Ack") Then

                    RunScript("ShowSuccess();$('#btnDialogClose').click(); window.parent.$('.Search').click();")
                End If

            Else
                RunScript("Showerror('Warning','Select Date')")
                txtDate.Focus()
            End If


        Catch ex As Exception

            Dim objgenfun As New GenFunction

            objgenfun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            ' Apostrophes are removed so the message can sit inside the single-quoted JavaScript
            ' string.
            RunScript("ShowError('Error','" & ex.Message.Replace("'", "") & "');")
        End Try

    End Sub
    ''' <summary>
    ''' Emails the batch's pending claims as an HTML table. Each hospital record from HospitalBLL
    ''' fills the mail template and sends to one kind of recipient. The TPA is used if its field is
    ''' set, otherwise the insurer, otherwise the corporate customer. The final message depends on
    ''' the count of rows that had EMAILREQ set to "N" and on whether any Send returned.
    ''' </summary>
    Protected Sub btnMail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMail.Click
        Try
            Dim strCreditTotal As String
            Dim count As Integer = 0
            Dim mailSent As Boolean = False
            Dim grid As New DataTable
            Dim sb As New StringBuilder
            Dim currentTime As DateTime = System.DateTime.Now
            ' The heading row is closed as its own table at the end of this block. The data rows
            ' go into a second table appended later.
            sb.AppendLine("<table class='TableData' cellspacing='0' cellpadding='4' style='width:100%;'>")
            sb.AppendLine("<tr  style='vertical-align: middle;height:40px'>")
            sb.AppendLine("<td height='30'  style='width:5%;color:#000;background-color:#DDDDDD;height:25px;margin-bottom:5px;'>")
            sb.AppendLine("<strong style='float:left'>")
            sb.AppendLine("Sl#</strong></td>")
            sb.AppendLine("<td height='30'  style='width:12%;color:#000;background-color:#DDDDDD;height:25px;margin-bottom:5px;'>")
            sb.AppendLine("<strong style='float:left'>")
            sb.AppendLine("I.P.No/<br>Hospital No</strong></td>")
            sb.AppendLine("<td height='25'  style='color:#000;background-color:#DDDDDD;height:25px;margin-bottom:5px;'>")
            sb.AppendLine("<strong style='float:left'>")
            sb.AppendLine("Patient Name </strong></td>")
            sb.AppendLine("<td height='25'  style='width:15%;color:#000;background-color:#DDDDDD;height:25px;margin-bottom:5px;'>")
            sb.AppendLine("<strong style='float:left'>")
            sb.AppendLine("UHID/CCN of<br>Insurance Co</strong></td>")
            sb.AppendLine("<td height='25'  style='width:15%;color:#000;background-color:#DDDDDD;height:25px;margin-bottom:5px;'>")
            sb.AppendLine("<strong style='float:left'>")
            sb.AppendLine("Customer</strong></td>")
            sb.AppendLine("<td style='width:8%;text-align:left;color:#000;background-color:#DDDDDD;height:25px;margin-bottom:5px;'><strong >")
            sb.AppendLine("Bill No</strong></td>")
            sb.AppendLine("<td style='width:8%;text-align:left;color:#000;background-color:#DDDDDD;height:25px;margin-bottom:5px;'><strong >")
            sb.AppendLine("Bill Date</strong></td>")
            sb.AppendLine("<td style='width:12%;text-align:right;color:#000;background-color:#DDDDDD;height:25px;margin-bottom:5px;'><strong >")
            ' Under these headings, Bill Amount is filled from NETAMOUNT, Patient Paid from
            ' RPN_PTPAYABLE and Net Amount from CREDITAMOUNT.
            sb.AppendLine("Bill Amount</strong></td>")
            sb.AppendLine("<td style='width:12%;text-align:right;color:#000;background-color:#DDDDDD;height:25px;margin-bottom:5px;'><strong >")
            sb.AppendLine("Patient Paid</strong></td>")
            sb.AppendLine("<td style='width:12%;text-align:right;color:#000;background-color:#DDDDDD;height:25px;margin-bottom:5px;'><strong >")
            sb.AppendLine("Net Amount</strong></td>")
            sb.AppendLine("</tr>")
            sb.AppendLine("</table>")
            ' Unlike FillGrid, this chooses the query by the customer text filled in Page_Load and
            ' uses the hdn_customer code, not the custcode query value.
            If txtCustomer.Value.Trim() <> "" Then
                grid = _insBll.GetCust_PendingClaims(Session("HoCode"), hdn_customer.Value, Nothing, Nothing, "", "", "", True, True, True, True, "BP", "", Request("BatchNo"), "")
            Else
                grid = _insBll.GetPendingClaims(Session("HoCode"), "", "", Nothing, Nothing, "", "", "", True, True, True, True, "BP", "", Request("BatchNo"), "", "")
            End If
            strCreditTotal = grid.Compute("Sum(NETAMOUNT)", "").ToString
            ' With no rows, nothing is built or sent. The count stays 0 and mailSent stays False,
            ' so the user sees "Mail not sent".
            If grid.Rows.Count > 0 And Not IsNothing(grid) Then
                Dim patPaidTot As Integer = 0
                Dim NetAmtTot As Integer = 0
                Dim rwNo As Integer
                Dim dtdetails As New DataTable
                Dim strPhilips As String = ""
                Dim TotalNetAmount As Double = 0
                Dim TotalPatientPaidAmount As Double = 0
                Dim GenFn As New GenFunction
                Dim billDate As Date
                sb.AppendLine("<table class='TableData' style='width:100%;'>")
                For rwNo = 0 To grid.Rows.Count - 1
                    sb.AppendLine("<tr>")


                    sb.AppendLine("<td class='TableData' style='width:5%;text-align:left'>" & rwNo + 1 & "</td>")
                    ' An IP number, when present, is shown above the hospital number as
                    ' IPNO/<br>PTNO. Otherwise only PTNO is shown.
                    If grid.Rows(rwNo)("IPNO").ToString.Trim.Length > 0 Then
                        sb.AppendLine("<td class='TableData'style='width:12%;white-space:normal;' >" & grid.Rows(rwNo)("IPNO").ToString & "/<br>" & grid.Rows(rwNo)("PTNO").ToString & "</td>")
                    Else
                        sb.AppendLine("<td class='TableData'style='width:12%;white-space:normal;' >" & grid.Rows(rwNo)("PTNO").ToString & "</td>")
                    End If
                    ' ProperCase capitalises each word, so ABC DEF becomes Abc Def.
                    sb.AppendLine("<td class='TableData'style='white-space:normal;' >" & StrConv(grid.Rows(rwNo)("PATIENTNAME").ToString, VbStrConv.ProperCase) & "</td>")
                    sb.AppendLine("<td class='TableData'style='width:15%;white-space:normal;' >" & grid.Rows(rwNo)("POCODE").ToString & "</td>")
                    sb.AppendLine("<td class='TableData'style='width:8%;white-space:normal;' >" & grid.Rows(rwNo)("Customer").ToString & "</td>")
                    sb.AppendLine("<td class='TableData'style='width:8%;white-space:normal;' >" & grid.Rows(rwNo)("OPNO").ToString & "</td>")
                    ' The stored bill date is parsed day first and written back in the same
                    ' day/month/year pattern.
                    GenFn.ConvertToDate(grid.Rows(rwNo)("OPDATE"), billDate, "dd/MM/yyyy")
                    sb.AppendLine("<td class='TableData'style='width:8%;white-space:normal;' >" & GenFn.GetDateString(billDate, "dd/MM/yyyy") & "</td>")
                    ' Val reads the leading number and gives 0 for empty or non-numeric text. For
                    ' example, "1500" becomes 1500.00 and "" becomes 0.00.
                    sb.AppendLine("<td class='TableData'style='text-align:right;width:12%;white-space:normal;' >" & Format(Val(grid.Rows(rwNo)("NETAMOUNT").ToString), "#0.00") & "</td>")
                    sb.AppendLine("<td class='TableData'style='text-align:right;width:12%;white-space:normal;' >" & Format(Val(grid.Rows(rwNo)("RPN_PTPAYABLE").ToString), "#0.00") & "</td>")
                    sb.AppendLine("<td class='TableData'style='text-align:right;width:12%;white-space:normal;' >" & Format(Val(grid.Rows(rwNo)("CREDITAMOUNT").ToString), "#0.00") & "</td>")
                    sb.AppendLine("</tr>")

                Next
                sb.AppendLine("</tr>")
                sb.AppendLine("</table>")
                ' The HTML is put in a Literal so it can be rendered to a string for the
                ' [Content1] placeholder.
                Dim ltr As New Literal
                ltr.Text = sb.ToString
                Dim crt As New Criteria
                crt.GetCriteria()
                Dim dtl As List(Of HospitalDto) = New List(Of HospitalDto)
                Dim hosBll As New HospitalBLL
                ' Each returned hospital record gives one pass of template filling and sending. An
                ' empty list sends nothing.
                dtl = hosBll.Retrieve(crt)
                ' With As New, each variable gets its own MailMessage. msg is used for the insurer
                ' and corporate branches, msg1 for the TPA branch.
                Dim msg, msg1 As New MailMessage()

                For Each obj As HospitalDto In dtl
                    ' Missing settings fall back to defaults. An empty server name becomes
                    ' smtp.gmail.com. An empty sender takes the sender and password from
                    ' appSettings and turns SSL on.
                    If obj.mailserverip = "" Then
                        obj.mailserverip = "smtp.gmail.com"
                    End If
                    If obj.flashmail = "" Then
                        obj.flashmail = ConfigurationManager.AppSettings("FlashMail")
                        obj.mailidpwd = ConfigurationManager.AppSettings("MailIdPwd")
                        obj.sslenable = 1
                    End If

                    ' The template is read again for each hospital record. Two copies are kept:
                    ' strPrint for the insurer and corporate mails, strPrint1 for TPA mails.
                    Dim file As String = Server.MapPath("~/Insurance/html/InsuranceMailPattern.htm")
                    Dim fileinfo As New FileInfo(file)
                    Dim reader As StreamReader = fileinfo.OpenText()
                    Dim strPrint As String = ""
                    Dim strPrint1 As String = ""
                    ' HtmlDecode turns encoded entities in the template into real markup before
                    ' the placeholders are replaced.
                    strPrint = Server.HtmlDecode(reader.ReadToEnd())
                    strPrint1 = strPrint
                    reader.Close()
                    msg.Subject = " IPD Credit Bills For Payment. "
                    msg1.Subject = " IPD Credit Bills For Payment. "
                    Dim stringWriter As New StringBuilder()
                    Dim writer As New StringWriter(stringWriter)
                    Dim htmlWriter As New HtmlTextWriter(writer)
                    ltr.RenderControl(htmlWriter)
                    Dim body As String = stringWriter.ToString()
                    msg.IsBodyHtml = True
                    msg1.IsBodyHtml = True
                    ' Each copy gets the same fields: the hospital name and address, today's date
                    ' in dd/MMM/yyyy, the batch number, the claims table and an invariant-culture
                    ' print time. [Address] is left for each recipient.
                    strPrint = Replace(strPrint, "[Head]", msg.Subject)
                    strPrint = Replace(strPrint, "[INSURANCE]", obj.HospitalName)
                    strPrint = Replace(strPrint, "[INSURANCEADDRESS]", obj.HospitalAddress1 & ", " & obj.HospitalAddress2 & obj.HospitalAddress3 & ", " & obj.HospitalAddress4)
                    strPrint = Replace(strPrint, "[Date]", (System.DateTime.Today.Date.ToString("dd/MMM/yyyy")))
                    strPrint = Replace(strPrint, "[ClaimNo]", txtBatchNo.Value)
                    strPrint = strPrint.Replace("[Content1]", body)
                    strPrint = strPrint.Replace("[PrintDate]", System.DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture))
                    strPrint1 = Replace(strPrint1, "[Head]", msg.Subject)
                    strPrint1 = Replace(strPrint1, "[INSURANCE]", obj.HospitalName)
                    strPrint1 = Replace(strPrint1, "[INSURANCEADDRESS]", obj.HospitalAddress1 & ", " & obj.HospitalAddress2 & obj.HospitalAddress3 & ", " & obj.HospitalAddress4)
                    strPrint1 = Replace(strPrint1, "[Date]", (System.DateTime.Today.Date.ToString("dd/MMM/yyyy")))
                    strPrint1 = Replace(strPrint1, "[ClaimNo]", txtBatchNo.Value)
                    strPrint1 = strPrint1.Replace("[Content1]", body)
                    strPrint1 = strPrint1.Replace("[PrintDate]", System.DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture))



                    Dim Custtable As New DataTable
                    ' Only one branch runs per hospital record. A non-empty TPA name takes
                    ' priority over the insurer, and the insurer over the corporate customer.
                    If txtTPA.Value.Trim() <> "" Then

                        Custtable = _insBll.GetInsurance(txtTPA.Value.Trim())
                        If Custtable.Rows.Count > 0 Then
                            For j As Integer = 0 To Custtable.Rows.Count - 1 Step 1
                                ' Only rows of type "T" are mailed here. Other rows just dispose
                                ' the current msg1.
                                If Custtable.Rows(j)("TYPE").ToString = "T" Then
                                    Dim TpaCusAdrs As String = Custtable.Rows(j)("NAME").ToString & "<br/>" & Custtable.Rows(j)("ADD1").ToString
                                    If Custtable.Rows(j)("ADD2").ToString <> "" Then
                                        TpaCusAdrs = TpaCusAdrs & "<br/>" & Custtable.Rows(j)("ADD2").ToString
                                    End If
                                    If Custtable.Rows(j)("PHNO").ToString <> "" Then
                                        TpaCusAdrs = TpaCusAdrs & "<br/>" & Custtable.Rows(j)("PHNO").ToString
                                    End If
                                    ' A fresh message per recipient, copying the subject, so
                                    ' disposing an earlier message does not affect this one.
                                    msg1 = New MailMessage With {.Subject = msg1.Subject, .IsBodyHtml = True}
                                    msg1.Body = Replace(strPrint1, "[Address]", TpaCusAdrs)
                                    msg1.From = New MailAddress(obj.flashmail)
                                    msg1.[To].Add(Custtable.Rows(j)("EMAILID").ToString)
                                    ' A row with EMAILREQ "N" adds one to count and leaves the
                                    ' recipient loop. Any other value resets count to 0 before
                                    ' sending. For example, rows (T with Y, T with N) send one
                                    ' mail and then end with count 1.
                                    If Custtable.Rows(j)("EMAILREQ").ToString = "N" Then
                                        msg1.Dispose()
                                        count += 1
                                        Exit For
                                    Else
                                        count = 0
                                    End If

                                    Dim imageurlHos As String = Server.MapPath("~/img/HospitalLogo.png")
                                    ' The ContentId lets the HTML body refer to the logo as
                                    ' cid:HospitalLogo.png.
                                    Dim attachhosImg As New Net.Mail.Attachment(imageurlHos)
                                    attachhosImg.ContentId = "HospitalLogo.png"
                                    msg1.Attachments.Add(attachhosImg)
                                    ' Credentials are set only when a password exists. SSL is on
                                    ' when the setting trims to "1". The port comes from the
                                    ' hospital record.
                                    Dim smtp As New SmtpClient(obj.mailserverip)
                                    If obj.mailidpwd <> "" Then
                                        Dim smtpUserInfo As New System.Net.NetworkCredential(obj.flashmail, obj.mailidpwd)
                                        smtp.Credentials = smtpUserInfo
                                    End If
                                    If obj.sslenable.Trim() = 1 Then
                                        smtp.EnableSsl = True
                                    Else
                                        smtp.EnableSsl = False
                                    End If
                                    smtp.Port = obj.smtpport
                                    smtp.Send(msg1)
                                    ' mailSent is set only after Send returns. A Send failure
                                    ' jumps to the Catch block, and any remaining recipients are
                                    ' skipped.
                                    mailSent = True
                                    msg1.Dispose()
                                    smtp.Dispose()
                                Else
                                    msg1.Dispose()
                                End If
                            Next

                        End If
                    ElseIf txtInsurance.Value.Trim() <> "" Then
                        Custtable = _insBll.GetInsurance(txtInsurance.Value.Trim())
                        If Custtable.Rows.Count > 0 Then
                            For j As Integer = 0 To Custtable.Rows.Count - 1 Step 1
                                ' Only rows of type "I" are mailed. An empty or null EMAILID
                                ' throws, which stops the whole handler with that error text.
                                If Custtable.Rows(j)("TYPE").ToString = "I" Then
                                    Dim InsCusAdrs As String = Custtable.Rows(j)("NAME").ToString & "<br/>" & Custtable.Rows(j)("ADD1").ToString
                                    If Custtable.Rows(j)("ADD2").ToString <> "" Then
                                        InsCusAdrs = InsCusAdrs & "<br/>" & Custtable.Rows(j)("ADD2").ToString
                                    End If
                                    If Custtable.Rows(j)("PHNO").ToString <> "" Then
                                        InsCusAdrs = InsCusAdrs & "<br/>" & Custtable.Rows(j)("PHNO").ToString
                                    End If
                                    msg = New MailMessage With {.Subject = msg.Subject, .IsBodyHtml = True}
                                    msg.Body = Replace(strPrint, "[Address]", InsCusAdrs)
                                    msg.From = New MailAddress(obj.flashmail)
                                    If IsDBNull(Custtable.Rows(j)("EMAILID")) Or Custtable.Rows(j)("EMAILID").ToString = "" Then
                                        Throw New Exception("Receipients Email Address cannot be empty")
                                    Else
                                        msg.[To].Add(Custtable.Rows(j)("EMAILID").ToString)
                                    End If
                                    ' In this branch, "N" adds to count but the loop goes on, and
                                    ' a successful send does not reset count.
                                    If Custtable.Rows(j)("EMAILREQ").ToString = "N" Then
                                        count += 1
                                        msg.Dispose()
                                    Else
                                        Dim imageurlHos As String = Server.MapPath("~/img/HospitalLogo.png")
                                        Dim attachhosImg As New Net.Mail.Attachment(imageurlHos)
                                        attachhosImg.ContentId = "HospitalLogo.png"
                                        msg.Attachments.Add(attachhosImg)
                                        Dim smtp As New SmtpClient(obj.mailserverip)
                                        If obj.mailidpwd <> "" Then
                                            Dim smtpUserInfo As New System.Net.NetworkCredential(obj.flashmail, obj.mailidpwd)
                                            smtp.Credentials = smtpUserInfo
                                        End If
                                        If obj.sslenable.Trim() = 1 Then
                                            smtp.EnableSsl = True
                                        Else
                                            smtp.EnableSsl = False
                                        End If
                                        smtp.Port = obj.smtpport
                                        smtp.Send(msg)
                                        mailSent = True
                                        msg.Dispose()
                                        smtp.Dispose()
                                    End If
                                Else
                                    msg.Dispose()
                                End If
                            Next
                        End If
                    ElseIf txtCustomer.Value.Trim() <> "" Then
                        ' Corporate contacts come from the customer code saved in Page_Load and
                        ' the session's HoCode, and only rows of type "C" are used.
                        Custtable = _insBll.Getcorperate_Customer(hdn_customer.Value.Trim(), Session("HoCode"), "N")
                        If Custtable.Rows.Count > 0 Then
                            For j As Integer = 0 To Custtable.Rows.Count - 1 Step 1
                                If Custtable.Rows(j)("TYPE").ToString = "C" Then
                                    Dim CorprateCusAdrs As String = Custtable.Rows(j)("CUC_NAME").ToString & "<br/>" & Custtable.Rows(j)("CUC_ADD1").ToString
                                    If Custtable.Rows(j)("CUC_ADD2").ToString <> "" Then
                                        CorprateCusAdrs = CorprateCusAdrs & "<br/>" & Custtable.Rows(j)("CUC_ADD2").ToString
                                    End If
                                    If Custtable.Rows(j)("CUC_PHONE").ToString <> "" Then
                                        CorprateCusAdrs = CorprateCusAdrs & "<br/>" & Custtable.Rows(j)("CUC_PHONE").ToString
                                    End If
                                    ' The replaced text is stored back into strPrint, so the
                                    ' [Address] placeholder is gone for any later row or hospital
                                    ' record.
                                    strPrint = Replace(strPrint, "[Address]", CorprateCusAdrs)
                                    msg.Body = strPrint
                                    msg.From = New MailAddress(obj.flashmail)
                                    ' An empty email skips sending without changing count or
                                    ' mailSent.
                                    If Custtable.Rows(j)("CUC_EMAIL").ToString = "" Then
                                        msg.Dispose()
                                    Else
                                        msg.[To].Add(Custtable.Rows(j)("CUC_EMAIL").ToString)
                                        Dim imageurlHos As String = Server.MapPath("~/img/HospitalLogo.png")

                                        Dim attachhosImg As New Net.Mail.Attachment(imageurlHos)
                                        attachhosImg.ContentId = "HospitalLogo.png"
                                        msg.Attachments.Add(attachhosImg)
                                        Dim smtp As New SmtpClient(obj.mailserverip)
                                        If obj.mailidpwd <> "" Then
                                            Dim smtpUserInfo As New System.Net.NetworkCredential(obj.flashmail, obj.mailidpwd)
                                            smtp.Credentials = smtpUserInfo
                                        End If
                                        If obj.sslenable.Trim() = 1 Then
                                            smtp.EnableSsl = True
                                        Else
                                            smtp.EnableSsl = False
                                        End If
                                        smtp.Port = obj.smtpport
                                        smtp.Send(msg)
                                        mailSent = True
                                        msg.Dispose()
                                        smtp.Dispose()
                                    End If
                                Else
                                    msg.Dispose()
                                End If
                            Next

                        End If

                    End If


                Next

            End If
            ' A non-zero count takes priority over the sent flag. All three outcomes are shown
            ' through ShowError with the Warning title.
            If count <> 0 Then
                RunScript("ShowError('Warning','Mail sending paramater is not set.')")
            ElseIf Not mailSent Then
                RunScript("ShowError('Warning','Mail not sent')")
            Else
                RunScript("ShowError('Warning','Mail Sent')")
            End If

        Catch ex As Exception
            ' This handler only shows the message, with apostrophes removed for the JavaScript
            ' string. It does not write to the log file.
            Dim mess As String = ex.Message
            mess = mess.Replace("'", "")
            RunScript("ShowError('Error','" & mess & "');")
        End Try

    End Sub
    ''' <summary>
    ''' Reformats three amount cells in each data row with the hdndecimal pattern set on first load.
    ''' Header and footer rows are left alone.
    ''' </summary>
    Protected Sub grdBatch_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles grdBatch.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then


            ' Cell positions follow the grid's column layout in markup. Val gives 0 for
            ' non-numeric text, so an empty cell is shown as zero in the configured format.
            e.Row.Cells(12).Text = Format(Val(e.Row.Cells(12).Text), hdndecimal.Value)

            e.Row.Cells(13).Text = Format(Val(e.Row.Cells(13).Text), hdndecimal.Value)

            e.Row.Cells(14).Text = Format(Val(e.Row.Cells(14).Text), hdndecimal.Value)

        End If
    End Sub

End Class
