' Stand-in for the health authority's e-claim exchange web service client (Dhaservice.ValidateTransactions).
' The exchange cannot be reached here: each exchange login has a mailbox folder under the folder named by the
' web.config setting "ExchangeMailboxes" (relative to the site root). The mailbox holds the login's password in
' the file "password" and the remittance advice XML files waiting to be downloaded; a file marked downloaded is
' moved into its "downloaded" subfolder. A file's FileID is its name without ".xml".
Imports System.Configuration
Imports System.IO
Imports System.Xml

Namespace Dhaservice

    Public Class ValidateTransactions

        Private Function OpenMailbox(ByVal login As String, ByVal password As String, ByRef errorMessage As String) As String
            Dim root As String = Path.Combine(HttpRuntime.AppDomainAppPath, ConfigurationManager.AppSettings("ExchangeMailboxes"))
            Dim mailbox As String = Path.Combine(root, login)
            If login = "" OrElse Not File.Exists(Path.Combine(mailbox, "password")) Then
                errorMessage = "Login failed: unknown user " & login
                Return Nothing
            End If
            If File.ReadAllText(Path.Combine(mailbox, "password")).Trim() <> password Then
                errorMessage = "Login failed: wrong password for " & login
                Return Nothing
            End If
            Return mailbox
        End Function

        Public Function GetNewTransactions(ByVal login As String, ByVal password As String, ByRef xmlTransactions As String, ByRef errorMessage As String) As Integer
            Dim mailbox As String = OpenMailbox(login, password, errorMessage)
            If mailbox Is Nothing Then Return -1
            Dim list As New XmlDocument()
            list.AppendChild(list.CreateElement("Files"))
            For Each fileName As String In Directory.GetFiles(mailbox, "*.xml").OrderBy(Function(f) f)
                Dim advice As New XmlDocument()
                advice.Load(fileName)
                Dim header As XmlNode = advice.SelectSingleNode("/Remittance.Advice/Header")
                Dim entry As XmlElement = list.CreateElement("File")
                entry.SetAttribute("FileID", Path.GetFileNameWithoutExtension(fileName))
                entry.SetAttribute("FileName", Path.GetFileName(fileName))
                For Each field As String In {"SenderID", "ReceiverID", "TransactionDate", "RecordCount"}
                    entry.SetAttribute(field, If(header Is Nothing OrElse header(field) Is Nothing, "", header(field).InnerText))
                Next
                entry.SetAttribute("IsDownloaded", "False")
                list.DocumentElement.AppendChild(entry)
            Next
            xmlTransactions = list.OuterXml
            Return 0
        End Function

        Private Function FindFile(ByVal mailbox As String, ByVal fileId As String, ByRef errorMessage As String) As String
            For Each folder As String In {mailbox, Path.Combine(mailbox, "downloaded")}
                If File.Exists(Path.Combine(folder, fileId & ".xml")) Then Return Path.Combine(folder, fileId & ".xml")
            Next
            errorMessage = "No file with FileID " & fileId
            Return Nothing
        End Function

        Public Function DownloadTransactionFile(ByVal login As String, ByVal password As String, ByVal fileId As String, ByRef fileName As String, ByRef file() As Byte, ByRef errorMessage As String) As Integer
            Dim mailbox As String = OpenMailbox(login, password, errorMessage)
            If mailbox Is Nothing Then Return -1
            Dim found As String = FindFile(mailbox, fileId, errorMessage)
            If found Is Nothing Then Return -2
            fileName = Path.GetFileName(found)
            file = System.IO.File.ReadAllBytes(found)
            Return 0
        End Function

        Public Function SetTransactionDownloaded(ByVal login As String, ByVal password As String, ByVal fileId As String, ByRef errorMessage As String) As Integer
            Dim mailbox As String = OpenMailbox(login, password, errorMessage)
            If mailbox Is Nothing Then Return -1
            Dim found As String = FindFile(mailbox, fileId, errorMessage)
            If found Is Nothing Then Return -2
            Directory.CreateDirectory(Path.Combine(mailbox, "downloaded"))
            If Path.GetDirectoryName(found) = mailbox Then File.Move(found, Path.Combine(mailbox, "downloaded", Path.GetFileName(found)))
            Return 0
        End Function

    End Class

End Namespace
