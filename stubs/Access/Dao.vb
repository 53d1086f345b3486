' Stand-in for DAO (Microsoft.Office.Interop.Access.Dao), which can't be had here: the database that
' Application.CurrentDb returns, over the XML description loaded by OpenCurrentDatabase, and
' read-only recordsets over the rows that a table or query holds in that file.
Imports System.Globalization

Namespace Microsoft.Office.Interop.Access.Dao
    Public Enum DataTypeEnum
        dbBoolean = 1
        dbByte = 2
        dbInteger = 3
        dbLong = 4
        dbCurrency = 5
        dbSingle = 6
        dbDouble = 7
        dbDate = 8
        dbBinary = 9
        dbText = 10
        dbLongBinary = 11
        dbMemo = 12
        dbGUID = 15
    End Enum

    Public Enum RecordsetTypeEnum
        dbOpenTable = 1
        dbOpenDynaset = 2
        dbOpenSnapshot = 4
        dbOpenForwardOnly = 8
    End Enum

    Public Enum RecordsetOptionEnum
        dbDenyWrite = 1
        dbDenyRead = 2
        dbReadOnly = 4
    End Enum

    Public Enum RelationAttributeEnum
        dbRelationUnique = 1
        dbRelationDontEnforce = 2
        dbRelationInherited = 4
        dbRelationUpdateCascade = 256
        dbRelationDeleteCascade = 4096
        dbRelationLeft = 16777216
        dbRelationRight = 33554432
    End Enum

    Public Class Database
        Private ReadOnly Root As AccessNode

        Friend Sub New(ByVal root As AccessNode)
            Me.Root = root
        End Sub

        Public ReadOnly Property TableDefs As Object
            Get
                Return Root.Member("TableDefs")
            End Get
        End Property

        Public ReadOnly Property QueryDefs As Object
            Get
                Return Root.Member("QueryDefs")
            End Get
        End Property

        Public ReadOnly Property Relations As Object
            Get
                Return Root.Member("Relations")
            End Get
        End Property

        Public ReadOnly Property Properties As Object
            Get
                Return Root.GetValue("Properties")
            End Get
        End Property

        Public ReadOnly Property Connection As Object
            Get
                Dim result As New AccessNode
                result.Computed("Close") = Function() Nothing
                Return result
            End Get
        End Property

        ''' <summary>
        ''' Type, Options and LockEdit are ignored, and every recordset here is read-only over the
        ''' file's rows. DAO opens the type asked and lets a table or dynaset recordset be edited.
        ''' </summary>
        Public Function OpenRecordset(ByVal Name As String, Optional ByVal Type As Object = Nothing, Optional ByVal Options As Object = Nothing, Optional ByVal LockEdit As Object = Nothing) As Recordset
            Dim source As AccessNode = If(Root.Member("TableDefs").Find(Name), Root.Member("QueryDefs").Find(Name))
            If source Is Nothing Then Throw New ArgumentException("The Microsoft Access database engine cannot find the input table or query '" & Name & "'.")
            Return New Recordset(source)
        End Function

        Public Sub Close()
        End Sub
    End Class

    Public Class Recordset
        Private ReadOnly Source As AccessNode
        Private ReadOnly Rows As List(Of AccessNode)
        Private Position As Integer
        Private Reached As Integer

        Friend Sub New(ByVal source As AccessNode)
            Me.Source = source
            Rows = source.Member("Rows").Items
            Reached = Math.Min(1, Rows.Count)
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return Position >= Rows.Count
            End Get
        End Property

        ''' <summary>As for a snapshot or dynaset: the records reached so far, all of them only after MoveLast.</summary>
        Public ReadOnly Property RecordCount As Integer
            Get
                Return Reached
            End Get
        End Property

        Public Sub MoveFirst()
            If Rows.Count = 0 Then Throw New InvalidOperationException("No current record.")
            Position = 0
        End Sub

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("No current record.")
            Position += 1
            Reached = Math.Max(Reached, Math.Min(Position + 1, Rows.Count))
        End Sub

        Public Sub MoveLast()
            If Rows.Count = 0 Then Throw New InvalidOperationException("No current record.")
            Position = Rows.Count - 1
            Reached = Rows.Count
        End Sub

        ''' <summary>The fields of the table or query, each with the current record's Value.</summary>
        Public ReadOnly Property Fields As Object
            Get
                Dim list As New AccessNode
                Dim definitions As List(Of AccessNode) = Source.Member("Fields").Items
                For i As Integer = 0 To definitions.Count - 1
                    Dim field As New AccessNode
                    Dim ordinal As Integer = i
                    Dim definition As AccessNode = definitions(i)
                    For Each p As KeyValuePair(Of String, Object) In definition.Props
                        field.Props(p.Key) = p.Value
                    Next
                    field.Computed("Value") = Function() Me.Value(ordinal, definition)
                    list.Items.Add(field)
                Next
                Return list
            End Get
        End Property

        Private Function Value(ByVal ordinal As Integer, ByVal definition As AccessNode) As Object
            If EOF Then Throw New InvalidOperationException("No current record.")
            Dim cells As List(Of AccessNode) = Rows(Position).Items
            If ordinal >= cells.Count Then Return DBNull.Value
            Dim text As String = CStr(cells(ordinal).Prop("Value"))
            Select Case CInt(If(definition.Prop("Type"), DataTypeEnum.dbText))
                Case DataTypeEnum.dbBoolean
                    Return Boolean.Parse(text)
                ' Byte and Integer fields come back as a 32-bit Integer here, and Single fields as
                ' Double. DAO gives them Byte, Short and Single.
                Case DataTypeEnum.dbByte, DataTypeEnum.dbInteger, DataTypeEnum.dbLong
                    Return Integer.Parse(text, CultureInfo.InvariantCulture)
                Case DataTypeEnum.dbCurrency
                    Return Decimal.Parse(text, CultureInfo.InvariantCulture)
                Case DataTypeEnum.dbSingle, DataTypeEnum.dbDouble
                    Return Double.Parse(text, CultureInfo.InvariantCulture)
                Case DataTypeEnum.dbDate
                    Return Date.Parse(text, CultureInfo.InvariantCulture)
            End Select
            Return text
        End Function

        ''' <summary>
        ''' Close does nothing here, so the recordset can still be read afterwards, unlike a closed
        ''' DAO recordset.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class
End Namespace
