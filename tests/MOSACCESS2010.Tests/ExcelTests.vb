Imports System.IO.Compression
Imports System.Xml.Linq
Imports <xmlns:s="http://schemas.openxmlformats.org/spreadsheetml/2006/main">

Public Class ExcelTests
    ''' <summary>Writes a workbook whose first sheet sets the widths (in the file's units) of columns A, B, C...</summary>
    Private Shared Function Workbook(ByVal ParamArray Widths As Double()) As String
        ' A fresh GUID name keeps each workbook apart in the temp folder.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString & ".xlsx")
        ' The package holds three parts: the workbook, its relationship to sheet1, and the sheet
        ' with its column widths.
        Using zip As New ZipArchive(IO.File.Create(path), ZipArchiveMode.Create)
            Dim parts As New Dictionary(Of String, XElement) From {
                {"xl/workbook.xml", <workbook xmlns="http://schemas.openxmlformats.org/spreadsheetml/2006/main" xmlns:r="http://schemas.openxmlformats.org/officeDocument/2006/relationships">
                                        <sheets><sheet name="Sheet1" sheetId="1" r:id="rId1"/></sheets></workbook>},
                {"xl/_rels/workbook.xml.rels", <Relationships xmlns="http://schemas.openxmlformats.org/package/2006/relationships">
                                                   <Relationship Id="rId1" Type="http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet" Target="worksheets/sheet1.xml"/></Relationships>},
                {"xl/worksheets/sheet1.xml", <s:worksheet><s:cols>
                                                 <%= Widths.Select(Function(w, i) <s:col min=<%= i + 1 %> max=<%= i + 1 %> width=<%= w %>/>) %>
                                             </s:cols></s:worksheet>}}
            For Each part In parts
                Using stream As IO.Stream = zip.CreateEntry(part.Key).Open
                    part.Value.Save(stream)
                End Using
            Next
        End Using
        ' The zip is closed when the Using block ends, before the path is returned.
        Return path
    End Function

    <Fact>
    Public Sub KeepFormatComparesColumnAWithBAndC()
        ' A passes only when it differs from both B and C. A at 20.71 against 9.14 and 12.71
        ' passes, A equal to B fails, and A at 20 against C at 20.05 fails as well.
        Assert.True(CheckExcelKeepFormat(Workbook(20.7109375, 9.140625, 12.7109375)))
        Assert.False(CheckExcelKeepFormat(Workbook(9.140625, 9.140625, 20)))
        Assert.False(CheckExcelKeepFormat(Workbook(20, 9.140625, 20.05)))
        Assert.False(CheckAppExcel())
    End Sub

    <Fact>
    Public Sub KeepFormatFindsAColumnUpToToColumnThatDiffersFromA()
        Dim ToColumn As Integer = 3
        ' With ToColumn 3, C at 20 passes. With B and C at 15.5, half a unit from A, it fails even
        ' though D at 30 differs, since D lies past ToColumn.
        Assert.True(CheckExcelKeepFormat(Workbook(15, 15.5, 20), ToColumn))
        Assert.False(CheckExcelKeepFormat(Workbook(15, 15.5, 15.5, 30), ToColumn))
    End Sub
End Class
