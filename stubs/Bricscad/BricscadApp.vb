' Stand-in for Bricscad V11's COM interop (BricscadApp), which cannot be had here: not a CAD
' system, only the members iXDim calls. It counts as a running Bricscad V11 while the environment
' variable BRICSCAD_DRAWING is set; the active drawing is the plain-text file that variable names
' (one line per layer and one per entity, tab-separated; README.md gives the format). An entity's
' Update writes the whole drawing back to that file.
Namespace BricscadApp

    Public Class AcadApplication
        Friend Shared ReadOnly Running As New AcadApplication

        Public Property Visible As Boolean
        Public ReadOnly Property Name As String = "Bricscad"
        Public ReadOnly Property Version As String = "17.2"

        ''' <summary>
        ''' Opens the drawing file named by BRICSCAD_DRAWING afresh; fails when it does not exist.
        ''' </summary>
        Public ReadOnly Property ActiveDocument As AcadDocument
            Get
                Return New AcadDocument(Environment.GetEnvironmentVariable("BRICSCAD_DRAWING"))
            End Get
        End Property
    End Class

    Public Class AcadDocument
        Private ReadOnly FileName As String
        Friend ReadOnly Entities As New List(Of AcadEntity)

        Public ReadOnly Property Layers As New AcadLayers
        Public ReadOnly Property SelectionSets As New AcadSelectionSets(Me)
        ''' <summary>
        ''' The drawing's active selection: the entities the user has picked in it (marked "picked"),
        ''' whatever the named selection sets hold.
        ''' </summary>
        Public ReadOnly Property ActiveSelectionSet As AcadSelectionSet
            Get
                Dim picked As New AcadSelectionSet(SelectionSets)
                picked.Items.AddRange(Entities.FindAll(Function(entity) entity.Picked))
                Return picked
            End Get
        End Property

        Friend Sub New(file As String)
            FileName = IO.Path.GetFullPath(file)
            For Each line In IO.File.ReadAllLines(FileName)
                If line.Trim() = "" Then Continue For
                Dim fields = line.Split(ControlChars.Tab)
                If fields(0) = "LAYER" Then
                    Layers.Add(fields(1), New AcadLayer With {.Lock = (fields(2) = "locked")})
                Else
                    Entities.Add(New AcadEntity(Me, fields))
                End If
            Next
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return IO.Path.GetFileName(FileName)
            End Get
        End Property

        Public ReadOnly Property Path As String
            Get
                Return IO.Path.GetDirectoryName(FileName)
            End Get
        End Property

        ''' <summary>The stand-in has no command line: a command is taken and dropped.</summary>
        Public Sub SendCommand(Command As String)
        End Sub

        Friend Sub Save()
            Dim lines As New List(Of String)
            For Each layer In Layers
                lines.Add("LAYER" & ControlChars.Tab & layer.Key & ControlChars.Tab & If(layer.Value.Lock, "locked", "unlocked"))
            Next
            For Each entity In Entities
                lines.Add(entity.ToLine())
            Next
            IO.File.WriteAllLines(FileName, lines)
        End Sub
    End Class

    Public Class AcadLayers
        Inherits Dictionary(Of String, AcadLayer)

        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
    End Class

    Public Class AcadLayer
        Public Property Lock As Boolean
    End Class

    Public Class AcadSelectionSets
        Inherits List(Of AcadSelectionSet)

        Friend ReadOnly Document As AcadDocument

        Friend Sub New(document As AcadDocument)
            Me.Document = document
        End Sub

        Public Overloads Function Add(Name As String) As AcadSelectionSet
            Dim selection As New AcadSelectionSet(Me)
            Add(selection)
            Return selection
        End Function
    End Class

    Public Class AcadSelectionSet
        Implements IEnumerable

        Private ReadOnly Owner As AcadSelectionSets
        Friend ReadOnly Items As New List(Of AcadEntity)

        Friend Sub New(owner As AcadSelectionSets)
            Me.Owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Sub [Select](Mode As BricscadDb.AcSelect, Optional Point1 As Object = Nothing, Optional Point2 As Object = Nothing, _
                            Optional FilterType As Object = Nothing, Optional FilterData As Object = Nothing)
            Fill(FilterType, FilterData)
        End Sub

        ''' <summary>
        ''' Picks every entity that the filter lets through, as if the user had framed the whole
        ''' drawing.
        ''' </summary>
        Public Sub SelectOnScreen(Optional FilterType As Object = Nothing, Optional FilterData As Object = Nothing)
            Fill(FilterType, FilterData)
        End Sub

        ''' <summary>Only DXF group 0 (the entity type) is filtered on.</summary>
        Private Sub Fill(filterType As Object, filterData As Object)
            For Each entity In Owner.Document.Entities
                Dim passes = True
                If filterType IsNot Nothing Then
                    For i = 0 To UBound(filterType)
                        If filterType(i) = 0 AndAlso Not String.Equals(entity.DxfType, CStr(filterData(i)), StringComparison.OrdinalIgnoreCase) Then passes = False
                    Next
                End If
                If passes Then Items.Add(entity)
            Next
        End Sub

        Public Sub Delete()
            Owner.Remove(Me)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Any entity of the drawing; the program reaches its members late-bound. XData is kept as
    ''' one list of groups, each application's run starting with its 1001 name group.
    ''' </summary>
    Public Class AcadEntity
        Private ReadOnly Document As AcadDocument
        Private ReadOnly XTypes As New List(Of Short)
        Private ReadOnly XValues As New List(Of Object)
        Friend ReadOnly DxfType As String
        Friend ReadOnly Picked As Boolean

        Public Property ObjectName As String
        Public Property Layer As String
        Public Property Measurement As Double
        Public Property DecimalSeparator As String
        Public Property TextPrefix As String
        Public Property TextSuffix As String
        Public Property TextColor As BricscadDb.ACAD_COLOR
        Public Property TextOverride As String

        ''' <summary>
        ''' Fields: DXF type, ObjectName, layer, measurement, decimal separator, prefix, suffix,
        ''' text colour, text override, XData ("1001=App|1070=3|..."), "picked" when the user has
        ''' picked it; missing ones are empty.
        ''' </summary>
        Friend Sub New(document As AcadDocument, fields As String())
            Me.Document = document
            ReDim Preserve fields(10)
            DxfType = fields(0)
            ObjectName = fields(1)
            Layer = fields(2)
            Measurement = Val(fields(3))
            DecimalSeparator = fields(4)
            TextPrefix = fields(5)
            TextSuffix = fields(6)
            TextColor = CInt(Val(fields(7)))
            TextOverride = fields(8)
            If fields(9) <> "" Then
                For Each group In fields(9).Split("|"c)
                    Dim parts = group.Split("="c)
                    XTypes.Add(CShort(parts(0)))
                    XValues.Add(If(parts(0) = "1070", CObj(CShort(parts(1))), parts(1)))
                Next
            End If
            Picked = (fields(10) = "picked")
        End Sub

        Friend Function ToLine() As String
            Dim groups As New List(Of String)
            For i = 0 To XTypes.Count - 1
                groups.Add(XTypes(i) & "=" & XValues(i))
            Next
            Return String.Join(ControlChars.Tab, DxfType, ObjectName, Layer, Measurement.ToString(Globalization.CultureInfo.InvariantCulture), _
                               DecimalSeparator, TextPrefix, TextSuffix, CInt(TextColor), TextOverride, String.Join("|", groups)) & If(Picked, ControlChars.Tab & "picked", "")
        End Function

        ''' <summary>Hands back Nothing for both when the entity holds no data of that application.</summary>
        Public Sub GetXData(AppName As String, ByRef XDataType As Object, ByRef XDataValue As Object)
            Dim start = AppStart(AppName)
            If start < 0 Then
                XDataType = Nothing
                XDataValue = Nothing
            Else
                XDataType = XTypes.GetRange(start, AppLength(start)).ToArray()
                XDataValue = XValues.GetRange(start, AppLength(start)).ToArray()
            End If
        End Sub

        ''' <summary>
        ''' Replaces the data of the application named by the first (1001) group; given only that
        ''' group, removes it.
        ''' </summary>
        Public Sub SetXData(XDataType As Object, XDataValue As Object)
            Dim start = AppStart(CStr(XDataValue(0)))
            If start >= 0 Then
                Dim length = AppLength(start)
                XTypes.RemoveRange(start, length)
                XValues.RemoveRange(start, length)
            End If
            If UBound(XDataType) > 0 Then
                For i = 0 To UBound(XDataType)
                    XTypes.Add(CShort(XDataType(i)))
                    XValues.Add(If(XDataType(i) = 1070, CObj(CShort(XDataValue(i))), XDataValue(i)))
                Next
            End If
        End Sub

        Public Sub Update()
            Document.Save()
        End Sub

        Private Function AppStart(appName As String) As Integer
            For i = 0 To XTypes.Count - 1
                If XTypes(i) = 1001 AndAlso String.Equals(CStr(XValues(i)), appName, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Private Function AppLength(start As Integer) As Integer
            Dim length = 1
            While start + length < XTypes.Count AndAlso XTypes(start + length) <> 1001
                length += 1
            End While
            Return length
        End Function
    End Class

End Namespace
