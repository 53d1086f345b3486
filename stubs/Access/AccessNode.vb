' Stand-in for Microsoft Access 2010's object model: one generic object for everything the program
' reads late bound (forms, reports, controls, sections, table and query definitions, fields,
' indexes, relations, properties, AllForms and the other collections).
'
' Access can't run here and a real .accdb can't be read, so the stand-in's database file is a plain
' XML description of the database's objects, in this format:
'
'   <Database Password="">                      Password: the database is encrypted with it
'     <Properties><Property Name="StartUpForm" Value="予約状況"/></Properties>
'     <Options><Option Name="Auto Compact" Value="True"/></Options>           GetOption/SetOption
'     <TableDefs>
'       <TableDef Name="商品" Connect="Excel 12.0 Xml;DATABASE=C:\...\商品.xlsx">
'         <Fields><Field Name="商品ID" Type="4" Format="" ColumnHidden="False"/></Fields>
'         <Indexes><Index Name="PrimaryKey" Primary="True"><Fields><Field Name="商品ID"/></Fields></Index></Indexes>
'         <Rows><Row><V>1</V><V>...</V></Row></Rows>                  one V per field, in order
'       </TableDef>
'     </TableDefs>
'     <QueryDefs><QueryDef Name="..." SQL="SELECT ..."><Fields>...</Fields><Rows>...</Rows></QueryDef></QueryDefs>
'     <Relations><Relation Name="..." Table="..." ForeignTable="..." Attributes="2">
'       <Fields><Field Name="..." ForeignName="..."/></Fields></Relation></Relations>
'     <Forms><Form Name="顧客">
'       <Controls><Control Name="..." ControlType="100" Caption="..." Left="1000" Width="1200">
'         <FormatConditions><FormatCondition Type="0" Operator="7" Expression1="30000"/></FormatConditions>
'       </Control></Controls>
'       <Section><S Index="0" Name="詳細" Height="2000"/></Section>   Index: Access's section number
'     </Form></Forms>
'     <Reports><Report Name="..." ShowPageMargins="False">
'       <Controls>...</Controls><Section>...</Section>
'       <GroupLevel><G ControlSource="単価" SortOrder="False"/></GroupLevel>
'       <Printer Orientation="1" PaperSize="9" ItemSizeWidth="1000" DataOnly="False"/>
'     </Report></Reports>
'     <Modules><Module Name="..."/></Modules>
'     <Macros><Macro Name="..."/></Macros>
'     <ImportExportSpecifications><Specification Name="..."/></ImportExportSpecifications>
'   </Database>
'
' Every attribute is a property of its element's object: a whole number reads as Integer, a
' decimal as Double, True/False as Boolean, anything else as String. Every child element is a
' member of the same name, and its own child elements are the items of that collection, found by
' Name or by position from 0 (by Index where the items carry one). Properties("X") reads property X
' of any object. An element with text only holds that text as its Value; the V elements of a Row
' are its values. A field that gives no OrdinalPosition has its place in its Fields collection
' (from 0) as its OrdinalPosition, in TableDefs, QueryDefs and recordsets alike.
Imports System.Dynamic
Imports System.Globalization
Imports System.Xml.Linq

