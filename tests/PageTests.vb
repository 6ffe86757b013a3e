Imports System.IO
Imports System.Text

' A test for each thing the page does, through the running site, as a browser uses it.
Public Class PageTests

    ''' <summary>
    ''' Builds form values from alternating name and value arguments, so Values("a", "1", "b", "2")
    ''' gives a = 1 and b = 2. A repeated name keeps its last value, and a value may be Nothing, as
    ''' the later Chkpharmacy calls pass.
    ''' </summary>
    Private Shared Function Values(ByVal ParamArray pairs() As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            result(pairs(i)) = pairs(i + 1)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Reads back each stored remittance as one row with its lines summed, in remittance-number
    ''' order: file name, file id, sender id, net, paid, rejected. Lines of 150/100 and 50/50 read
    ''' "RA-1.xml RA-1 INS001 200.000 150.000 50.000" once joined with spaces. The inner join leaves
    ''' out a remittance with no lines.
    ''' </summary>
    Private Shared Function Stored() As DataTable
        Return Fixture.Sql("SELECT r.filename, r.file_id, r.sender_id, SUM(l.net) AS net, SUM(l.paid) AS paid, SUM(l.rej) AS rej FROM remittance r JOIN remittance_line l USING (rem_no) GROUP BY r.rem_no ORDER BY r.rem_no")
    End Function

    ''' <summary>
    ''' Without a session the page redirects to sign-in, with its own address as ReturnUrl. After
    ''' signing in, Direct Download is the checked mode, the hospital's decimal count is in a hidden
    ''' field and the upload panel is hidden. Styles are compared with spaces removed, so "display:
    ''' none;" and "display:none;" both match.
    ''' </summary>
    Public Sub OpenSendsToSignInThenOpensWithDirectDownload()
        Dim browser As New Browser()
        browser.Send(Browser.PageUrl)
        Check(browser.Location.StartsWith("/Login.aspx?ReturnUrl="), "no session goes to sign-in: " & browser.Location)
        browser.SignIn()
        Check(browser.Form.Contains("id=""rdbdirect"" type=""radio"" name=""remit"" value=""rdbdirect"" checked=""checked"""), "Direct Download is selected")
        Same("2", browser.Fields()("hdnHocDecimal"), "the hospital's decimals are loaded")
        Same("display:none;", browser.Style("divUpload").Replace(" ", ""), "the upload panel is hidden")

        ' A postback after the session has ended answers the redirect to sign-in and none of the page (each time: Mono's fault comes and goes).
        For i As Integer = 1 To 6
            ' A browser that has not signed in, given the signed-in page's form, so its postback
            ' carries the page's fields without a sign-in.
            Dim expired As New Browser() With {.Form = browser.Form}
            expired.PostBack("CmdProcess")
            Check(expired.Location.StartsWith("/Login.aspx?ReturnUrl=") AndAlso Not expired.Body.Contains("__VIEWSTATE"), "an ended session answers only the redirect")
        Next
    End Sub

    ''' <summary>
    ''' Three advices sit in two mailboxes. The default search lists only the hospital mailbox, and
    ''' ticking Chkpharmacy lists only the pharmacy one. Each expected row is the grid's cells
    ''' joined by "|", ending in an empty cell.
    ''' </summary>
    Public Sub DirectSearchListsEachMailboxAndShowsExchangeErrors()
        PutInMailbox("hospital", "RA-1.xml", SampleAdvice("INS001", "10/12/2026 10:30"))
        PutInMailbox("hospital", "RA-2.xml", SampleAdvice("INS002", "11/12/2026 09:00"))
        PutInMailbox("pharmacy", "PH-1.xml", SampleAdvice("INS001", "12/12/2026 08:00"))
        Dim browser As New Browser()
        browser.SignIn()
        browser.PostBack("Searchbtn")
        Same("1|RA-1|RA-1.xml|INS001|MF1000|10/12/2026 10:30|1|False|,2|RA-2|RA-2.xml|INS002|MF1000|11/12/2026 09:00|1|False|", String.Join(",", browser.Rows("grdList")), "the DHA login's files")
        browser.PostBack("Searchbtn", Values("Chkpharmacy", "on"))
        Same("1|PH-1|PH-1.xml|INS001|MF1000|12/12/2026 08:00|1|False|", String.Join(",", browser.Rows("grdList")), "the pharmacy login's files")

        ' Once the stored password is wrong, a browser signing in afterwards gets the login error
        ' as the page message instead of a list.
        Fixture.Sql("UPDATE eclaim_settings SET paramvalue = 'wrong' WHERE paramid = 'DHALOGINPASSWORD'")
        Dim other As New Browser()
        other.SignIn()
        other.PostBack("Searchbtn")
        Same("Login failed: wrong password for hospital", String.Join(",", other.Messages()), "the exchange's error")
    End Sub

    ''' <summary>
    ''' Two ticked rows are saved in one postback, and each gives its own success message. The
    ''' second advice has one claim of net 80 with nothing paid, so its stored totals are 80, 0 and
    ''' 80 rejected.
    ''' </summary>
    Public Sub DirectDownloadStoresTickedFilesAndMarksThemDownloaded()
        PutInMailbox("hospital", "RA-1.xml", SampleAdvice("INS001", "10/12/2026 10:30"))
        PutInMailbox("hospital", "RA-2.xml", Advice("INS002", "11/12/2026 09:00", {Claim("CLM-2", "PAY-2", "A1", "80", "0", "CODE-010")}))
        Dim browser As New Browser()
        browser.SignIn()
        browser.PostBack("Searchbtn")
        ' grdList$ctl01 and grdList$ctl02 are the tick boxes of the first and second rows the
        ' search listed.
        browser.PostBack("btSave", Values("grdList$ctl01$chkSelect", "on", "grdList$ctl02$chkSelect", "on"))
        Same("Data updated successfully.,Data updated successfully.", String.Join(",", browser.Messages()), "both are stored")
        Dim table As DataTable = Stored()
        Same("RA-1.xml RA-1 INS001 200.000 150.000 50.000", String.Join(" ", table.Rows(0).ItemArray), "the first remittance")
        Same("RA-2.xml RA-2 INS002 80.000 0.000 80.000", String.Join(" ", table.Rows(1).ItemArray), "the second remittance")
        Same(SampleAdvice("INS001", "10/12/2026 10:30"), File.ReadAllText(Path.Combine(RAFiles, "RA-1.xml")), "copied to RAFiles")
        Check(File.Exists(Path.Combine(RAFiles, "RA-2.xml")), "both copied")
        ' A fresh search lists none of the saved files, so saving also marks them downloaded.
        browser.PostBack("Searchbtn")
        Same(0, browser.Rows("grdList").Count, "downloaded files are no longer listed")
    End Sub

    ''' <summary>
    ''' A pharmacy file saved with Chkpharmacy ticked goes to PharmacyRAFiles and stops being
    ''' listed. A hospital-mailbox file whose advice names another receiver is refused with a
    ''' message. It stores nothing and stays in the mailbox.
    ''' </summary>
    Public Sub DirectDownloadOfPharmacyFilesAndOfAnotherHospitalsFile()
        PutInMailbox("pharmacy", "PH-1.xml", SampleAdvice("INS001", "12/12/2026 08:00"))
        PutInMailbox("hospital", "RA-9.xml", SampleAdvice("INS001", "12/12/2026 08:00", "OTHER-HOSPITAL"))
        Dim browser As New Browser()
        browser.SignIn()
        browser.PostBack("Searchbtn", Values("Chkpharmacy", "on"))
        browser.PostBack("btSave", Values("grdList$ctl01$chkSelect", "on"))
        Check(File.Exists(Path.Combine(PharmacyRAFiles, "PH-1.xml")), "copied to PharmacyRAFiles")
        browser.PostBack("Searchbtn", Values("Chkpharmacy", "on"))
        Same(0, browser.Rows("grdList").Count, "the pharmacy file is marked downloaded")

        ' Nothing for Chkpharmacy leaves Pharmacy RA unticked, so both the search and the save
        ' work on the hospital mailbox.
        browser.PostBack("Searchbtn", Values("Chkpharmacy", Nothing))
        browser.PostBack("btSave", Values("Chkpharmacy", Nothing, "grdList$ctl01$chkSelect", "on"))
        Same("Selected Xml does not belongs to the current hospital remittance. Please verify remittance advice reciverID", String.Join(",", browser.Messages()), "another hospital's file is refused")
        Same(1, Stored().Rows.Count, "only the pharmacy file is stored")
        Check(File.Exists(Path.Combine(Mailbox("hospital"), "RA-9.xml")), "the refused file stays new")
    End Sub

    ''' <summary>
    ''' A grid row's Download command stores that row alone, with the same message, totals and copy
    ''' as saving a ticked row.
    ''' </summary>
    Public Sub GridDownloadCommandStoresItsRow()
        PutInMailbox("hospital", "RA-1.xml", SampleAdvice("INS001", "10/12/2026 10:30"))
        Dim browser As New Browser()
        browser.SignIn()
        browser.PostBack("Searchbtn")
        browser.PostBack("grdList$ctl01$BtnDownload")
        Same("Data updated successfully.", String.Join(",", browser.Messages()), "stored")
        Same("RA-1.xml RA-1 INS001 200.000 150.000 50.000", String.Join(" ", Stored().Rows(0).ItemArray), "the remittance")
        Check(File.Exists(Path.Combine(RAFiles, "RA-1.xml")), "copied to RAFiles")
    End Sub

    ''' <summary>
    ''' An uploaded advice is stored, and its lines are listed in DgDetail followed by a Total row.
    ''' Here net is 150 + 50 = 200, paid is 100 + 50 = 150 and rejected is 50 + 0 = 50. A fully paid
    ''' line has empty denial code and description cells.
    ''' </summary>
    Public Sub ProcessRemittanceStoresAnUploadAndShowsItsLines()
        Dim browser As New Browser()
        browser.SignIn()
        browser.PostBack("rdbmanageprocess", Values("remit", "rdbmanageprocess"))
        ' The arguments are the button, no extra fields, then the file input's name, the file name
        ' and the file's bytes.
        browser.PostBack("CmdProcess", Nothing, "FileUpload", "upload.xml", Encoding.UTF8.GetBytes(SampleAdvice("INS001", "10/12/2026 10:30")))
        Same("Data updated successfully.", String.Join(",", browser.Messages()), "stored")
        Dim rows As List(Of String) = browser.Rows("DgDetail")
        Same("1|OP|B-101|01/11/2026|PAY-1|99213|MNEC-003|Service is not clinically indicated based on good clinical practice|150.00|100.00|50.00", rows(0), "the first line")
        Same("2|OP|B-101|01/11/2026|PAY-1|85025|||50.00|50.00|0.00", rows(1), "the second line")
        Same("|||||||Total|200.00|150.00|50.00", rows(2), "the Total row")
        Check(browser.Form.Contains(">upload.xml</span>") AndAlso browser.Form.Contains(">10/12/2026</span>"), "the remittance's file name and date")
    End Sub

    ''' <summary>
    ''' Four refusals are checked in turn: no file, text that is not well-formed XML, well-formed
    ''' XML that is not a remittance advice, and an advice for another receiver. None of them stores
    ''' anything. "Invalid  XML file." has two spaces and must match exactly.
    ''' </summary>
    Public Sub ProcessRemittanceRefusesWhatIsNotARemittance()
        Dim browser As New Browser()
        browser.SignIn()
        browser.PostBack("rdbmanageprocess", Values("remit", "rdbmanageprocess"))
        browser.PostBack("CmdProcess")
        Same("Please select XML file", String.Join(",", browser.Messages()), "no file chosen")
        browser.PostBack("CmdProcess", Nothing, "FileUpload", "broken.xml", Encoding.UTF8.GetBytes("<Remittance.Advice><Header>"))
        Same("Invalid Xml format. Please verify it.", String.Join(",", browser.Messages()), "not well-formed")
        browser.PostBack("CmdProcess", Nothing, "FileUpload", "claim.xml", Encoding.UTF8.GetBytes("<Claim.Submission><Header/></Claim.Submission>"))
        Same("Invalid  XML file.", String.Join(",", browser.Messages()), "not a remittance advice")
        browser.PostBack("CmdProcess", Nothing, "FileUpload", "other.xml", Encoding.UTF8.GetBytes(SampleAdvice("INS001", "10/12/2026 10:30", "OTHER")))
        Same("Selected Xml does not belongs to the current hospital remittance. Please verify remittance advice reciverID", String.Join(",", browser.Messages()), "another hospital's")
        Same(0, Stored().Rows.Count, "nothing stored")
    End Sub

    ' Signs in, stores the advices through Process Remittance and opens View.
    Private Shared Function Viewing(ByVal ParamArray advices() As String) As Browser
        Dim browser As New Browser()
        browser.SignIn()
        browser.PostBack("rdbmanageprocess", Values("remit", "rdbmanageprocess"))
        For i As Integer = 0 To advices.Length - 1
            ' On fresh data the n-th advice is uploaded as RA-n.xml and becomes remittance number
            ' n, which the searches by number and by file name rely on.
            browser.PostBack("CmdProcess", Nothing, "FileUpload", "RA-" & (i + 1) & ".xml", Encoding.UTF8.GetBytes(advices(i)))
        Next
        browser.PostBack("CmdView")
        Return browser
    End Function

    ''' <summary>
    ''' The fourth cell of each dgremi row is its file name, as in "1||TPA001|RA-2.xml|...", so this
    ''' gives the found files in listed order.
    ''' </summary>
    Private Shared Function Found(ByVal browser As Browser) As String
        Return String.Join(",", browser.Rows("dgremi").Select(Function(r) r.Split("|"c)(3)))
    End Function

    ''' <summary>
    ''' The date range starts after the first advice and ends on the third's day, so the second and
    ''' third are found and the end day counts. The number and file-name searches blank the date
    ''' fields so that only one filter is set.
    ''' </summary>
    Public Sub SearchStoredRemittancesByEachFilterAndItsChecks()
        Dim browser As Browser = Viewing(SampleAdvice("INS001", "01/12/2026 10:00"), SampleAdvice("TPA001", "05/12/2026 10:00"), SampleAdvice("INS002", "09/12/2026 10:00"))
        Same("display:block;", browser.Style("divView").Replace(" ", ""), "the search panel shows")
        browser.PostBack("btnSubSearch", Values("txtSubFrom", "02/12/2026", "txtSubTo", "09/12/2026"))
        Same("RA-2.xml,RA-3.xml", Found(browser), "by transaction dates")
        ' The last cell is expected to hold today's date, day first, so it is built from
        ' Date.Today.
        Same("1||TPA001|RA-2.xml|200.000|150.000|50.000|1|05/12/2026|" & Date.Today.ToString("dd/MM/yyyy"), browser.Rows("dgremi")(0), "a remittance's row")
        browser.PostBack("btnSubSearch", Values("txtSubFrom", "", "txtSubTo", "", "txtremid", "1"))
        Same("RA-1.xml", Found(browser), "by remittance number")
        browser.PostBack("btnSubSearch", Values("txtSubFrom", "", "txtSubTo", "", "txtremid", "", "txtFile", "RA-3"))
        Same("RA-3.xml", Found(browser), "by file name")

        ' Each entry gives a from date, a to date and the expected message. The entries cover a
        ' missing from date, a missing to date, a day that does not exist, a thirteenth month,
        ' reversed ends, and a valid range with no remittances.
        For Each search In {({"", "", "Please select from date."}), ({"01/12/2026", "", "Please select to date."}), ({"31/02/2026", "09/12/2026", "Invalid from date."}),
                            ({"01/12/2026", "9/13/2026", "Invalid to date"}), ({"09/12/2026", "01/12/2026", "From date cannot be greater than to date"}), ({"01/01/2025", "31/01/2025", "No data found"})}
            browser.PostBack("btnSubSearch", Values("txtSubFrom", search(0), "txtSubTo", search(1), "txtremid", "", "txtFile", ""))
            Same(search(2), String.Join(",", browser.Messages()), "search " & search(0) & " to " & search(1))
        Next
    End Sub

    Public Sub SearchByTpaOrInsuranceCompanyPickedByName()
        Dim browser As Browser = Viewing(SampleAdvice("INS001", "01/12/2026 10:00"), SampleAdvice("TPA001", "05/12/2026 10:00"), SampleAdvice("TPA002", "09/12/2026 10:00"))
        ' The look-up answers JSON label and value pairs and matches part of a name in either
        ' letter case. The search then uses the code posted in the hidden field beside the name.
        Same("[{""label"":""Nextcare TPA"",""value"":""T1""}]", browser.Send("/Insurance/PayerLookup.ashx?type=TPA&term=next"), "the TPA look-up")
        browser.PostBack("btnSubSearch", Values("txtTpa", "Nextcare TPA", "hidTPACode", "T1"))
        Same("RA-2.xml", Found(browser), "by TPA")
        ' The second option of rdolInclude switches the filter to insurance companies. The TPA
        ' name and code are posted empty so they no longer narrow the search.
        browser.PostBack("rdolInclude$1", Values("rdolInclude", "INSURANCE", "txtTpa", "", "hidTPACode", ""))
        Same("[{""label"":""Oman Insurance"",""value"":""I1""}]", browser.Send("/Insurance/PayerLookup.ashx?type=INSURANCE&term=OMAN"), "the insurance look-up")
        browser.PostBack("btnSubSearch", Values("txtInsurance", "Oman Insurance", "HidInsCode", "I1"))
        Same("RA-1.xml", Found(browser), "by insurance company")
    End Sub

    Public Sub OpenARemittanceThenCloseIt()
        ' The second advice has one claim of 80.5 with nothing paid and one of 20 fully paid. Its
        ' lines therefore show 80.50 and 0.00 rejected, and its Total row reads 100.50, 20.00 and
        ' 80.50.
        Dim browser As Browser = Viewing(SampleAdvice("INS001", "01/12/2026 10:00"), Advice("INS002", "05/12/2026 10:00", {Claim("CLM-2", "PAY-2", "A1", "80.5", "0", "CODE-010"), Claim("CLM-3", "PAY-3", "A2", "20", "20", "")}))
        browser.PostBack("btnSubSearch", Values("txtSubFrom", "01/12/2026", "txtSubTo", "31/12/2026"))
        browser.PostBack("dgremi$ctl02$lbBillno")
        Same("1|IP|B-102|02/11/2026|PAY-2|A1|CODE-010|Activity/diagnosis inconsistent with clinician specialty|80.50|0.00|80.50," &
             "2|PH|B-103|03/11/2026|PAY-3|A2|||20.00|20.00|0.00,|||||||Total|100.50|20.00|80.50", String.Join(",", browser.Rows("DgDetail")), "its lines and totals")
        Check(browser.Form.Contains("id=""lblRemittanceNo"">2</span>") AndAlso browser.Form.Contains("id=""lblClaimCount"">2</span>"), "its number and claim count")
        Same("display:block;", browser.Style("DgRemitaDetail").Replace(" ", ""), "the details show")
        ' Closing hides the details and answers a script that clicks the search button, so the
        ' list is refreshed in the browser.
        browser.PostBack("btnClose")
        Same("display:none;", browser.Style("DgRemitaDetail").Replace(" ", ""), "the details close")
        Check(browser.Body.Contains("$('#btnSubSearch').trigger('click');"), "the list is searched again")
    End Sub

    Public Sub ExportARemittanceToExcel()
        Dim browser As Browser = Viewing(SampleAdvice("INS001", "01/12/2026 10:00"))
        browser.PostBack("btnSubSearch", Values("txtSubFrom", "01/12/2026", "txtSubTo", "31/12/2026"))
        browser.PostBack("dgremi$ctl02$lbBillno")
        Dim sheet As String = browser.PostBack("btnExcel")
        Same("application/vnd.ms-excel", browser.ContentType, "a spreadsheet")
        For Each part In {"<b>City General Hospital</b><br />PO Box 100, Dubai<br />+971 4 000 0000", "Rem_no  : 1<", "File name  : RA-1.xml<",
                          "Transaction Date  : 01/12/2026<", "No.of Claims  : 1<", ">99213</td>", ">Total</span>", ">200.00</td>"}
            Check(sheet.Contains(part), "the sheet holds " & part)
        Next
        ' Each of several exports in a row must end exactly with the Printed User line, so nothing
        ' may follow the sheet in the answer.
        For i As Integer = 1 To 4
            Check(sheet.EndsWith("Printed User  : Administrator</span>"), "the sheet ends with its Printed User line")
            sheet = browser.PostBack("btnExcel")
        Next
    End Sub

    Public Sub ModeSwitchesAndClearButtons()
        PutInMailbox("hospital", "RA-1.xml", SampleAdvice("INS001", "10/12/2026 10:30"))
        Dim browser As New Browser()
        browser.SignIn()
        browser.PostBack("rdbmanageprocess", Values("remit", "rdbmanageprocess"))
        Same("display:block;", browser.Style("divUpload").Replace(" ", ""), "Process Remittance shows the upload")
        Same("display:none;", browser.Style("divtbledirect").Replace(" ", ""), "and hides the exchange search")
        Check(browser.Form.Contains("id=""CmdView"""), "View shows")
        browser.PostBack("rdbdirect", Values("remit", "rdbdirect"))
        Same("display:none;", browser.Style("divUpload").Replace(" ", ""), "Direct Download hides the upload")
        Check(Not browser.Form.Contains("id=""CmdView"""), "and View")
        browser.PostBack("Searchbtn")
        Same(1, browser.Rows("grdList").Count, "a file is listed")
        ' Clear is posted with Pharmacy RA ticked. Afterwards the list is empty and Chkpharmacy is
        ' missing from the form's fields, which is how an unticked box shows.
        browser.PostBack("btnclear", Values("Chkpharmacy", "on"))
        Same(0, browser.Rows("grdList").Count, "Clear empties the list")
        Check(Not browser.Fields().ContainsKey("Chkpharmacy"), "and unticks Pharmacy RA")

        browser.PostBack("rdbmanageprocess", Values("remit", "rdbmanageprocess"))
        browser.PostBack("CmdView")
        ' The search panel's Clear empties the number and file fields, even with values posted in
        ' them, and closes the panel.
        browser.PostBack("btnSubClose", Values("txtremid", "7", "txtFile", "RA"))
        Same("", browser.Fields()("txtremid") & browser.Fields()("txtFile"), "Clear empties the search fields")
        Same("display:none;", browser.Style("divView").Replace(" ", ""), "and closes the search panel")
    End Sub

End Class
