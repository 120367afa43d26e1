''' <summary>
''' Drives the form's recolor batch end to end against the stub CAD library's design files, which
''' hold one color number per line. It checks file contents, the grid's result marks and check
''' boxes, the status text and the captions of the dialogs the base class answers. In the color
''' grid, rows 0 and 1 hold the by-level and by-cell entries and color n sits at row n + 2, so
''' SetNewColor(1 + 2, ...) sets the new color for color 1.
''' </summary>
Public Class BatchTests
    Inherits FormTestBase

    ''' <summary>
    ''' The stub returns 256 here, so this is "256", the line a by-level element has in a design
    ''' file.
    ''' </summary>
    Private ReadOnly byLevel As String = New MicroStationDGN.Application().ByLevelColor().ToString()

    <Fact>
    Public Sub ExecuteRecolorsEachCheckedFileInGridOrder()
        Dim a As String = MakeFile("a.dgn", "1", "2", "5", byLevel, "9")
        Dim b As String = MakeFile("b.dgn", "2")
        Dim c As String = MakeFile("c.dgn", "1")
        ' Dropped files are expected in name order, so the rows are a, b, c, and row 2, unchecked
        ' next, is c.
        Drop(form.dgFile, c, b, a)
        form.dgFile.Item("dgiFunction", 2).Value = False
        SetNewColor(0, "7")
        SetNewColor(1 + 2, "2")
        SetNewColor(2 + 2, "1")
        SetNewColor(5 + 2, "bylevel")
        form.btnExecute.PerformClick()

        ' Each element is recolored once from its original color: 1 and 2 swap instead of ending
        ' where they began, 5 becomes 256 without going on to 7, and the by-level 256 becomes 7.
        Assert.Equal({"2", "1", byLevel, "7", "9"}, File.ReadAllLines(a))
        Assert.Equal({"1"}, File.ReadAllLines(b))
        ' c still holds 1, which a recolor would have turned into 2, because its row was
        ' unchecked.
        Assert.Equal({"1"}, File.ReadAllLines(c))
        Assert.Equal("BYLEVEL", NewColor(5 + 2))
        Assert.Equal({"○", "○", Nothing}, From row As DataGridViewRow In form.dgFile.Rows Select row.Cells("dgiResult").Value)
        Assert.Equal({False, False, False}, From row As DataGridViewRow In form.dgFile.Rows Select row.Cells("dgiFunction").Value)
        Assert.Equal({"完了"}, answered)
        Assert.Equal("色の変更が完了しました", form.ssiMessage.Text)
    End Sub

    <Fact>
    Public Sub FormAnswersTheCadProgramsDialogsYes()
        Dim answer As MicroStationDGN.MsdDialogBoxResult = MicroStationDGN.MsdDialogBoxResult.msdDialogBoxResultNo
        ' The stub opens a file on its ask-user path only when the handlers leave Yes in this
        ' ByRef answer, which starts at No.
        form.OnDialogOpened("question", answer)
        Assert.Equal(MicroStationDGN.MsdDialogBoxResult.msdDialogBoxResultYes, answer)
    End Sub

    <Fact>
    Public Sub OpenSelectedFileOpensItInTheCadProgram()
        Dim a As String = MakeFile("a.dgn", "1")
        Drop(form.dgFile, a, MakeFile("b.dgn", "1"))
        Dim output As New StringWriter
        Dim standardOutput As TextWriter = Console.Out
        Console.SetOut(output)
        Try
            form.dgFile.ClearSelection()
            form.btnOpenChangeFile.PerformClick()
            Assert.Equal("", output.ToString())

            form.dgFile.Rows(0).Selected = True
            form.btnOpenChangeFile.PerformClick()
        Finally
            Console.SetOut(standardOutput)
        End Try
        ' The whole captured output must be this one stub line, so opening a file does not save,
        ' close or quit it.
        Assert.Equal("CAD stand-in: opened " & a, output.ToString().Trim())
    End Sub

    <Fact>
    Public Sub ExecuteWithoutFilesOnlyWarns()
        SetNewColor(3, "4")
        form.btnExecute.PerformClick()
        Assert.Equal({"注意"}, answered)
        Assert.Equal("レディ", form.ssiMessage.Text)
    End Sub

    <Fact>
    Public Sub WrongEntriesTurnRedAndNothingRuns()
        Dim a As String = MakeFile("a.dgn", "1", "3", "4")
        Drop(form.dgFile, a)
        SetNewColor(1 + 2, "2")
        SetNewColor(3 + 2, "255")
        SetNewColor(4 + 2, "abc")
        form.btnExecute.PerformClick()

        Assert.Equal({Color.White, Color.Red, Color.Red}, From i In {1, 3, 4} Select form.dgColor.Rows(i + 2).DefaultCellStyle.BackColor)
        Assert.Equal({"注意"}, answered)
        Assert.Equal({"1", "3", "4"}, File.ReadAllLines(a))
        Assert.Equal(True, form.dgFile.Item("dgiFunction", 0).Value)
    End Sub

    <Fact>
    Public Sub AFileThatFailsStopsTheBatch()
        Dim a As String = MakeFile("a.dgn", "1", "not a color")
        Dim b As String = MakeFile("b.dgn", "1")
        Drop(form.dgFile, a, b)
        SetNewColor(1 + 2, "2")
        form.btnExecute.PerformClick()

        Assert.Equal("×", form.dgFile.Item("dgiResult", 0).Value)
        Assert.Equal({"中断", "エラー内容"}, answered)
        Assert.Equal({"1"}, File.ReadAllLines(b))
        Assert.Equal(True, form.dgFile.Item("dgiFunction", 1).Value)
    End Sub
End Class
