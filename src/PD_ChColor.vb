' Batch-recolors elements in MicroStation design files from a Windows form. The file grid collects
' drawings, and the color grid maps each old color to a new one: row 0 is BYLEVEL, row 1 is
' BYCELL, and rows 2 to 256 are colors 0 to 254. btnExecute_Click validates the mapping before
' ChangeColor drives MicroStation through its COM object model, scanning and rewriting elements in
' each checked file. The MSApp field is shared by ChangeColor and the two open buttons, and each
' of them creates a fresh instance. While ChangeColor runs, the form is registered as a modal
' dialog handler so that MicroStation prompts are answered automatically.
Imports System.IO
Public Class PD_ChColor
    Implements MicroStationDGN.IModalDialogEvents
    '最大色数
    Private Const MAX_COLOR As Integer = 254

    'マルチセル適用用追加項目
    Private Const BYLEVEL_KEY As String = "BYLEVEL"
    Private Const BYCELL_KEY As String = "BYCELL"

    ''' <summary>
    ''' Holds the MicroStation instance only while it is in use. The open buttons set it back to
    ''' Nothing after opening a file, which leaves that MicroStation window running for the user.
    ''' </summary>
    Private MSApp As MicroStationDGN.Application

    ''' <summary>
    ''' 初期化処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PD_ChColor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ibCnt As Integer = 0
        ' Hides the result tab at startup; it is never added back here.
        TabControl1.TabPages.Remove(tabResult)
        Me.Size = My.Settings.MainSize
        Me.TopMost = My.Settings.TopMost
        chkTopMost.Checked = Me.TopMost
        ' 257 rows give two key rows followed by one row per color 0 to 254, so row index minus 2
        ' is the color number; row 5, for example, is color 3.
        dgColor.RowCount = 257
        dgColor.Item("dgiNumber", 0).Value = BYLEVEL_KEY
        dgColor.Item("dgiNumber", 1).Value = BYCELL_KEY

        ' The leading empty item lets btnApply_Click clear the new number on the selected rows.
        cboNewNumberMulti.Items.Add("")
        cboNewNumberMulti.Items.Add(BYLEVEL_KEY)
        cboNewNumberMulti.Items.Add(BYCELL_KEY)

        For ibCnt = 2 To 256
            dgColor.Item("dgiNumber", ibCnt).Value = ibCnt - 2

            'マルチセル適用用に自動設定する事とする
            cboNewNumberMulti.Items.Add(ibCnt - 2)
        Next

    End Sub

    ''' <summary>
    ''' ファイルオープン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsiFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiFileOpen.Click
        Dim ibCnt As Integer = 0
        Dim baFileName() As String
        If (OFD1.ShowDialog <> Windows.Forms.DialogResult.OK) Then
            Exit Sub
        End If
        ' Every chosen file is appended as a checked row, including files already in the list.
        baFileName = OFD1.FileNames
        For ibCnt = 0 To baFileName.GetUpperBound(0)
            dgFile.RowCount += 1
            dgFile.Item("dgiFileName", dgFile.RowCount - 1).Value = Path.GetFileName(baFileName(ibCnt))
            dgFile.Item("dgiFilePath", dgFile.RowCount - 1).Value = baFileName(ibCnt)
            dgFile.Item("dgiFunction", dgFile.RowCount - 1).Value = True
        Next
        ssiMessage.Text = "ファイルを追加しました"
    End Sub

    ''' <summary>
    ''' ドラッグアンドドロップ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgFile_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgFile.DragDrop
        Dim ibCnt As Integer = 0
        Dim baFileName() As String

        baFileName = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' Sorting makes rows from a multi-file drop appear in path order. Files other than DGN,
        ' DWG or DXF are skipped silently.
        Array.Sort(baFileName)

        For ibCnt = 0 To baFileName.GetUpperBound(0)
            If (Path.GetExtension(baFileName(ibCnt)).ToLower <> ".dgn") And _
             (Path.GetExtension(baFileName(ibCnt)).ToLower <> ".dwg") And _
              (Path.GetExtension(baFileName(ibCnt)).ToLower <> ".dxf") Then
                Continue For
            End If
            dgFile.RowCount += 1
            dgFile.Item("dgiFileName", dgFile.RowCount - 1).Value = Path.GetFileName(baFileName(ibCnt))
            dgFile.Item("dgiFilePath", dgFile.RowCount - 1).Value = baFileName(ibCnt)
            dgFile.Item("dgiFunction", dgFile.RowCount - 1).Value = True
        Next
        ssiMessage.Text = "ファイルを追加しました"
    End Sub

    Private Sub dgFile_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgFile.DragEnter
        'マウスカーソルの形をドラッグアンドドロップ用にする
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' dgFile消去
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsiClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiClear.Click
        dgFile.RowCount = 0
    End Sub

    ''' <summary>
    ''' 選択中の行の変更する色番号の一括設定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Writes the combo box text as typed without checking it; validation happens only in
        ' btnExecute_Click.
        For Each impRow As DataGridViewRow In dgColor.SelectedRows
            impRow.Cells("dgiNewNumber").Value = cboNewNumberMulti.Text
        Next
    End Sub

    ''' <summary>
    ''' 選択中のファイルをMicroStationで開く
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOpenChangeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenChangeFile.Click
        If dgFile.SelectedRows.Count = 0 Then Exit Sub
        MSApp = New MicroStationDGN.Application
        MSApp.Visible = True
        ' Only the first selected row is opened. MsdV7Action.AskUser lets MicroStation prompt for
        ' V7-format files, because the auto-answer handler is not registered here.
        MSApp.OpenDesignFile(dgFile.SelectedRows(0).Cells("dgiFilePath").Value.ToString, False, MicroStationDGN.MsdV7Action.msdV7ActionAskUser)
        MSApp = Nothing
    End Sub

    ''' <summary>
    ''' 選択中のファイルをMicroStationで開く
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOpenResultFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenResultFile.Click
        If dgResult.SelectedRows.Count = 0 Then Exit Sub
        MSApp = New MicroStationDGN.Application
        MSApp.Visible = True
        MSApp.OpenDesignFile(dgResult.SelectedRows(0).Cells("dgiResultFilePath").Value.ToString, False, MicroStationDGN.MsdV7Action.msdV7ActionAskUser)
        MSApp = Nothing
    End Sub

    ''' <summary>
    ''' 実行
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        Dim flgError As Boolean = False
        Dim ibCnt As Integer
        Dim impRow As DataGridViewRow
        Dim strData As String = String.Empty
        ibCnt = 0

        'ファイルが選択されていない場合
        If dgFile.Rows.Count <= 0 Then
            MessageBox.Show("処理するファイルを追加してください", "注意", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ssiMessage.Text = "レディ"
            Exit Sub
        End If

        '不正文字(全色共通)
        For Each impRow In dgColor.Rows
            ' Each pass first resets every row to white, so red marks only the errors found by
            ' this check.
            impRow.DefaultCellStyle.BackColor = Color.White
            If impRow.Cells("dgiNewNumber").Value Is Nothing OrElse impRow.Cells("dgiNewNumber").Value.ToString = "" Then
                Continue For
            End If

            ' Storing the upper-cased text back means that a value such as "bycell" becomes
            ' "BYCELL", the exact form ChangeColor's Select Case compares against.
            strData = impRow.Cells("dgiNewNumber").Value.ToString.ToUpper()
            impRow.Cells("dgiNewNumber").Value = strData

            '特殊処理分岐
            If strData = BYLEVEL_KEY Or strData = BYCELL_KEY Then
                '処理なし
                Continue For
            End If

            ' ibCnt is used only as the parse target here. A value such as "255" or "-1" parses
            ' but fails the range test, so the row is marked red.
            If Integer.TryParse(strData, ibCnt) AndAlso (ibCnt >= 0 And ibCnt <= MAX_COLOR) Then
                Continue For
            End If
            impRow.DefaultCellStyle.BackColor = Color.Red
            flgError = True
        Next
        If flgError Then
            MessageBox.Show("不正な文字があります。赤いセルの文字を訂正してください", "注意", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ssiMessage.Text = "レディ"
            Exit Sub
        End If

        '実行開始
        Call ChangeColor()
    End Sub

    ''' <summary>
    ''' 色番号の変更
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChangeColor()
        Dim ipElementScanCriteria As New MicroStationDGN.ElementScanCriteria
        Dim ibCnt As Integer
        Dim ipOldColor As Integer
        Dim ipNewColor As Integer
        Dim ipElement As MicroStationDGN.ElementEnumerator
        ibCnt = 0
        ipOldColor = 0
        ipNewColor = 0

        ssiMessage.Text = "処理中です..."
        ' The progress bar counts every file row. It advances before the checkbox test, so
        ' unchecked files still move it forward.
        ssiProgress.Maximum = dgFile.RowCount
        ssiProgress.Value = 0
        ssiProgress.Visible = True
        ssMain.Refresh()

        'MicroStationオープン
        MSApp = New MicroStationDGN.Application
        ' Registering the form routes MicroStation's modal dialogs to OnDialogOpened for the rest
        ' of the batch, so the run does not stop waiting for user input.
        MSApp.AddModalDialogEventsHandler(Me)
        MSApp.Visible = True


        For Each impDgvRow As DataGridViewRow In dgFile.Rows
            Try
                ssiProgress.Value += 1
                ssMain.Refresh()

                ' The checkbox cell holds a Boolean whose text is "True" or "False"; unchecked
                ' rows are skipped.
                If Boolean.Parse(impDgvRow.Cells("dgiFunction").Value.ToString) = False Then Continue For

                ' Each file is opened into the same MicroStation instance and becomes its active
                ' design file, and the scans below run against its active model.
                MSApp.OpenDesignFile(impDgvRow.Cells("dgiFilePath").Value.ToString, False, MicroStationDGN.MsdV7Action.msdV7ActionAskUser)

                ' Mappings run in grid order on the same model. An element recolored by an earlier
                ' row is skipped by later rows, so 1→2 and 2→1 swap the two colors.
                Dim ipDone As New HashSet(Of Long)
                For Each impRow As DataGridViewRow In dgColor.Rows
                    If impRow.Cells("dgiNewNumber").Value Is Nothing OrElse impRow.Cells("dgiNewNumber").Value.ToString = "" Then
                        Continue For
                    End If

                    'マルチセル適用用追加項目
                    Select Case impRow.Cells("dgiNumber").Value.ToString
                        ' Key rows are turned into MicroStation's special color values, so that
                        ' by-level or by-cell elements can be matched and assigned like numbered
                        ' colors.
                        Case BYLEVEL_KEY
                            ipOldColor = MSApp.ByLevelColor()
                        Case BYCELL_KEY
                            ipOldColor = MSApp.ByCellColor()
                        Case Else
                            ipOldColor = Integer.Parse(impRow.Cells("dgiNumber").Value.ToString)
                    End Select

                    'マルチセル適用用追加項目
                    Select Case impRow.Cells("dgiNewNumber").Value.ToString
                        Case BYLEVEL_KEY
                            ipNewColor = MSApp.ByLevelColor()
                        Case BYCELL_KEY
                            ipNewColor = MSApp.ByCellColor()
                        Case Else
                            ipNewColor = Integer.Parse(impRow.Cells("dgiNewNumber").Value.ToString)
                    End Select

                    ' One criteria object is reused for every mapping; excluding all colors first
                    ' clears the previous row's color before only the old color is included.
                    ipElementScanCriteria.ExcludeAllColors()
                    ipElementScanCriteria.IncludeColor(ipOldColor)
                    ipElement = MSApp.ActiveModelReference.Scan(ipElementScanCriteria)

                    Do While ipElement.MoveNext
                        ' HashSet.Add returns False for an ID already in the set, which is how an
                        ' element recolored earlier in this file is skipped.
                        If Not ipDone.Add(ipElement.Current.ID) Then Continue Do
                        ipElement.Current.Color = ipNewColor
                        ipElement.Current.Rewrite()
                        ibCnt += 1
                    Loop
                Next
                ' Changes are saved before closing, so each successful file is written before the
                ' next one is opened.
                MSApp.ActiveDesignFile.Save()
                MSApp.ActiveDesignFile.Close()

                ' Unchecking a finished file means that a rerun after a failure skips files that
                ' were already recolored and marks this one with ○.
                impDgvRow.Cells("dgiFunction").Value = False
                impDgvRow.Cells("dgiResult").Value = "○"
            Catch ex As Exception
                MessageBox.Show("エラーが発生しました。現在のファイルの処理を中断します", "中断", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MessageBox.Show(ex.ToString, "エラー内容", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' A failure marks only the current file with ×, shuts MicroStation down and stops
                ' the batch. Files finished earlier keep their saved changes and stay unchecked.
                impDgvRow.Cells("dgiResult").Value = "×"
                MSApp.Quit()
                ssiMessage.Text = "レディ"
                ssiProgress.Visible = False
                Exit Sub
            End Try
        Next
        MSApp.Quit()
        ssiMessage.Text = "色の変更が完了しました"
        MessageBox.Show("色の変更が完了しました", "完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ssiProgress.Visible = False
        '実行終了

    End Sub

    Private Sub chkTopMost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTopMost.CheckedChanged
        Me.TopMost = chkTopMost.Checked
    End Sub

    Private Sub tsiSaveSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiSaveSetting.Click
        If (sfdSetting.ShowDialog <> Windows.Forms.DialogResult.OK) Then
            Exit Sub
        End If

        If Not File.Exists(sfdSetting.FileName) Then
            File.Create(sfdSetting.FileName).Close()
        End If

        ' Writes one line per color-grid row in row order, with an empty line for an empty cell.
        ' Line n therefore maps back to row n when ReadSetting loads the file.
        Using sw As New StreamWriter(sfdSetting.FileName, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
            For Each impDgvRow As DataGridViewRow In dgColor.Rows
                If impDgvRow.Cells("dgiNewNumber").Value IsNot Nothing Then
                    sw.Write(impDgvRow.Cells("dgiNewNumber").Value.ToString)
                End If
                sw.WriteLine()
            Next
        End Using

        ssiMessage.Text = "設定ファイルを保存しました"
    End Sub

    Private Sub tsiOpenSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiOpenSetting.Click
        If Me.ofdSetting.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        Call ReadSetting(ofdSetting.FileName)
    End Sub

    Private Sub dgColor_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgColor.DragDrop
        Dim baFileName() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        Array.Sort(baFileName)

        ' Only the first dropped path, in sorted order, is used, and only when it has the .set
        ' extension.
        If baFileName.GetLength(0) <= 0 Then Exit Sub
        If Path.GetExtension(baFileName(0)).ToLower <> ".set" Then Exit Sub
        Call ReadSetting(baFileName(0))
    End Sub

    Private Sub dgColor_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgColor.DragEnter
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub ReadSetting(ByVal fileName As String)
        Dim ibCnt As Integer = 0
        Dim strData As String = String.Empty

        ' Uses the same Shift_JIS encoding as tsiSaveSetting_Click. Line n goes into row n's
        ' new-number cell, and an empty line becomes an empty cell, which ChangeColor treats as no
        ' mapping.
        Using sr As New StreamReader(fileName, System.Text.Encoding.GetEncoding("Shift_JIS"))
            While sr.Peek >= 0
                strData = sr.ReadLine
                dgColor.Item("dgiNewNumber", ibCnt).Value = strData
                ibCnt += 1
            End While
        End Using
    End Sub

    Private Sub cmiVisibleFilePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmiVisibleFilePath.Click
        dgFile.Columns("dgiFilePath").Visible = cmiVisibleFilePath.Checked
    End Sub

    Private Sub PD_ChColor_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Restoring the normal state first makes Size report the normal window bounds, so a
        ' minimized or maximized size is not stored in the settings.
        Me.WindowState = FormWindowState.Normal
        My.Settings.TopMost = Me.TopMost
        My.Settings.MainSize = Me.Size
    End Sub

    Private Sub tsiHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiHelp.Click
        Try
            ' Opens the PDF found next to the executable with the shell's default handler; any
            ' failure is only shown as a message.
            System.Diagnostics.Process.Start(Path.Combine(My.Application.Info.DirectoryPath, "Torisetsu.pdf"))
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Required by the interface; it needs no action because OnDialogOpened has already supplied
    ''' the answer.
    ''' </summary>
    Public Sub OnDialogClosed(ByVal DialogBoxName As String, ByVal DialogResult As MicroStationDGN.MsdDialogBoxResult) Implements MicroStationDGN.IModalDialogEvents.OnDialogClosed

    End Sub

    Public Sub OnDialogOpened(ByVal DialogBoxName As String, ByRef DialogResult As MicroStationDGN.MsdDialogBoxResult) Implements MicroStationDGN.IModalDialogEvents.OnDialogOpened
        ' Every modal dialog MicroStation opens during the batch is answered Yes through the ByRef
        ' argument, whatever the dialog's name.
        DialogResult = MicroStationDGN.MsdDialogBoxResult.msdDialogBoxResultYes
    End Sub
End Class