Namespace Microsoft.Office.Interop.Access
    Public Class AccessNode
        Inherits DynamicObject

        Public ReadOnly Props As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Members As New Dictionary(Of String, AccessNode)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Items As New List(Of AccessNode)
        ''' <summary>Values worked out when read, such as IsLoaded, and methods such as CloseConnection.</summary>
        Public ReadOnly Computed As New Dictionary(Of String, Func(Of Object))(StringComparer.OrdinalIgnoreCase)

        Public Shared Function Load(ByVal path As String) As AccessNode
            Return FromXml(XDocument.Load(path).Root)
        End Function

        Public Shared Function FromXml(ByVal e As XElement) As AccessNode
            Dim node As New AccessNode
            For Each a As XAttribute In e.Attributes
                node.Props(a.Name.LocalName) = Typed(a.Value)
            Next
            For Each child As XElement In e.Elements
                If child.Name.LocalName = "V" Then
                    node.Items.Add(FromXml(child))
                    Continue For
                End If
                Dim member As AccessNode = FromXml(child)
                For Each item As XElement In child.Elements
                    member.Items.Add(FromXml(item))
                    If child.Name.LocalName = "Fields" AndAlso Not member.Items.Last.Props.ContainsKey("OrdinalPosition") Then
                        member.Items.Last.Props("OrdinalPosition") = member.Items.Count - 1
                    End If
                Next
                member.Members.Clear()
                node.Members(child.Name.LocalName) = member
            Next
            If Not e.HasElements AndAlso Not e.HasAttributes Then node.Props("Value") = e.Value
            Return node
        End Function

        Public Shared Function Typed(ByVal text As String) As Object
            Dim i As Integer, d As Double
            If Integer.TryParse(text, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, i) Then Return i
            If Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
            If String.Equals(text, "True", StringComparison.OrdinalIgnoreCase) Then Return True
            If String.Equals(text, "False", StringComparison.OrdinalIgnoreCase) Then Return False
            Return text
        End Function

        Public ReadOnly Property Name() As String
            Get
                Return CStr(Me.Prop("Name"))
            End Get
        End Property

        Public Function Prop(ByVal key As String) As Object
            Dim v As Object = Nothing
            Props.TryGetValue(key, v)
            Return v
        End Function

        Public Function Member(ByVal key As String) As AccessNode
            Dim m As AccessNode = Nothing
            If Not Members.TryGetValue(key, m) Then
                m = New AccessNode
                Members(key) = m
            End If
            Return m
        End Function

        ''' <summary>An item by Name, or by Index or position; a missing one raises, as in Access.</summary>
        Public Function Item(ByVal key As Object) As AccessNode
            Dim found As AccessNode = Find(key)
            If found Is Nothing Then Throw New ArgumentException("Item not found in this collection: " & CStr(key))
            Return found
        End Function

        Public Function Find(ByVal key As Object) As AccessNode
            If TypeOf key Is String Then
                Return Items.FirstOrDefault(Function(n) String.Equals(n.Name, CStr(key), StringComparison.OrdinalIgnoreCase))
            End If
            Dim index As Integer = CInt(key)
            If Items.Any(Function(n) n.Props.ContainsKey("Index")) Then
                Return Items.FirstOrDefault(Function(n) Equals(n.Prop("Index"), index))
            End If
            If index < 0 OrElse index >= Items.Count Then Return Nothing
            Return Items(index)
        End Function

        ''' <summary>Properties("X"): a property object over this object's property X.</summary>
        Private Function PropertyObject(ByVal key As String) As AccessNode
            If Not Props.ContainsKey(key) AndAlso Not Computed.ContainsKey(key) Then Throw New ArgumentException("Property not found: " & key)
            Dim p As New AccessNode
            p.Props("Name") = key
            p.Parent = Me
            p.Computed("Value") = Function() Me.GetValue(key)
            Return p
        End Function

        Public Function GetValue(ByVal key As String) As Object
            Dim f As Func(Of Object) = Nothing
            If Computed.TryGetValue(key, f) Then Return f()
            Dim v As Object = Nothing
            If Props.TryGetValue(key, v) Then Return v
            Dim m As AccessNode = Nothing
            If Members.TryGetValue(key, m) Then Return m
            Select Case key.ToLowerInvariant
                Case "count"
                    Return Items.Count
                Case "properties"
                    Dim list As New AccessNode
                    For Each k As String In Props.Keys.Concat(Computed.Keys).ToList
                        list.Items.Add(PropertyObject(k))
                    Next
                    Return list
            End Select
            Throw New MissingMemberException("Object doesn't support this property or method: " & key)
        End Function

        Public Sub SetValue(ByVal key As String, ByVal value As Object)
            If Parent IsNot Nothing AndAlso key.Equals("Value", StringComparison.OrdinalIgnoreCase) Then
                Parent.Props(Name) = value
                Return
            End If
            Props(key) = value
        End Sub

        Private Parent As AccessNode

        Private Function Resolve(ByVal name As String, ByVal args() As Object) As Object
            If args.Length = 0 Then Return GetValue(name)
            Select Case name.ToLowerInvariant
                Case "item"
                    Return Item(args(0))
                Case "properties"
                    Return PropertyObject(CStr(args(0)))
            End Select
            Dim target As Object = GetValue(name)
            Dim collection As AccessNode = TryCast(target, AccessNode)
            If collection Is Nothing Then Throw New MissingMemberException(name & " is not a collection")
            Return collection.Item(args(0))
        End Function

        Public Overrides Function TryInvokeMember(ByVal binder As InvokeMemberBinder, ByVal args() As Object, ByRef result As Object) As Boolean
            result = Resolve(binder.Name, args)
            Return True
        End Function

        Public Overrides Function TryGetMember(ByVal binder As GetMemberBinder, ByRef result As Object) As Boolean
            result = GetValue(binder.Name)
            Return True
        End Function

        Public Overrides Function TrySetMember(ByVal binder As SetMemberBinder, ByVal value As Object) As Boolean
            SetValue(binder.Name, value)
            Return True
        End Function

        Public Overrides Function TryInvoke(ByVal binder As InvokeBinder, ByVal args() As Object, ByRef result As Object) As Boolean
            result = Item(args(0))
            Return True
        End Function

        Public Overrides Function TryGetIndex(ByVal binder As GetIndexBinder, ByVal indexes() As Object, ByRef result As Object) As Boolean
            result = Item(indexes(0))
            Return True
        End Function
    End Class
End Namespace
