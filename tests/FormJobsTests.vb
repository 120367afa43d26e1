''' <summary>
''' Checks the form's jobs other than the batch. These are filling the file list from the open
''' dialog or by dropping, clearing it, toggling the path column, applying one new color to many
''' rows, saving and loading the color settings file, dropping a settings file on the color grid,
''' the top-most switch, window settings carried to a new form, and help. Each test works on the
''' form shown by the base class and on files in its own folder.
''' </summary>
Public Class FormJobsTests
    Inherits FormTestBase

    <Fact>
    Public Sub AddFilesWithDialog()
        form.OFD1.InitialDirectory = dir
        MakeFile("a.dgn", "1")
        MakeFile("b.dwg", "1")
        ' Quoted names separated by a space give two files; both rows are expected in this order,
        ' with the path joined to the initial folder and the check box set.
        form.OFD1.FileName = """a.dgn"" ""b.dwg"""
        form.tsiFileOpen.PerformClick()

        Assert.Equal(2, form.dgFile.RowCount)
        Assert.Equal("a.dgn", form.dgFile.Item("dgiFileName", 0).Value)
        Assert.Equal(Path.Combine(dir, "b.dwg"), form.dgFile.Item("dgiFilePath", 1).Value)
        Assert.Equal(True, form.dgFile.Item("dgiFunction", 1).Value)
        Assert.Equal("ファイルを追加しました", form.ssiMessage.Text)
    End Sub

    <Fact>
    Public Sub DroppedFilesAreSortedAndOnlyDrawingsAdded()
        ' None of these files exists, yet the three drawing extensions are added in name order and
        ' matched regardless of case, while the .txt file is left out.
        Drop(form.dgFile, Path.Combine(dir, "d.DXF"), Path.Combine(dir, "b.txt"), Path.Combine(dir, "a.dgn"), Path.Combine(dir, "c.dwg"))

        Assert.Equal({"a.dgn", "c.dwg", "d.DXF"}, From row As DataGridViewRow In form.dgFile.Rows Select CStr(row.Cells("dgiFileName").Value))
        Assert.Equal(True, form.dgFile.Item("dgiFunction", 2).Value)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheFileList()
        Drop(form.dgFile, Path.Combine(dir, "a.dgn"), Path.Combine(dir, "b.dgn"))
        form.tsiClear.PerformClick()

        Assert.Equal(0, form.dgFile.RowCount)
    End Sub

    <Fact>
    Public Sub ContextMenuShowsAndHidesThePathColumn()
        form.cmiVisibleFilePath.PerformClick()
        Assert.True(form.dgFile.Columns("dgiFilePath").Visible)
        form.cmiVisibleFilePath.PerformClick()
        Assert.False(form.dgFile.Columns("dgiFilePath").Visible)
    End Sub

    <Fact>
    Public Sub ApplySetsTheSelectedRowsAndTheEmptyEntryClearsThem()
        form.TabControl1.SelectedTab = form.TabPage2
        form.dgColor.ClearSelection()
        ' Rows 3 and 4 are colors 1 and 2; rows 2 and 5 must stay untouched.
        form.dgColor.Rows(3).Selected = True
        form.dgColor.Rows(4).Selected = True
        form.cboNewNumberMulti.SelectedItem = 7
        form.btnApply.PerformClick()
        Assert.Equal({Nothing, "7", "7", Nothing}, {NewColor(2), NewColor(3), NewColor(4), NewColor(5)})

        form.dgColor.Rows(3).Selected = False
        ' Index 0 is the empty entry, so only row 4, still selected, is cleared to an empty string
        ' while row 3 keeps 7.
        form.cboNewNumberMulti.SelectedIndex = 0
        form.btnApply.PerformClick()
        Assert.Equal({"7", ""}, {NewColor(3), NewColor(4)})
    End Sub

    <Fact>
    Public Sub SaveWritesOneShiftJisLinePerRow()
        SetNewColor(0, "3")
        SetNewColor(256, "BYCELL")
        form.sfdSetting.InitialDirectory = dir
        form.tsiSaveSetting.PerformClick()

        Dim lines() As String = File.ReadAllLines(Path.Combine(dir, "colorSet.set"), Text.Encoding.GetEncoding("Shift_JIS"))
        ' One line per grid row: BYLEVEL, BYCELL and colors 0 to 254 make 257, with an unset row
        ' written as an empty line.
        Assert.Equal(257, lines.Length)
        Assert.Equal({"3", "", "BYCELL"}, {lines(0), lines(1), lines(256)})
        Assert.Equal("設定ファイルを保存しました", form.ssiMessage.Text)
    End Sub

    <Fact>
    Public Sub LoadFillsRowsInOrderAndLeavesTheRestOfTheGrid()
        SetNewColor(3, "9")
        File.WriteAllLines(Path.Combine(dir, "short.set"), {"BYCELL", "", "12"}, Text.Encoding.GetEncoding("Shift_JIS"))
        form.ofdSetting.InitialDirectory = dir
        form.ofdSetting.FileName = "short.set"
        form.tsiOpenSetting.PerformClick()

        ' The three lines fill rows 0 to 2, and row 3 keeps its 9.
        Assert.Equal({"BYCELL", "", "12", "9"}, {NewColor(0), NewColor(1), NewColor(2), NewColor(3)})
    End Sub

    <Fact>
    Public Sub DropOnColorGridReadsOnlyAFirstSetFile()
        Dim other As String = MakeFile("a.txt", "5")
        Dim settings As String = MakeFile("b.set", "5")
        Drop(form.dgColor, settings, other)
        ' The results match taking the first file in name order: a.txt comes before b.set, so
        ' nothing loads here, and below b.set comes before c.set, so row 0 gets 5, not 6.
        Assert.Null(NewColor(0))

        Drop(form.dgColor, MakeFile("c.set", "6"), settings)
        Assert.Equal("5", NewColor(0))
    End Sub

    <Fact>
    Public Sub TopMostFollowsTheCheckBox()
        form.chkTopMost.Checked = True
        Assert.True(form.TopMost)
        form.chkTopMost.Checked = False
        Assert.False(form.TopMost)
    End Sub

    <Fact>
    Public Sub WindowSettingsSavedOnCloseComeBackInANewForm()
        form.chkTopMost.Checked = True
        form.Size = New Size(640, 480)
        form.Location = New Point(30, 40)
        form.Close()

        Using reopened As New Global.PD_ChColor.PD_ChColor
            reopened.Show()
            Assert.Equal(New Size(640, 480), reopened.Size)
            Assert.Equal(New Point(30, 40), reopened.Location)
            Assert.True(reopened.TopMost)
            Assert.True(reopened.chkTopMost.Checked)
            ' Closing saves these settings, so top-most is switched off again before the second
            ' form closes.
            reopened.chkTopMost.Checked = False
            reopened.Close()
        End Using
    End Sub

    <Fact>
    Public Sub HelpOpensTheManualOrShowsTheFailure()
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(GetType(Global.PD_ChColor.PD_ChColor).Assembly.Location), "Torisetsu.pdf")))
        form.tsiHelp.PerformClick()
        Assert.Equal({""}, answered)
    End Sub
End Class
