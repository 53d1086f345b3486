' Stand-in for ADO (ADODB), which can't be had here: a connection opens the database file that its
' connection string names (Data Source) with the Access stand-in's reader, and fails where Access
' would: a missing or unreadable file, or a database encrypted with a password that the string
' (Jet OLEDB:Database Password) does not give.
Imports Microsoft.Office.Interop.Access

Namespace ADODB
    Public Class Connection
        Private Database As AccessNode

        Public Property ConnectionString As String = ""

        Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Dim parts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each part As String In Me.ConnectionString.Split(";"c)
                Dim equals As Integer = part.IndexOf("="c)
                If equals > 0 Then parts(part.Substring(0, equals).Trim) = part.Substring(equals + 1).Trim.Trim(""""c)
            Next
            Dim path As String = Nothing, given As String = Nothing
            parts.TryGetValue("Data Source", path)
            parts.TryGetValue("Jet OLEDB:Database Password", given)
            If path Is Nothing OrElse Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("Could not find file '" & path & "'.")
            Dim loaded As AccessNode = AccessNode.Load(path)
            If Not Application.PasswordMatches(loaded, given) Then Throw New UnauthorizedAccessException("Not a valid password.")
            Database = loaded
        End Sub

        Public Sub Close()
            If Database Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Database = Nothing
        End Sub
    End Class

    Public Class Recordset
    End Class
End Namespace
