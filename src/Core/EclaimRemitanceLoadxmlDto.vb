Imports System.Xml

Namespace Cylaza.Mediware.CAS.Core

    ' A remittance advice to store (EClaimRemittanceBLL.LoadXMLfile).
    Public Class EclaimRemitanceLoadxmlDto
        Public Property RecordCount As Integer
        Public Property Ttansdate As String
        Public Property SenderID As String
        Public Property txtfilename As String
        Public Property txtsenderID As String
        Public Property UserID As String
        ''' <summary>
        ''' LoadXMLfile walks this document's /Remittance.Advice/Claim nodes, so it must be set
        ''' before that call.
        ''' </summary>
        Public Property XMLDoc As XmlDocument
        Public Property Trdate As DateTime
        ''' <summary>
        ''' Goes with MHcode into Db.HospitalRow: "Y" selects the hospital coded MHcode, any other
        ''' value the one with the lowest code.
        ''' </summary>
        Public Property hosmulti As String
        Public Property MHcode As String
        Public Property FileID As String
    End Class

End Namespace
