Imports System.Globalization
Imports System.Xml
Imports Cylaza.Mediware.CAS.Core
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Backs the remittance screen. An instance remembers the number of the last advice it stored,
    ''' so Getrem_no must be called on the same instance that ran LoadXMLfile.
    ''' </summary>
    Public Class EClaimRemittanceBLL

        ''' <summary>
        ''' Written only after LoadXMLfile commits. A failed load leaves the earlier value, which is
        ''' 0 on a new instance.
        ''' </summary>
        Private remNo As Long

        ' The hospital's heading: HOC_NAME, head1, hoc_phone.
        Public Function GetHospitalAddr(ByVal multi As String, ByVal hoCode As String) As DataTable
            ' With multi other than "Y", hoCode is ignored and the hospital with the lowest code
            ' is returned. No matching row gives an empty table.
            Return Db.Query("SELECT hoc_name AS ""HOC_NAME"", head1, hoc_phone" & Db.HospitalRow, multi, hoCode)
        End Function

        ' The hospital's sender ids: HOC_senderid, HOC_OSSENDERID.
        Public Function Gethossenderid(ByVal multi As String, ByVal hoCode As String) As DataTable
            Return Db.Query("SELECT hoc_senderid AS ""HOC_senderid"", hoc_ossenderid AS ""HOC_OSSENDERID""" & Db.HospitalRow, multi, hoCode)
        End Function

        ''' <summary>
        ''' Gives "" through Convert.ToString when there is no such user or the name is NULL.
        ''' </summary>
        Public Function GetUsername(ByVal userCode As String) As String
            Return Convert.ToString(Db.Scalar("SELECT user_name FROM users WHERE user_code = @p0", userCode))
        End Function

        ' Stores the remittance advice dto.XMLDoc under a new remittance number, a line per claim activity tied to
        ' the hospital's bill for the claim. Returns "" when it is stored, else the message to show.
        Public Function LoadXMLfile(ByVal dto As EclaimRemitanceLoadxmlDto, ByRef erstring As String) As String
            ' This is read on its own connection, outside the transaction. With no matching
            ' hospital it is Nothing and goes to the database as NULL, so no bill can match and
            ' the load stops at the first claim.
            Dim hospital As String = Db.Scalar("SELECT hoc_code" & Db.HospitalRow, dto.hosmulti, dto.MHcode)
            ' Every statement below runs on con inside trans. Leaving the Using without Commit, by
            ' the early Return or by an exception, disposes the open transaction, which rolls it
            ' back.
            Using con As NpgsqlConnection = Db.Connect(), trans As NpgsqlTransaction = con.BeginTransaction()
                Dim newNo As Long = Db.Command(con, "INSERT INTO remittance (file_id, filename, sender_id, trans_date, rec_count, user_code, hoc_code) " &
                    "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6) RETURNING rem_no",
                    {dto.FileID, dto.txtfilename, dto.SenderID, dto.Trdate, dto.RecordCount, dto.UserID, hospital}).ExecuteScalar()
                ' Counts activities across the whole file, not per claim: two activities of one
                ' claim and one of the next get 1, 2 and 3.
                Dim slno As Integer = 0
                ' The path is absolute, so an advice with another root element stores only the
                ' header row, with no lines.
                For Each claim As XmlNode In dto.XMLDoc.SelectNodes("/Remittance.Advice/Claim")
                    Dim claimId As String = Text(claim, "ID")
                    Dim bill As New DataTable
                    bill.Load(Db.Command(con, "SELECT module, bill_no, bill_date FROM bill WHERE hoc_code = @p0 AND claim_id = @p1", {hospital, claimId}).ExecuteReader())
                    ' One unbilled claim abandons the whole advice: erstring is set and returned,
                    ' and nothing is committed.
                    If bill.Rows.Count = 0 Then
                        erstring = "Claim " & claimId & " has no bill in this hospital."
                        Return erstring
                    End If
                    For Each activity As XmlNode In claim.SelectNodes("Activity")
                        ' A missing amount counts as 0. A non-numeric one throws and rolls the
                        ' load back.
                        Dim net As Decimal = Amount(activity, "Net")
                        Dim paid As Decimal = Amount(activity, "PaymentAmount")
                        slno += 1
                        ' rej is net minus paid, so net 150 and paid 100 give 50. The description
                        ' is looked up by the same @p8, so an unknown or empty denial code leaves
                        ' it NULL. The claim's PaymentReference repeats on each of its lines.
                        Db.Command(con, "INSERT INTO remittance_line (rem_no, slno, claim_id, module, bill_no, bill_date, payment_ref, cpt_code, denial_code, denial_desc, net, paid, rej) " &
                            "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, (SELECT denial_desc FROM denial_code WHERE denial_code = @p8), @p9, @p10, @p11)",
                            {newNo, slno, claimId, bill.Rows(0)("module"), bill.Rows(0)("bill_no"), bill.Rows(0)("bill_date"), Text(claim, "PaymentReference"),
                             Text(activity, "Code"), Text(activity, "DenialCode"), net, paid, net - paid}).ExecuteNonQuery()
                    Next
                Next
                trans.Commit()
                ' Set after Commit, so Getrem_no never reports a rolled-back number.
                remNo = newNo
            End Using
            ' On success erstring is not touched and keeps whatever the caller passed.
            Return ""
        End Function

        Private Shared Function Text(ByVal node As XmlNode, ByVal name As String) As String
            ' The indexer takes the first child element with that name. An absent element reads as
            ' "", and any text found is trimmed.
            Return If(node(name) Is Nothing, "", node(name).InnerText.Trim())
        End Function

        Private Shared Function Amount(ByVal node As XmlNode, ByVal name As String) As Decimal
            ' InvariantCulture makes "150.00" parse with a dot separator whatever the server's
            ' culture.
            Return If(Text(node, name) = "", 0D, Decimal.Parse(Text(node, name), CultureInfo.InvariantCulture))
        End Function

        ' The number of the remittance that LoadXMLfile stored last.
        Public Function Getrem_no() As Long
            Return remNo
        End Function

        ' The lines of a remittance with its FILENAME, TRANS_DATE and REC_COUNT.
        Public Function Getloadremitance(ByVal remittanceNo As Long) As DataTable
            ' The inner join gives an empty table for a remittance that has no lines. The
            ' remittance's own columns repeat on every line.
            Return Db.Query("SELECT l.slno AS ""Slno"", l.module AS ""Module"", l.bill_no AS ""BillNo"", to_char(l.bill_date, 'DD/MM/YYYY') AS ""Billdate"", " &
                "l.payment_ref AS ""ReferenceNo"", l.cpt_code AS ""Cpt_Code"", l.denial_code AS ""DenialCode"", l.denial_desc AS ""Denialdesc"", " &
                "l.net AS ""Netamount"", l.paid AS ""Copay"", l.rej AS ""Rej"", r.filename AS ""FILENAME"", r.trans_date AS ""TRANS_DATE"", r.rec_count AS ""REC_COUNT"" " &
                "FROM remittance_line l JOIN remittance r ON r.rem_no = l.rem_no WHERE l.rem_no = @p0 ORDER BY l.slno", remittanceNo)
        End Function

        ' The stored remittances, narrowed by each filter given: remittance number, file name, transaction dates
        ' (DateTime's default when unset), and the TPA or insurance company (includeType) whose payer id sent them.
        Public Function GetRemitanceDetails(ByVal remId As String, ByVal fileName As String, ByVal fromDate As DateTime, ByVal toDate As DateTime,
                                            ByVal includeType As String, ByVal code As String, ByVal name As String, ByVal unused1 As String, ByVal unused2 As String) As DataTable
            ' Empty text turns a filter off, and Trim turns Nothing into "". A default date
            ' becomes NULL, which the CAST … IS NULL tests skip. Days compare inclusively at both
            ' ends. With code T1 and includeType TPA, sender_id must be T1's payer id. The left
            ' join keeps remittances without lines, with NULL sums.
            Return Db.Query("SELECT row_number() OVER (ORDER BY r.rem_no) AS ""Slno"", r.rem_no AS ""REM_NO"", r.sender_id AS ""SENDERID"", r.filename AS ""FILENAME"", " &
                "SUM(l.net) AS ""NETAMT"", SUM(l.paid) AS ""PAIDAMT"", SUM(l.rej) AS ""REJ"", r.rec_count AS ""REC_COUNT"", " &
                "to_char(r.trans_date, 'DD/MM/YYYY') AS ""TRANS_DATE"", to_char(r.upload_date, 'DD/MM/YYYY') AS ""Subdte"" " &
                "FROM remittance r LEFT JOIN remittance_line l ON l.rem_no = r.rem_no " &
                "WHERE (@p0 = '' OR r.rem_no::text = @p0) AND (@p1 = '' OR r.filename ILIKE '%' || @p1 || '%') " &
                "AND (CAST(@p2 AS date) IS NULL OR r.trans_date::date >= @p2) AND (CAST(@p3 AS date) IS NULL OR r.trans_date::date <= @p3) " &
                "AND (@p5 = '' OR r.sender_id IN (SELECT payer_id FROM tpa WHERE @p4 = 'TPA' AND tpa_code = @p5 " &
                "UNION SELECT payer_id FROM insurance WHERE @p4 = 'INSURANCE' AND ins_code = @p5)) " &
                "GROUP BY r.rem_no ORDER BY r.rem_no",
                Trim(remId), Trim(fileName), If(fromDate = Nothing, Nothing, CType(fromDate.Date, Object)), If(toDate = Nothing, Nothing, CType(toDate.Date, Object)),
                includeType, Trim(code))
        End Function

    End Class

End Namespace
