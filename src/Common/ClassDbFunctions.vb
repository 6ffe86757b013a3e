Imports System.Globalization

Public Class ClassDbFunctions

    ' "" when dateText is a date written dd/MM/yyyy, else the error text (also left in erstring).
    Public Function Datevalidnew(ByVal dateText As String, ByRef erstring As String) As String
        Dim parsed As DateTime
        If DateTime.TryParseExact(Trim(dateText), {"dd/MM/yyyy", "d/M/yyyy"}, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) Then
            erstring = ""
        Else
            erstring = "Invalid date " & dateText & ": enter it as dd/MM/yyyy."
        End If
        Return erstring
    End Function

End Class
