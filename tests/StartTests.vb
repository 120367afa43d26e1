''' <summary>
''' Runs the program's application framework with seeded settings, then inspects and closes the main
''' form from a timer. Afterwards it rereads the stored settings to prove they were written on exit.
''' </summary>
Public Class StartTests
    ''' <summary>Starts the program through its application framework, as its users do.</summary>
    <Fact>
    Public Sub StartOpensTheMainFormAndSavesItsSettingsOnExit()
        Dim settings = Global.PD_ChColor.My.MySettings.Default
        settings.MainSize = New Size(600, 450)
        settings.TopMost = True
        Dim opened As Global.PD_ChColor.PD_ChColor = Nothing
        ' Application.Run blocks until the main form closes, so this timer, ticking on the same
        ' message loop, is what finds the form, checks it and closes it.
        Dim closer As New Timer With {.Interval = 50, .Enabled = True}
        AddHandler closer.Tick, Sub()
                                    opened = Application.OpenForms.OfType(Of Global.PD_ChColor.PD_ChColor).FirstOrDefault()
                                    If opened Is Nothing Then Return
                                    ' Stopped at once so the checks and the Close run a single
                                    ' time.
                                    closer.Stop()
                                    Assert.Equal(New Size(600, 450), opened.Size)
                                    Assert.True(opened.chkTopMost.Checked)
                                    Assert.Equal(257, opened.dgColor.RowCount)
                                    Assert.Equal({"BYLEVEL", "BYCELL", "0", "254"}, From i In {0, 1, 2, 256} Select CStr(opened.dgColor.Item("dgiNumber", i).Value))
                                    ' One entry more than the 257 grid rows, because an empty
                                    ' choice comes first.
                                    Assert.Equal(258, opened.cboNewNumberMulti.Items.Count)
                                    Assert.Equal({"", "BYLEVEL", "BYCELL", "0", "254"}, From i In {0, 1, 2, 3, 257} Select CStr(opened.cboNewNumberMulti.Items(i)))
                                    Assert.DoesNotContain(opened.tabResult, opened.TabControl1.TabPages.Cast(Of TabPage))
                                    opened.chkTopMost.Checked = False
                                    opened.Size = New Size(620, 470)
                                    opened.Close()
                                End Sub
        Global.PD_ChColor.My.MyProject.Application.Run(New String() {})

        Assert.NotNull(opened)
        ' Reload reads back what was stored, so these values show the changes were saved at exit
        ' and not only held in memory.
        settings.Reload()
        Assert.Equal(New Size(620, 470), settings.MainSize)
        Assert.False(settings.TopMost)
    End Sub
End Class
