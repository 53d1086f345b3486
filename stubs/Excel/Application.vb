' Stand-in for Microsoft Excel's object model (Microsoft.Office.Interop.Excel), which can't run here:
' Workbooks.Open reads the .xlsx itself (a zip of XML) and its first worksheet answers each column's
' width, in characters as Excel reports it, with Excel's default width where the sheet sets none.
' No Excel window exists.
Imports System.Globalization
Imports System.IO.Compression
Imports System.Xml.Linq

Namespace Microsoft.Office.Interop.Excel
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        Public Property Visible As Boolean

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property _Default As String
            Get
                Return "Microsoft Excel"
            End Get
        End Property

        ''' <summary>The worksheets of the newest open workbook.</summary>
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Workbooks.Item(Workbooks.Count).Worksheets
            End Get
        End Property

        Public Sub Quit()
            Workbooks.Books.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Books As New List(Of Workbook)

        Public ReadOnly Property Count As Integer
            Get
                Return Books.Count
            End Get
        End Property

        ''' <summary>Workbooks count from 1, as in Excel.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Workbook
            Get
                Return Books(CInt(Index) - 1)
            End Get
        End Property

        Public Function Open(ByVal Filename As String) As Workbook
            Dim book As New Workbook(Me, Filename)
            Books.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly Owner As Workbooks
        Public ReadOnly Property Worksheets As Sheets

        Friend Sub New(ByVal owner As Workbooks, ByVal filename As String)
            Me.Owner = owner
            Using zip As New ZipArchive(IO.File.OpenRead(filename))
                Dim book As XDocument = Part(zip, "xl/workbook.xml")
                Dim links As XDocument = Part(zip, "xl/_rels/workbook.xml.rels")
                Dim ns As XNamespace = book.Root.Name.Namespace
                Dim relationships As XNamespace = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
                Dim firstSheet As XElement = book.Root.Element(ns + "sheets").Elements.First
                Dim id As String = firstSheet.Attribute(relationships + "id").Value
                Dim target As String = links.Root.Elements.First(Function(r) r.Attribute("Id").Value = id).Attribute("Target").Value
                target = If(target.StartsWith("/"), target.Substring(1), "xl/" & target)
                Worksheets = New Sheets(New Worksheet(Part(zip, target)))
            End Using
        End Sub

        Private Shared Function Part(ByVal zip As ZipArchive, ByVal name As String) As XDocument
            Using stream As IO.Stream = zip.GetEntry(name).Open
                Return XDocument.Load(stream)
            End Using
        End Function

        ''' <summary>
        ''' SaveChanges is ignored, and nothing is ever written back to the file. Excel saves or
        ''' discards changes as asked.
        ''' </summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            Owner.Books.Remove(Me)
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly First As Worksheet

        Friend Sub New(ByVal first As Worksheet)
            Me.First = first
        End Sub

        ''' <summary>Only the first worksheet is read.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If CInt(Index) <> 1 Then Throw New ArgumentOutOfRangeException(NameOf(Index))
                Return First
            End Get
        End Property
    End Class

    Public Class Worksheet
        ''' <summary>Width in the file's units (characters plus padding) of each column set, by number from 1.</summary>
        Private ReadOnly Widths As New Dictionary(Of Integer, Double)
        Private ReadOnly DefaultWidth As Double = 8.43

        Friend Sub New(ByVal sheet As XDocument)
            Dim ns As XNamespace = sheet.Root.Name.Namespace
            Dim format As XElement = sheet.Root.Element(ns + "sheetFormatPr")
            If format IsNot Nothing AndAlso format.Attribute("defaultColWidth") IsNot Nothing Then
                DefaultWidth = Characters(Number(format.Attribute("defaultColWidth").Value))
            End If
            Dim cols As XElement = sheet.Root.Element(ns + "cols")
            If cols Is Nothing Then Return
            For Each col As XElement In cols.Elements(ns + "col")
                For i As Integer = CInt(col.Attribute("min").Value) To CInt(col.Attribute("max").Value)
                    Widths(i) = Characters(Number(col.Attribute("width").Value))
                Next
            Next
        End Sub

        Private Shared Function Number(ByVal text As String) As Double
            Return Double.Parse(text, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The file's width less Excel's 5-pixel padding, in characters of a 7-pixel digit.</summary>
        Private Shared Function Characters(ByVal fileWidth As Double) As Double
            Return Math.Round((fileWidth * 7 - 5) / 7, 2)
        End Function

        Public ReadOnly Property Columns(ByVal Index As Object) As Range
            Get
                Dim number As Integer
                If TypeOf Index Is String Then
                    For Each letter As Char In CStr(Index).ToUpperInvariant
                        number = number * 26 + (AscW(letter) - AscW("A"c) + 1)
                    Next
                Else
                    number = CInt(Index)
                End If
                Dim width As Double
                If Not Widths.TryGetValue(number, width) Then width = DefaultWidth
                Return New Range(width)
            End Get
        End Property
    End Class

    Public Class Range
        ''' <summary>
        ''' This is read-only here, while Excel's Range.ColumnWidth can also be set.
        ''' </summary>
        Public ReadOnly Property ColumnWidth As Double

        Friend Sub New(ByVal width As Double)
            ColumnWidth = width
        End Sub
    End Class
End Namespace
