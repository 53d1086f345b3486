' Stand-in for Microsoft Access 2010's Application and DoCmd (Microsoft.Office.Interop.Access), which
' can't run here. It holds the database that OpenCurrentDatabase loads from the XML file described
' at the top of AccessNode.vb, and answers from it. Objects that carry a CurrentView attribute in
' the file are open in that view when the database opens, as the candidate left them.
Namespace Microsoft.Office.Interop.Access
    Public Enum AcFormView
        acNormal = 0
        acDesign = 1
        acPreview = 2
        acFormDS = 3
        acFormPivotTable = 4
        acFormPivotChart = 5
        acLayout = 6
    End Enum

    Public Enum AcView
        acViewNormal = 0
        acViewDesign = 1
        acViewPreview = 2
        acViewPivotTable = 3
        acViewPivotChart = 4
        acViewReport = 5
        acViewLayout = 6
    End Enum

    Public Enum AcCurrentView
        acCurViewDesign = 0
        acCurViewFormBrowse = 1
        acCurViewDatasheet = 2
        acCurViewPivotTable = 3
        acCurViewPivotChart = 4
        acCurViewPreview = 5
        acCurViewReportBrowse = 6
        acCurViewLayout = 7
    End Enum

    Public Enum AcObjectType
        acDefault = -1
        acTable = 0
        acQuery = 1
        acForm = 2
        acReport = 3
        acMacro = 4
        acModule = 5
    End Enum

    Public Enum AcCloseSave
        acSavePrompt = 0
        acSaveYes = 1
        acSaveNo = 2
    End Enum

    Public Enum AcQuitOption
        acQuitPrompt = 0
        acQuitSaveAll = 1
        acQuitSaveNone = 2
    End Enum

    Public Enum AcOpenDataMode
        acAdd = 0
        acEdit = 1
        acReadOnly = 2
    End Enum

    Public Enum AcWindowMode
        acWindowNormal = 0
        acHidden = 1
        acIcon = 2
        acDialog = 3
    End Enum

    Public Enum AcControlType
        acLabel = 100
        acRectangle = 101
        acLine = 102
        acImage = 103
        acCommandButton = 104
        acOptionButton = 105
        acCheckBox = 106
        acOptionGroup = 107
        acBoundObjectFrame = 108
        acTextBox = 109
        acListBox = 110
        acComboBox = 111
        acSubform = 112
        acObjectFrame = 114
        acPageBreak = 118
        acToggleButton = 122
        acTabCtl = 123
        acPage = 124
        acAttachment = 126
        acEmptyCell = 127
    End Enum

    Public Enum AcSection
        acDetail = 0
        acHeader = 1
        acFooter = 2
        acPageHeader = 3
        acPageFooter = 4
    End Enum

    Public Enum AcPrintOrientation
        acPRORPortrait = 1
        acPRORLandscape = 2
    End Enum

    Public Enum AcPrintPaperSize
        acPRPSA3 = 8
        acPRPSA4 = 9
        acPRPSA5 = 11
        acPRPSB4 = 12
        acPRPSB5 = 13
    End Enum

    Public Enum AcFormatConditionType
        acFieldValue = 0
        acExpression = 1
        acFieldHasFocus = 2
        acDataBar = 3
    End Enum

    Public Enum AcFormatConditionOperator
        acBetween = 0
        acNotBetween = 1
        acEqual = 2
        acNotEqual = 3
        acGreaterThan = 4
        acLessThan = 5
        acGreaterThanOrEqual = 6
        acLessThanOrEqual = 7
    End Enum

    Public Enum AcImeMode
        acImeModeNoControl = 0
        acImeModeOn = 1
        acImeModeOff = 2
        acImeModeDisable = 3
        acImeModeHiragana = 4
    End Enum

    Public Class Application
        Friend Db As AccessNode
        Friend DbPath As String
        Friend Exclusive As Boolean
        ''' <summary>Open objects, oldest first: each is (object type, the object's node).</summary>
        Friend ReadOnly OpenObjects As New List(Of KeyValuePair(Of AcObjectType, AccessNode))
        Private ReadOnly OptionValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private HasQuit As Boolean
        Private ReadOnly MyDoCmd As DoCmd

        Public Property Visible As Boolean
        Public Property UserControl As Boolean
        Public Property AutomationSecurity As Integer = 1

        Public Sub New()
            MyDoCmd = New DoCmd(Me)
        End Sub

        Public ReadOnly Property Version As String
            Get
                Return "14.0"
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                If HasQuit Then Throw New InvalidOperationException("The object invoked has disconnected from its clients.")
                Return "Microsoft Access"
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property DoCmd As DoCmd
            Get
                Return MyDoCmd
            End Get
        End Property

        Public Sub OpenCurrentDatabase(ByVal filepath As String, Optional ByVal Exclusive As Boolean = False, Optional ByVal bstrPassword As String = "")
            If Db IsNot Nothing Then Throw New InvalidOperationException("You already have the database open.")
            If Not IO.File.Exists(filepath) Then Throw New IO.FileNotFoundException("Microsoft Access can't find the database file '" & filepath & "'.")
            Dim loaded As AccessNode = AccessNode.Load(filepath)
            If Not PasswordMatches(loaded, bstrPassword) Then Throw New UnauthorizedAccessException("Not a valid password.")
            Db = loaded
            DbPath = filepath
            Me.Exclusive = Exclusive
            For Each kind As KeyValuePair(Of String, AcObjectType) In ObjectKinds
                For Each node As AccessNode In Db.Member(kind.Key).Items
                    If node.Props.ContainsKey("CurrentView") Then
                        If Not node.Props.ContainsKey("Visible") Then node.Props("Visible") = True
                        OpenObjects.Add(New KeyValuePair(Of AcObjectType, AccessNode)(kind.Value, node))
                    End If
                Next
            Next
        End Sub

        Public Shared Function PasswordMatches(ByVal database As AccessNode, ByVal password As String) As Boolean
            Return CStr(If(database.Prop("Password"), "")) = If(password, "")
        End Function

        Friend Shared ReadOnly ObjectKinds As New Dictionary(Of String, AcObjectType) From {
            {"TableDefs", AcObjectType.acTable}, {"QueryDefs", AcObjectType.acQuery},
            {"Forms", AcObjectType.acForm}, {"Reports", AcObjectType.acReport}}

        Public Sub CloseCurrentDatabase()
            OpenObjects.Clear()
            Db = Nothing
            DbPath = Nothing
        End Sub

        ''' <summary>
        ''' Option is ignored here, and nothing is saved or prompted for: the database is just
        ''' closed. Access instead saves open objects or prompts, as the option asks.
        ''' </summary>
        Public Sub Quit(Optional ByVal [Option] As AcQuitOption = AcQuitOption.acQuitSaveAll)
            CloseCurrentDatabase()
            Visible = False
            HasQuit = True
        End Sub

        Public Function CurrentDb() As Dao.Database
            If Db Is Nothing Then Return Nothing
            Return New Dao.Database(Db)
        End Function

        Friend Function OpenDatabase() As AccessNode
            If Db Is Nothing Then Throw New InvalidOperationException("There is no current database.")
            Return Db
        End Function

        ''' <summary>An AccessObject of AllForms, AllTables and the like: its name and whether it is open.</summary>
        Private Function AccessObjects(ByVal member As String) As AccessNode
            Dim list As New AccessNode
            For Each node As AccessNode In OpenDatabase().Member(member).Items
                Dim item As New AccessNode
                Dim target As AccessNode = node
                item.Props("Name") = node.Name
                item.Computed("IsLoaded") = Function() Me.IsOpen(target)
                item.Computed("CurrentView") = Function() If(Me.IsOpen(target), target.Prop("CurrentView"), 0)
                list.Items.Add(item)
            Next
            Return list
        End Function

        Friend Function IsOpen(ByVal node As AccessNode) As Boolean
            Return OpenObjects.Any(Function(o) o.Value Is node)
        End Function

        Private Function OpenOf(ByVal kind As AcObjectType) As AccessNode
            Dim list As New AccessNode
            list.Items.AddRange(OpenObjects.Where(Function(o) o.Key = kind).Select(Function(o) o.Value))
            Return list
        End Function

        Public ReadOnly Property Forms As Object
            Get
                Return OpenOf(AcObjectType.acForm)
            End Get
        End Property

        Public ReadOnly Property Reports As Object
            Get
                Return OpenOf(AcObjectType.acReport)
            End Get
        End Property

        Public ReadOnly Property CurrentProject As Object
            Get
                Dim project As New AccessNode
                project.Computed("IsConnected") = Function() Db IsNot Nothing
                If Db Is Nothing Then Return project
                project.Props("Name") = IO.Path.GetFileName(DbPath)
                project.Props("FullName") = DbPath
                project.Props("Path") = IO.Path.GetDirectoryName(DbPath)
                project.Members("AllForms") = AccessObjects("Forms")
                project.Members("AllReports") = AccessObjects("Reports")
                project.Members("AllModules") = AccessObjects("Modules")
                project.Members("AllMacros") = AccessObjects("Macros")
                project.Members("ImportExportSpecifications") = Db.Member("ImportExportSpecifications")
                Dim connection As New AccessNode
                connection.Props("ConnectionString") = "Provider=Microsoft.ACE.OLEDB.12.0;User ID=Admin;Data Source=" & DbPath &
                    ";Mode=" & If(Exclusive, "Share Deny Read|Share Deny Write", "Share Deny None") & ";Extended Properties="""""
                project.Members("Connection") = connection
                project.Computed("CloseConnection") = Function() Nothing
                Return project
            End Get
        End Property

        Public ReadOnly Property CurrentData As Object
            Get
                Dim data As New AccessNode
                data.Members("AllTables") = AccessObjects("TableDefs")
                data.Members("AllQueries") = AccessObjects("QueryDefs")
                Return data
            End Get
        End Property

        ''' <summary>Screen.ActiveDatasheet: the newest object open in Datasheet view, or Nothing.</summary>
        Public ReadOnly Property Screen As Object
            Get
                Dim result As New AccessNode
                Dim sheet As AccessNode = OpenObjects.Select(Function(o) o.Value).LastOrDefault(Function(n) Equals(n.Prop("CurrentView"), CInt(AcCurrentView.acCurViewDatasheet)))
                result.Computed("ActiveDatasheet") = Function() sheet
                Return result
            End Get
        End Property

        ''' <summary>The command bars the file lists (CommandBars in the file), each with its Visible.</summary>
        Public ReadOnly Property CommandBars As Object
            Get
                If Db Is Nothing Then Return New AccessNode
                Return Db.Member("CommandBars")
            End Get
        End Property

        Public ReadOnly Property CurrentObjectType As AcObjectType
            Get
                If OpenObjects.Count = 0 Then Return AcObjectType.acDefault
                Return OpenObjects.Last.Key
            End Get
        End Property

        Public ReadOnly Property CurrentObjectName As String
            Get
                If OpenObjects.Count = 0 Then Return ""
                Return OpenObjects.Last.Value.Name
            End Get
        End Property

        Public Function GetOption(ByVal OptionName As String) As Object
            Dim value As Object = Nothing
            If OptionValues.TryGetValue(OptionName, value) Then Return value
            Return OpenDatabase().Member("Options").Item(OptionName).Prop("Value")
        End Function

        ''' <summary>
        ''' The setting is kept only in this object, where GetOption finds it ahead of the file's
        ''' Options. Access stores it so that it outlasts the session.
        ''' </summary>
        Public Sub SetOption(ByVal OptionName As String, ByVal Setting As Object)
            OptionValues(OptionName) = Setting
        End Sub
    End Class

    Public Class DoCmd
        Private ReadOnly App As Application

        Friend Sub New(ByVal app As Application)
            Me.App = app
        End Sub

        Private Shared ReadOnly FormViews As Integer() = {AcCurrentView.acCurViewFormBrowse, AcCurrentView.acCurViewDesign, AcCurrentView.acCurViewPreview, AcCurrentView.acCurViewDatasheet, AcCurrentView.acCurViewPivotTable, AcCurrentView.acCurViewPivotChart, AcCurrentView.acCurViewLayout}
        Private Shared ReadOnly ReportViews As Integer() = {AcCurrentView.acCurViewPreview, AcCurrentView.acCurViewDesign, AcCurrentView.acCurViewPreview, AcCurrentView.acCurViewPivotTable, AcCurrentView.acCurViewPivotChart, AcCurrentView.acCurViewReportBrowse, AcCurrentView.acCurViewLayout}
        Private Shared ReadOnly TableViews As Integer() = {AcCurrentView.acCurViewDatasheet, AcCurrentView.acCurViewDesign, AcCurrentView.acCurViewPreview, AcCurrentView.acCurViewPivotTable, AcCurrentView.acCurViewPivotChart, AcCurrentView.acCurViewDatasheet, AcCurrentView.acCurViewLayout}

        ''' <summary>Opens the named object in the view asked; one already open changes to it.</summary>
        Private Sub Open(ByVal kind As AcObjectType, ByVal member As String, ByVal name As String, ByVal view As Integer, ByVal hidden As Boolean)
            Dim node As AccessNode = App.OpenDatabase().Member(member).Find(name)
            If node Is Nothing Then Throw New ArgumentException("The object '" & name & "' doesn't exist.")
            App.OpenObjects.RemoveAll(Function(o) o.Value Is node)
            App.OpenObjects.Add(New KeyValuePair(Of AcObjectType, AccessNode)(kind, node))
            node.Props("CurrentView") = view
            node.Props("Visible") = Not hidden
        End Sub

        Public Sub OpenForm(ByVal FormName As Object, Optional ByVal View As AcFormView = AcFormView.acNormal, Optional ByVal FilterName As Object = Nothing, Optional ByVal WhereCondition As Object = Nothing, Optional ByVal DataMode As AcFormOpenDataMode = AcFormOpenDataMode.acFormPropertySettings, Optional ByVal WindowMode As AcWindowMode = AcWindowMode.acWindowNormal, Optional ByVal OpenArgs As Object = Nothing)
            ' FilterName, WhereCondition, DataMode and OpenArgs are ignored, and only acHidden
            ' changes anything here. In Access, acDialog also holds the calling code until the
            ' form closes, which does not happen here.
            Open(AcObjectType.acForm, "Forms", CStr(FormName), FormViews(View), WindowMode = AcWindowMode.acHidden)
        End Sub

        Public Sub OpenReport(ByVal ReportName As Object, Optional ByVal View As AcView = AcView.acViewNormal, Optional ByVal FilterName As Object = Nothing, Optional ByVal WhereCondition As Object = Nothing, Optional ByVal WindowMode As AcWindowMode = AcWindowMode.acWindowNormal, Optional ByVal OpenArgs As Object = Nothing)
            ' acViewNormal (0) picks the first entry of ReportViews, so the report opens in Print
            ' Preview here. Access sends a report opened in that view straight to the printer.
            Open(AcObjectType.acReport, "Reports", CStr(ReportName), ReportViews(View), WindowMode = AcWindowMode.acHidden)
        End Sub

        Public Sub OpenTable(ByVal TableName As Object, Optional ByVal View As AcView = AcView.acViewNormal, Optional ByVal DataMode As AcOpenDataMode = AcOpenDataMode.acEdit)
            ' DataMode is ignored here. Access uses it to allow only adding, editing or reading
            ' records.
            Open(AcObjectType.acTable, "TableDefs", CStr(TableName), TableViews(View), False)
        End Sub

        ''' <summary>Closes the named object, or the active one when no name is given; a closed one is left as it is.</summary>
        Public Sub Close(Optional ByVal ObjectType As AcObjectType = AcObjectType.acDefault, Optional ByVal ObjectName As Object = "", Optional ByVal Save As AcCloseSave = AcCloseSave.acSavePrompt)
            ' Save is ignored here: nothing is written and no prompt is shown. Access saves or
            ' prompts as Save asks.
            Dim name As String = CStr(If(ObjectName, ""))
            If name = "" Then name = App.CurrentObjectName
            App.OpenObjects.RemoveAll(Function(o) String.Equals(o.Value.Name, name, StringComparison.OrdinalIgnoreCase) AndAlso (ObjectType = AcObjectType.acDefault OrElse o.Key = ObjectType))
        End Sub

        Public Sub Save(Optional ByVal ObjectType As AcObjectType = AcObjectType.acDefault, Optional ByVal ObjectName As Object = "")
            ' This only checks that a database is open; no object is written, unlike DoCmd.Save in
            ' Access.
            App.OpenDatabase()
        End Sub

        ''' <summary>Nothing here asks for confirmation, so there is no warning to turn on or off.</summary>
        Public Sub SetWarnings(ByVal WarningsOn As Object)
        End Sub
    End Class

    Public Enum AcFormOpenDataMode
        acFormPropertySettings = -1
        acFormAdd = 0
        acFormEdit = 1
        acFormReadOnly = 2
    End Enum
End Namespace
