Imports System.Xml.Linq

''' <summary>Each kind of thing the checks read, graded from a question file that holds the asked change and one that doesn't.</summary>
Public Class AnswerTests
    ''' <summary>
    ''' Only the StartUpForm property is set; Grade(0, 2, ...) grades it as the first set's third
    ''' task, where 予約状況 passes and 顧客 fails.
    ''' </summary>
    Private Shared Function StartUp(ByVal FormName As String) As XElement
        Return <Database><Properties><Property Name="StartUpForm" Value=<%= FormName %>/></Properties></Database>
    End Function

    <Fact>
    Public Sub FormControlsAndDatabaseProperties()
        ' Grade ships the XML as the task's question file and runs CheckQ1(0). Controls of type
        ' 100 at Left 1000 pass and at Left 500 fail, while the type 109 controls stay at 2200 in
        ' both.
        Assert.True(Grade(0, 0, CustomerForm(1000)))
        Assert.False(Grade(0, 0, CustomerForm(500)))
        Assert.True(Grade(0, 2, StartUp("予約状況")))
        Assert.False(Grade(0, 2, StartUp("顧客")))
    End Sub

    ''' <summary>
    ''' Every attribute except the 氏名 field's Size is fixed, so Size alone decides CheckQ3(14): 30
    ''' passes and 50 fails.
    ''' </summary>
    Private Shared Function MemberName(ByVal Size As Integer) As XElement
        Return <Database><TableDefs><TableDef Name="会員名簿"><Fields>
                   <Field Name="会員コード" Type="10" Size="5"/>
                   <Field Name="氏名" Type="10" Size=<%= Size %> AllowZeroLength="False" Required="True"/>
               </Fields></TableDef></TableDefs></Database>
    End Function

    <Fact>
    Public Sub TableFieldProperties()
        Assert.True(Grade(2, 14, MemberName(30)))
        Assert.False(Grade(2, 14, MemberName(50)))
    End Sub

    ''' <summary>
    ''' CheckQ1(24) accepts a Count of 会員コード grouped by 講座コード and rejects a plain select of both
    ''' columns.
    ''' </summary>
    Private Shared Function CourseCount(ByVal Sql As String) As XElement
        Return <Database><QueryDefs><QueryDef Name="講座別申込人数" SQL=<%= Sql %>/></QueryDefs></Database>
    End Function

    ''' <summary>The 個人成績 query left open in Datasheet view, whose 合計 of row Wrong is off by one.</summary>
    Private Shared Function Grades(ByVal Wrong As Integer) As XElement
        ' Every name except 受講者ID has two characters and so gets Type 4. Row r holds 筆記 50 + r, 実技
        ' 40 and 合計 90 + r, so 合計 is their sum unless r is Wrong. With Wrong 4, row 4 has 54 + 40
        ' but 95. Wrong 0 spoils no row, because the rows run from 1 to 10.
        Return <Database><QueryDefs><QueryDef Name="個人成績" CurrentView="2">
                   <Fields><%= From f In {"受講者ID", "氏名", "講座", "筆記", "実技", "合計"} Select <Field Name=<%= f %> Type=<%= If(f.Length = 2, 4, 10) %>/> %></Fields>
                   <Rows><%= From r In Enumerable.Range(1, 10) Select
                       <Row><V><%= r %></V><V>氏名<%= r %></V><V>Access</V><V><%= 50 + r %></V><V><%= 40 %></V><V><%= 90 + r + If(r = Wrong, 1, 0) %></V></Row> %>
                   </Rows></QueryDef></QueryDefs></Database>
    End Function

    ''' <summary>The 売上集計 query open in Datasheet view: 21 products with their summed 数量.</summary>
    Private Shared Function SalesTotals() As XElement
        ' Rows アニシード 29 and アンジェリカ 11 are followed by 商品1 to 商品19, each totalling its own number.
        ' Only CheckQ4(16) passing is asserted.
        Return <Database><QueryDefs><QueryDef Name="売上集計" CurrentView="2" SQL="SELECT 取扱商品.商品名, Sum(売上.数量) AS 合計 FROM 取扱商品 INNER JOIN 売上 ON 取扱商品.商品コード = 売上.商品コード GROUP BY 取扱商品.商品名;">
                   <Fields><Field Name="商品名"/><Field Name="合計" Type="4"/></Fields>
                   <Rows><Row><V>アニシード</V><V>29</V></Row><Row><V>アンジェリカ</V><V>11</V></Row>
                       <%= From r In Enumerable.Range(1, 19) Select <Row><V>商品<%= r %></V><V><%= r %></V></Row> %>
                   </Rows></QueryDef></QueryDefs></Database>
    End Function

    <Fact>
    Public Sub QuerySqlAndRows()
        Assert.True(Grade(0, 24, CourseCount("SELECT 申込.講座コード, Count(申込.会員コード) AS 人数 FROM 申込 GROUP BY 申込.講座コード;")))
        Assert.False(Grade(0, 24, CourseCount("SELECT 申込.講座コード, 申込.会員コード FROM 申込;")))
        Assert.True(Grade(2, 21, Grades(0)))
        Assert.False(Grade(2, 21, Grades(4)))
        Assert.True(Grade(3, 16, SalesTotals()))
    End Sub

    ''' <summary>The 個人別成績 query open in Datasheet view, its fields listed in the given order with no OrdinalPosition.</summary>
    Private Shared Function StudentGrades(ByVal ParamArray Names() As String) As XElement
        ' With no OrdinalPosition, the order of the Field elements is the order the check sees.
        ' CheckQ2(1) accepts クラス before 氏名 and rejects the two swapped.
        Return <Database><QueryDefs><QueryDef Name="個人別成績" CurrentView="2" SQL="SELECT 教員名簿.教員名 FROM 教員名簿;">
                   <Fields><%= From f In Names Select <Field Name=<%= f %>/> %></Fields></QueryDef></QueryDefs></Database>
    End Function

    <Fact>
    Public Sub QueryFieldOrder()
        Assert.True(Grade(1, 1, StudentGrades("生徒ID", "クラス", "氏名", "筆記", "実技", "教員名")))
        Assert.False(Grade(1, 1, StudentGrades("生徒ID", "氏名", "クラス", "筆記", "実技", "教員名")))
    End Sub

    ''' <summary>
    ''' Only ギフト月別売上 takes its Attributes from the caller. CheckQ3(4) accepts 3 and rejects 2, with
    ''' everything else equal.
    ''' </summary>
    Private Shared Function GiftRelations(ByVal Attributes As Integer) As XElement
        Return <Database>
                   <Relations>
                       <Relation Name="顧客売上" Table="顧客" ForeignTable="月別売上" Attributes="0"/>
                       <Relation Name="ギフト月別売上" Table="ギフト" ForeignTable="月別売上" Attributes=<%= Attributes %>/>
                       <Relation Name="分類ギフト" Table="分類" ForeignTable="ギフト" Attributes="0"/>
                   </Relations>
                   <CommandBars><CommandBar Name="Relationship" Visible="False"/></CommandBars>
               </Database>
    End Function

    <Fact>
    Public Sub Relations()
        Assert.True(Grade(2, 4, GiftRelations(3)))
        Assert.False(Grade(2, 4, GiftRelations(2)))
    End Sub

    ''' <summary>The ツアー report left open in Layout view, its header section coloured BackColor.</summary>
    Private Shared Function TourReport(ByVal BackColor As Integer) As XElement
        ' The colour under test sits on the section S with Index 1. CheckQ2(2) accepts 13688029
        ' and rejects 16777215, while the controls stay the same.
        Return <Database><Reports><Report Name="ツアー" CurrentView="7">
                   <Section><S Index="0"/><S Index="1" BackColor=<%= BackColor %> BackThemeColorIndex="2">
                       <Controls><Control ControlType="100" FontName="ＭＳ ゴシック"/></Controls></S></Section>
                   <Controls>
                       <Control ControlType="100" Caption="ツアー" BorderColor="8355711" BackColor="16777215" BackThemeColorIndex="1"/>
                       <%= From i In Enumerable.Range(1, 16) Select <Control ControlType="109" Name=<%= "T" & i %>/> %>
                   </Controls></Report></Reports></Database>
    End Function

    ''' <summary>
    ''' Only Printer settings are written. CheckQ3(13) accepts Orientation 2 and rejects 1.
    ''' </summary>
    Private Shared Function SalesReport(ByVal Orientation As Integer) As XElement
        Return <Database><Reports><Report Name="売上一覧">
                   <Printer Orientation=<%= Orientation %> PaperSize="9" DataOnly="False"/>
               </Report></Reports></Database>
    End Function

    ''' <summary>The 商品一覧 report, closed, on A4 paper, its width and the printer's item width 8145 twips.</summary>
    Private Shared Function ProductReport() As XElement
        ' The report width and the printer's ItemSizeWidth are equal at 8145. Only CheckQ1(26)
        ' passing is asserted.
        Return <Database><Reports><Report Name="商品一覧" Width="8145">
                   <Printer Orientation="1" PaperSize="9" ItemSizeWidth="8145"/>
                   <Controls><%= From i In Enumerable.Range(1, 7) Select <Control ControlType="109"/> %></Controls>
               </Report></Reports></Database>
    End Function

    <Fact>
    Public Sub ReportSectionsAndPrinter()
        Assert.True(Grade(1, 2, TourReport(13688029)))
        Assert.False(Grade(1, 2, TourReport(16777215)))
        Assert.True(Grade(2, 13, SalesReport(2)))
        Assert.False(Grade(2, 13, SalesReport(1)))
        Assert.True(Grade(0, 26, ProductReport()))
    End Sub

    ''' <summary>
    ''' The task copies ギフト.accdb to Documents; the candidate opens it exclusively, as Access does
    ''' to set a password, and the check then fails to open it without one.
    ''' </summary>
    Private Shared Function Encrypted(ByVal Password As String) As Boolean
        ' The password goes on the ギフト.accdb written to SourceDir. Grade then ships the task's own
        ' question file as an empty database.
        Ship("ギフト.accdb", <Database Password=<%= Password %>/>)
        ' Work runs after ActivateQuestion and before CheckQ3(1). It closes the current database
        ' and reopens the Documents copy exclusively with Password; mos2010 passes and an empty
        ' password fails.
        Return Grade(2, 1, <Database/>, Sub()
                                            MyApp.CloseCurrentDatabase()
                                            MyApp.OpenCurrentDatabase(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ギフト.accdb", True, Password)
                                        End Sub)
    End Function

    <Fact>
    Public Sub EncryptedDatabase()
        Assert.True(Encrypted("mos2010"))
        Assert.False(Encrypted(""))
    End Sub
End Class
