Imports System.IO
Imports Npgsql

' The tests' data: the schema loaded afresh, empty exchange mailboxes and report folders, and remittance advices.
Module Fixture

    ''' <summary>
    ''' Paths here are relative to the working directory, so the tests expect to run from the folder
    ''' holding src, db and run.
    ''' </summary>
    Public ReadOnly Root As String = Environment.CurrentDirectory
    Public ReadOnly RAFiles As String = Path.Combine(Root, "src/Insurance/ReportFolder/RAFiles")
    Public ReadOnly PharmacyRAFiles As String = Path.Combine(Root, "src/Insurance/ReportFolder/PharmacyRAFiles")
    Private ReadOnly connectionString As String = Configuration.ConfigurationManager.ConnectionStrings("CAS").ConnectionString

    ''' <summary>
    ''' db/schema.sql is reloaded before the seed inserts run. Each folder is deleted and recreated,
    ''' so it ends up empty whether or not it existed, and the password files are written only after
    ''' the mailboxes exist again.
    ''' </summary>
    Sub Reset()
        Sql(File.ReadAllText(Path.Combine(Root, "db/schema.sql")))
        For Each folder As String In {RAFiles, PharmacyRAFiles, Mailbox("hospital"), Mailbox("pharmacy")}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
            Directory.CreateDirectory(folder)
        Next
        File.WriteAllText(Path.Combine(Mailbox("hospital"), "password"), "hospital-pass")
        File.WriteAllText(Path.Combine(Mailbox("pharmacy"), "password"), "pharmacy-pass")
        ' These positional inserts follow the column order of the schema's tables. The bills are
        ' H01's claims CLM-1 to CLM-3. The payer ids TPA001, INS001 and so on are what the
        ' remittance search matches against a sender id.
        Sql("INSERT INTO bill VALUES ('H01', 'CLM-1', 'OP', 'B-101', '2026-11-01'), ('H01', 'CLM-2', 'IP', 'B-102', '2026-11-02'), ('H01', 'CLM-3', 'PH', 'B-103', '2026-11-03');" &
            "INSERT INTO tpa VALUES ('T1', 'Nextcare TPA', 'TPA001'), ('T2', 'Mednet TPA', 'TPA002');" &
            "INSERT INTO insurance VALUES ('I1', 'Oman Insurance', 'INS001'), ('I2', 'Daman Health', 'INS002')")
    End Sub

    Function Mailbox(ByVal login As String) As String
        Return Path.Combine(Root, "run/exchange", login)
    End Function

    Function Sql(ByVal statement As String, ByVal ParamArray values() As Object) As DataTable
        Using con As New NpgsqlConnection(connectionString), cmd As New NpgsqlCommand(statement, con)
            con.Open()
            For i As Integer = 0 To values.Length - 1
                ' Values go in as given: unlike Db.Command, Nothing is not turned into DBNull.
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Dim table As New DataTable
            table.Load(cmd.ExecuteReader())
            Return table
        End Using
    End Function

    ' A remittance advice from sender to receiver (the hospital's sender id MF1000 unless told).
    Function Advice(ByVal sender As String, ByVal transactionDate As String, ByVal claims() As XElement, Optional ByVal receiver As String = "MF1000") As String
        ' XElement.ToString leaves out the XML declaration, so it is prepended here. RecordCount
        ' is the number of claims passed.
        Return "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf &
            <Remittance.Advice>
                <Header>
                    <SenderID><%= sender %></SenderID>
                    <ReceiverID><%= receiver %></ReceiverID>
                    <TransactionDate><%= transactionDate %></TransactionDate>
                    <RecordCount><%= claims.Length %></RecordCount>
                    <DispositionFlag>PRODUCTION</DispositionFlag>
                </Header>
                <%= claims %>
            </Remittance.Advice>.ToString()
    End Function

    ' A claim with activities given as code, net, paid and denial code, four values each.
    Function Claim(ByVal id As String, ByVal paymentReference As String, ByVal ParamArray activities() As String) As XElement
        ' Values are taken four at a time, and integer division drops any leftovers: ten values
        ' make two activities, and the last two values are ignored. Activity IDs count from 1.
        Return <Claim>
                   <ID><%= id %></ID>
                   <IDPayer>P-<%= id %></IDPayer>
                   <PaymentReference><%= paymentReference %></PaymentReference>
                   <%= From i In Enumerable.Range(0, activities.Length \ 4)
                       Select <Activity>
                                  <ID><%= i + 1 %></ID>
                                  <Code><%= activities(4 * i) %></Code>
                                  <Net><%= activities(4 * i + 1) %></Net>
                                  <PaymentAmount><%= activities(4 * i + 2) %></PaymentAmount>
                                  <DenialCode><%= activities(4 * i + 3) %></DenialCode>
                              </Activity> %>
               </Claim>
    End Function

    ' One claim CLM-1 of net 150 paid 100 (denied MNEC-003) and net 50 paid in full: 200 net, 150 paid, 50 rejected.
    Function SampleAdvice(ByVal sender As String, ByVal transactionDate As String, Optional ByVal receiver As String = "MF1000") As String
        ' CLM-1 is a seeded bill (B-101 of H01), so both of its activities can be tied to a bill
        ' when loaded.
        Return Advice(sender, transactionDate, {Claim("CLM-1", "PAY-1", "99213", "150.00", "100.00", "MNEC-003", "85025", "50", "50", "")}, receiver)
    End Function

    Sub PutInMailbox(ByVal login As String, ByVal fileName As String, ByVal xml As String)
        File.WriteAllText(Path.Combine(Mailbox(login), fileName), xml)
    End Sub

End Module
