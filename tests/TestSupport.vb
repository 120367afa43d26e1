' Shows the form as the program does, answers its message boxes and file dialogs, and keeps
' a folder of files for each test.
Public MustInherit Class FormTestBase
    Implements IDisposable

    Protected ReadOnly form As New Global.PD_ChColor.PD_ChColor
    Protected ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ' Captions of the dialogs answered, in order.
    Protected ReadOnly answered As New List(Of String)
    Private WithEvents answerTimer As New Timer With {.Interval = 50, .Enabled = True}

    Protected Sub New()
        form.Show()
    End Sub

    Private Sub answerTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerTimer.Tick
        For Each dialog As Form In Application.OpenForms
            If dialog.Modal AndAlso dialog.AcceptButton IsNot Nothing Then
                answered.Add(dialog.Text)
                dialog.AcceptButton.PerformClick()
                Return
            End If
        Next
    End Sub

    Protected Function MakeFile(ByVal name As String, ParamArray lines() As String) As String
        Dim filePath As String = Path.Combine(dir, name)
        File.WriteAllLines(filePath, lines)
        Return filePath
    End Function

    ''' <summary>Drops the files on the control, as the mouse does.</summary>
    Protected Shared Sub Drop(ByVal target As Control, ParamArray files() As String)
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {e})
    End Sub

    Protected Sub SetNewColor(ByVal row As Integer, ByVal value As String)
        form.dgColor.Item("dgiNewNumber", row).Value = value
    End Sub

    Protected Function NewColor(ByVal row As Integer) As Object
        Return form.dgColor.Item("dgiNewNumber", row).Value
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        answerTimer.Dispose()
        form.Close()
        Directory.Delete(dir, True)
    End Sub
End Class
