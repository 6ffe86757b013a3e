Imports System.Xml
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

' The rules that the page rests on, through the business classes and helpers.
Public Class RuleTests

    ''' <summary>
    ''' Stores an advice through the business class as one file by the admin user for hospital H01,
    ''' in single-hospital mode. It takes the sender id from the document and the date from the
    ''' first ten characters of TransactionDate. It returns Getrem_no's number and passes the load
    ''' message back through message.
    ''' </summary>
    Private Shared Function Store(ByVal xml As String, ByVal fileName As String, ByRef message As String) As Long
        Dim doc As New XmlDocument()
        doc.LoadXml(xml)
        Dim remit As New EClaimRemittanceBLL
        message = remit.LoadXMLfile(New EclaimRemitanceLoadxmlDto With {.XMLDoc = doc, .txtfilename = fileName, .SenderID = doc.SelectSingleNode("//SenderID").InnerText,
            .Trdate = CDate(doc.SelectSingleNode("//TransactionDate").InnerText.Substring(0, 10)), .RecordCount = 1, .UserID = "admin", .hosmulti = "N", .MHcode = "H01", .FileID = fileName}, "")
        Return remit.Getrem_no()
    End Function

    Public Sub StoredAmountsAndRejections()
        Dim message As String = ""
        ' Net 100.25 with 60 paid leaves 40.25 rejected. The second claim has two activities: 40
        ' fully paid, and 10 unpaid under a code with no description. The summed net is 100.25 +
        ' 40 + 10 = 150.25.
        Dim number As Long = Store(Advice("INS001", "2026-12-03 10:00", {Claim("CLM-1", "PAY-1", "A1", "100.25", "60", "PRCE-001"), Claim("CLM-2", "PAY-2", "A2", "40", "40", "", "A3", "10", "0", "NOPE")}), "a.xml", message)
        Same("", message, "stored")
        Dim lines As DataTable = (New EClaimRemittanceBLL).Getloadremitance(number)
        Same("1 OP B-101 01/11/2026 PAY-1 A1 PRCE-001 Payment is included in the allowance for another service 100.250 60.000 40.250 a.xml 03/12/2026 00:00:00 1",
             String.Join(" ", lines.Rows(0).ItemArray), "a partly paid line")
        ' Only the first eleven columns are compared for this line.
        Same("2 IP B-102 02/11/2026 PAY-2 A2   40.000 40.000 0.000", String.Join(" ", lines.Rows(1).ItemArray.Take(11)), "a paid line")
        Same("3 A3 NOPE  10.000 0.000 10.000", String.Join(" ", {lines.Rows(2)("Slno"), lines.Rows(2)("Cpt_Code"), lines.Rows(2)("DenialCode"), lines.Rows(2)("Denialdesc"), lines.Rows(2)("Netamount"), lines.Rows(2)("Copay"), lines.Rows(2)("Rej")}), "an unknown denial code")
        Same("150.250", lines.Compute("SUM(NETAMOUNT)", ""), "the Total row's sum")
    End Sub

    ''' <summary>
    ''' A second hospital owns the bill for CLM-9, so that claim has no bill in the current
    ''' hospital. The load then stores neither claim, and both tables stay empty.
    ''' </summary>
    Public Sub AClaimThatNamesNoBillOfTheHospitalStoresNothing()
        Fixture.Sql("INSERT INTO hospital VALUES ('H02', 'Other', '', '', 'MF2000', '', 2); INSERT INTO bill VALUES ('H02', 'CLM-9', 'OP', 'X-1', '2026-11-01')")
        Dim message As String = ""
        Store(Advice("INS001", "2026-12-03 10:00", {Claim("CLM-1", "PAY-1", "A1", "10", "10", ""), Claim("CLM-9", "PAY-9", "A9", "10", "10", "")}), "b.xml", message)
        Same("Claim CLM-9 has no bill in this hospital.", message, "the message")
        Same(0, Fixture.Sql("SELECT * FROM remittance").Rows.Count + Fixture.Sql("SELECT * FROM remittance_line").Rows.Count, "nothing is stored")
    End Sub

    Public Sub EachSearchFilterNarrowsTheList()
        For Each given In {({"INS001", "2026-12-01 10:00", "first.xml"}), ({"TPA001", "2026-12-05 23:30", "second.xml"}), ({"INS002", "2026-12-09 10:00", "third.xml"})}
            Store(SampleAdvice(given(0), given(1)), given(2), "")
        Next
        Dim remit As New EClaimRemittanceBLL
        ' A blank number, file or code and a Nothing date each set no filter.
        Dim search = Function(remId As String, file As String, fromDate As DateTime, toDate As DateTime, type As String, code As String) _
            String.Join(",", remit.GetRemitanceDetails(remId, file, fromDate, toDate, type, code, "", "", "").Rows.Cast(Of DataRow).Select(Function(r) r("FILENAME")))
        Same("first.xml,second.xml,third.xml", search("", "", Nothing, Nothing, "TPA", ""), "no filter")
        Same("second.xml", search("2", "", Nothing, Nothing, "TPA", ""), "remittance number")
        ' The file name matches on part of the name, in any letter case.
        Same("third.xml", search("", "HIRD", Nothing, Nothing, "TPA", ""), "file name")
        Same("second.xml,third.xml", search("", "", #12/5/2026#, #12/9/2026#, "TPA", ""), "transaction dates, both ends included")
        ' The to date covers its whole day: the second advice, at 23:30 on that day, is still
        ' found. An unset from date sets no lower bound.
        Same("first.xml,second.xml", search("", "", Nothing, #12/5/2026#, "TPA", ""), "an unset from date")
        Same("second.xml", search("", "", Nothing, Nothing, "TPA", "T1"), "TPA")
        ' A code is looked for only among payers of the type given, so an insurance code searched
        ' as TPA finds nothing.
        Same("", search("", "", Nothing, Nothing, "TPA", "I1"), "an insurance code is no TPA")
        Same("third.xml", search("", "", Nothing, Nothing, "INSURANCE", "I2"), "insurance company")
    End Sub

    Public Sub SettingsNamesThatMustMeet()
        Dim settings As DataTable = (New SettingsBLL).GetEClaimSettings()
        Dim eclaim As New EClaimBLL
        For Each name In {"DHALoginName", "DHALoginPassword"}
            ' GetParmval takes the mixed-case name and must find the row stored under the
            ' upper-case PARAMID.
            Same(settings.Select("PARAMID = '" & name.ToUpper() & "'")(0)("PARAMVALUE"), eclaim.GetParmval(name).Rows(0)("paramvalue"), name)
        Next
        Same("N", eclaim.GetMultihosp(), "one hospital")
        Fixture.Sql("INSERT INTO hospital VALUES ('H02', 'Other', 'Head', '1', 'MF2000', 'MF2000-OS', 3)")
        ' One added hospital row turns the multi-hospital flag from N to Y.
        Same("Y", eclaim.GetMultihosp(), "two hospitals")
        Same("MF2000", (New EClaimRemittanceBLL).Gethossenderid("Y", "H02").Rows(0)("HOC_senderid"), "the signed-in hospital's sender id")
    End Sub

    ''' <summary>
    ''' Datevalidnew returns an empty string for a day/month/four-digit-year date, with or without
    ''' leading zeros, that exists (29 February only in a leap year). It returns a message for
    ''' anything else.
    ''' </summary>
    Public Sub DatevalidnewAcceptsDayMonthYearOnly()
        Dim dates As New ClassDbFunctions
        For Each accepted In {"01/12/2026", "1/2/2026", "29/02/2024"}
            Same("", dates.Datevalidnew(accepted, ""), accepted)
        Next
        For Each refused In {"", "2026-12-01", "12/31/2026", "29/02/2026", "01/12/26", "abc"}
            Check(dates.Datevalidnew(refused, "") <> "", refused & " is refused")
        Next
    End Sub

End Class
