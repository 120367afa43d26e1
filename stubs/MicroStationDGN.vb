' Stand-in for the CAD program's automation library MicroStationDGN. The CAD program itself is
' not here; this plain stand-in has only the members that PD_ChColor calls, working on its own
' design files: text files with one element a line, each line the element's color number.
' It prints one line to standard output for each file it opens, saves or closes and when it quits.

Public Enum MsdV7Action
    msdV7ActionAskUser
End Enum

Public Enum MsdDialogBoxResult
    msdDialogBoxResultNo
    msdDialogBoxResultYes
End Enum

Public Interface IModalDialogEvents
    Sub OnDialogOpened(ByVal DialogBoxName As String, ByRef DialogResult As MsdDialogBoxResult)
    Sub OnDialogClosed(ByVal DialogBoxName As String, ByVal DialogResult As MsdDialogBoxResult)
End Interface

Public Class Application
    ' The stand-in's by-level and by-cell colors, outside the element colors 0 to 254.
    Private Const BYLEVEL_COLOR As Integer = 256
    Private Const BYCELL_COLOR As Integer = 257

    Private ReadOnly handlers As New List(Of IModalDialogEvents)

    Public Property Visible As Boolean
    Public Property ActiveDesignFile As DesignFile

    Public ReadOnly Property ActiveModelReference As ModelReference
        Get
            Return ActiveDesignFile.Model
        End Get
    End Property

    Public Function ByLevelColor() As Integer
        Return BYLEVEL_COLOR
    End Function

    Public Function ByCellColor() As Integer
        Return BYCELL_COLOR
    End Function

    Public Sub AddModalDialogEventsHandler(ByVal handler As IModalDialogEvents)
        handlers.Add(handler)
    End Sub

    ''' <summary>
    ''' Reads the file and makes it the active design file. With msdV7ActionAskUser the user is
    ''' asked through the registered dialog handlers; the file opens only on Yes.
    ''' </summary>
    Public Function OpenDesignFile(ByVal FileName As String, ByVal [ReadOnly] As Boolean, ByVal V7Action As MsdV7Action) As DesignFile
        If V7Action = MsdV7Action.msdV7ActionAskUser AndAlso handlers.Count > 0 Then
            Const dialogName As String = "Open design file"
            Dim answer As MsdDialogBoxResult = MsdDialogBoxResult.msdDialogBoxResultNo
            For Each handler As IModalDialogEvents In handlers
                handler.OnDialogOpened(dialogName, answer)
                handler.OnDialogClosed(dialogName, answer)
            Next
            If answer <> MsdDialogBoxResult.msdDialogBoxResultYes Then Return Nothing
        End If
        ActiveDesignFile = New DesignFile(Me, FileName)
        Console.WriteLine("CAD stand-in: opened " & FileName)
        Return ActiveDesignFile
    End Function

    Public Sub Quit()
        ActiveDesignFile = Nothing
        Console.WriteLine("CAD stand-in: quit")
    End Sub
End Class

Public Class DesignFile
    Private ReadOnly owner As Application
    Private ReadOnly fileName As String
    Friend ReadOnly Model As ModelReference

    Friend Sub New(ByVal owner As Application, ByVal fileName As String)
        Me.owner = owner
        Me.fileName = fileName
        Model = New ModelReference(IO.File.ReadAllLines(fileName))
    End Sub

    Public Sub Save()
        IO.File.WriteAllLines(fileName, Model.Colors.ConvertAll(Function(c) c.ToString()))
        Console.WriteLine("CAD stand-in: saved " & fileName)
    End Sub

    Public Sub Close()
        If owner.ActiveDesignFile Is Me Then owner.ActiveDesignFile = Nothing
        Console.WriteLine("CAD stand-in: closed " & fileName)
    End Sub
End Class

Public Class ModelReference
    Friend ReadOnly Colors As List(Of Integer)

    Friend Sub New(ByVal lines() As String)
        Colors = New List(Of Integer)(Array.ConvertAll(lines, Function(line) Integer.Parse(line, Globalization.CultureInfo.InvariantCulture)))
    End Sub

    Public Function Scan(ByVal criteria As ElementScanCriteria) As ElementEnumerator
        Dim found As New List(Of Element)
        For index As Integer = 0 To Colors.Count - 1
            If criteria.Includes(Colors(index)) Then found.Add(New Element(Me, index))
        Next
        Return New ElementEnumerator(found)
    End Function
End Class

Public Class ElementScanCriteria
    ' Nothing means that every color is included.
    Private colors As HashSet(Of Integer)

    Public Sub ExcludeAllColors()
        colors = New HashSet(Of Integer)
    End Sub

    Public Sub IncludeColor(ByVal Color As Integer)
        If colors IsNot Nothing Then colors.Add(Color)
    End Sub

    Friend Function Includes(ByVal Color As Integer) As Boolean
        Return colors Is Nothing OrElse colors.Contains(Color)
    End Function
End Class

Public Class ElementEnumerator
    Private ReadOnly elements As List(Of Element)
    Private position As Integer = -1

    Friend Sub New(ByVal elements As List(Of Element))
        Me.elements = elements
    End Sub

    Public Function MoveNext() As Boolean
        position += 1
        Return position < elements.Count
    End Function

    Public ReadOnly Property Current As Element
        Get
            Return elements(position)
        End Get
    End Property
End Class

Public Class Element
    Private ReadOnly model As ModelReference
    Private ReadOnly index As Integer

    Public Property Color As Integer

    ''' <summary>The element's place in its model, the same in every scan.</summary>
    Public ReadOnly Property ID As Long
        Get
            Return index
        End Get
    End Property

    Friend Sub New(ByVal model As ModelReference, ByVal index As Integer)
        Me.model = model
        Me.index = index
        Color = model.Colors(index)
    End Sub

    ''' <summary>Puts the element's changed color into the model.</summary>
    Public Sub Rewrite()
        model.Colors(index) = Color
    End Sub
End Class
