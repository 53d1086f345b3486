Imports System.Xml.Linq
Imports MOSACCESS2010.My

''' <summary>
''' Plays the candidate: writes a set's question file for the Access stand-in into SourceDir, lets
''' the program open it as it opens every task, and grades it with the set's checker.
''' </summary>
Friend Module Candidate
    Private Started As Boolean

    ''' <summary>The menu's start, once: SourceDir is a folder of the test's own, and Access is ready.</summary>
    Public Sub Prepare()
        If Started Then Exit Sub
        Started = True
        SourceDir = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "Question") & "\"
        IO.Directory.CreateDirectory(SourceDir)
        MyProject.Forms.frmMenu.Show()
        Assert.False(CheckOfficeApp())
    End Sub

    ''' <summary>Writes a file into SourceDir, as the question files are shipped.</summary>
    Public Sub Ship(ByVal FileName As String, ByVal Database As XElement)
        Prepare()
        Database.Save(SourceDir & FileName)
    End Sub

    ''' <summary>Opens task Index of set Kai on Database, lets Work run as the candidate, grades it and closes it.</summary>
    Public Function Grade(ByVal Kai As Short, ByVal Index As Short, ByVal Database As XElement, Optional ByVal Work As Action = Nothing) As Boolean
        Prepare()
        Ship(ShikenInfo(Kai, Index).QuestionFile, Database)
        BunruiNo = Kai
        QuestionNo = Index
        ActivateQuestion()
        If Work IsNot Nothing Then Work()
        Q1 = False
        Select Case Kai
            Case 0 : Grade = CheckQ1(Index)
            Case 1 : Grade = CheckQ2(Index)
            Case 2 : Grade = CheckQ3(Index)
            Case 3 : Grade = CheckQ4(Index)
        End Select
        CloseQuestion()
    End Function

    ''' <summary>The 顧客 form with its labels moved right of a new column (LabelLeft 1000) or not.</summary>
    Public Function CustomerForm(ByVal LabelLeft As Integer) As XElement
        Return <Database><Forms><Form Name="顧客"><Controls>
                   <%= From i In Enumerable.Range(0, 20) Select If(i Mod 2 = 0,
                       <Control ControlType="109" Left="2200" Width="2000"/>,
                       <Control ControlType="100" Left=<%= LabelLeft %> Width="1200"/>) %>
               </Controls></Form></Forms></Database>
    End Function
End Module
