' Stand-in for the CAD host's symbol manager (not the real host): the standards and symbols that
' the plug-ins make and change. Symbols keep what they are given; nothing is drawn.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common

Namespace SymBBAuto
    <ProgId("SymBBAuto.McadSymbolBBMgr.25")>
    Public Class McadSymbolBBMgr
        Implements IMcadSymbolBBMgr3
        Public ReadOnly Property ScaleAreaMgr As McadScaleAreaMgr
        Public ReadOnly Property StandardMgr As McadStandardMgr = New McadStandardMgr() Implements IMcadSymbolBBMgr3.StandardMgr

        Public Sub New(app As AcadApplication)
            ScaleAreaMgr = New McadScaleAreaMgr(app.ActiveDocument)
        End Sub
    End Class

    Public Interface IMcadSymbolBBMgr3
        ReadOnly Property StandardMgr As McadStandardMgr
    End Interface

    Public Interface IMcadStandardMgr
        ReadOnly Property CurrentStandard As McadStandard
    End Interface

    Public Class McadStandardMgr
        Implements IMcadStandardMgr
        Public ReadOnly Property CurrentStandard As McadStandard = New McadStandard() Implements IMcadStandardMgr.CurrentStandard
    End Class

    Public Interface IMcadStandard4
        ReadOnly Property SymbolStandardsSupported As String()
        ReadOnly Property EdgeStandard As McadEdgeStandard
    End Interface

    ''' <summary>The current standard: one settings object for each kind of symbol.</summary>
    Public Class McadStandard
        Implements IMcadStandard4
        Public ReadOnly Property SectionLineStandard As New McadSectionLineStandard()
        Public ReadOnly Property TaperStandard As New McadTaperStandard()
        Public ReadOnly Property NoteStandard As New McadNoteStandard()
        Public ReadOnly Property EdgeStandard As McadEdgeStandard = New McadEdgeStandard() Implements IMcadStandard4.EdgeStandard
        ''' <summary>The symbol standards that this standard holds; settable so that a test can take one away.</summary>
        Public Property SymbolStandardsSupported As String() = {"AmdtEdgeStd"} Implements IMcadStandard4.SymbolStandardsSupported
    End Class

    ''' <summary>A symbol: its leader, the geometry it is attached to, and its defaults from the current standard.</summary>
    Public Class McadSymbol
        Inherits AcadEntity
        Public Property Leader As Double()
        Public Property AttachedGeometry As AcadmAuto.IMcadGeometry
        Public Property AttachPoint As Double()

        ''' <summary>
        ''' SetToDefaults does nothing in this stub for the taper, edge and datum target symbols,
        ''' which don't override it, while in the host each symbol takes its default settings from
        ''' the current standard.
        ''' </summary>
        Public Overridable Sub SetToDefaults()
        End Sub

        Public Sub AddLeader(points As Object)
            Leader = Copy(points)
        End Sub

        Public Sub AttachGeometry(geometry As Object, point As Object)
            AttachedGeometry = geometry
            AttachPoint = Copy(point)
        End Sub

        Protected Function CurrentStandard() As McadStandard
            Return CType(Document.Application.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25"), McadSymbolBBMgr).StandardMgr.CurrentStandard
        End Function
    End Class

    Public Class McadSectionLineStandard
        Public Property Label As String = "A"
        Public Property ArrowSize As Double = 5
    End Class

    Public Class McadSectionLine
        Inherits McadSymbol
        Public Property StartPoint As Double()
        Public Property EndPoint As Double()
        Public Property Label As String
        Public Property ArrowSize As Double

        Public Overrides Sub SetToDefaults()
            With CurrentStandard().SectionLineStandard
                Label = .Label
                ArrowSize = .ArrowSize
            End With
        End Sub
    End Class

    Public Enum McadTaperDimensionType
        McadTaperDimensionTypePercentage = 0
        McadTaperDimensionTypeRatio = 1
    End Enum

    ''' <summary>In the order of the settings dialog's format list: 1:X, X:1, X.</summary>
    Public Enum McadTaperRatioFormatType
        McadTaperRatioFormatType1X = 0
        McadTaperRatioFormatTypeX1 = 1
        McadTaperRatioFormatTypeX = 2
    End Enum

    Public Enum McadTaperSlopeSymType
        mcadTaper = 0
        mcadTaper2 = 1
        mcadSlope = 2
        mcadSlope2 = 3
    End Enum

    Public Enum McadOrientation
        mcadLeft = 0
        mcadRight = 1
    End Enum

    Public Class McadTaperStandard
        ''' <summary>One 0/1 flag for each taper and slope symbol, in the order of McadTaperSlopeSymType.</summary>
        Public Property OfferedSymbols As Integer() = {1, 1, 1, 1}
        Private dimensionType As McadTaperDimensionType = McadTaperDimensionType.McadTaperDimensionTypeRatio
        Private format As McadTaperRatioFormatType = McadTaperRatioFormatType.McadTaperRatioFormatType1X
        Private separator As String = ":"

        Public Sub GetDimensionType(ByRef type As McadTaperDimensionType, ByRef format As McadTaperRatioFormatType, ByRef separator As String)
            type = dimensionType
            format = Me.format
            separator = Me.separator
        End Sub

        Public Sub SetDimensionType(type As McadTaperDimensionType, format As McadTaperRatioFormatType, separator As String)
            dimensionType = type
            Me.format = format
            Me.separator = separator
        End Sub
    End Class

    Public Class McadTaper
        Inherits McadSymbol
        Public Property SubSymbolType As McadTaperSlopeSymType
        Public Property DisplayString As String
        Public Property Orientation As McadOrientation
        Public Property Inspect As Boolean
    End Class

    Public Class McadEdgeStandard
        Public Property Revision As String = "2000"
        Public Property FullList As Boolean = True
        Public Property AllAroundAllowed As Boolean = True
        Public Property StandardNumAllowed As Boolean = True
    End Class

    Public Enum McadUndefinedSize
        acmsUndefSizeNone = 0
        acmsUndefSizeBur = 1
        acmsUndefSizeNoBur = 2
    End Enum

    Public Enum McadUndefinedSizeDirection
        acmsUndefSizeTop = 0
        acmsUndefSizeSide = 1
    End Enum

    Public Interface IMcadEdge
        Sub SetToDefaults()
        Sub AddLeader(points As Object)
        Sub AttachGeometry(geometry As Object, point As Object)
    End Interface

    Public Class McadEdge
        Inherits McadSymbol
        Implements IMcadEdge
        Private upper As String
        Private lower As String
        Public Property Origin As Double()
        Public Property SignValue As McadUndefinedSize
        Public Property NewSymbolRev As Boolean
        Public Property Majority As Boolean
        Public Property AllAround As Boolean
        Public Property StandardNumber As Boolean
        Public Property Direction As Boolean
        Public Property UndefsizeDirection As McadUndefinedSizeDirection

        ''' <summary>The boundaries are text: empty, or a number.</summary>
        Public Property MaxValue As String
            Get
                Return upper
            End Get
            Set(value As String)
                upper = Boundary(value)
            End Set
        End Property

        Public Property MinValue As String
            Get
                Return lower
            End Get
            Set(value As String)
                lower = Boundary(value)
            End Set
        End Property

        Private Shared Function Boundary(text As String) As String
            If text <> "" AndAlso Not Double.TryParse(text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Nothing) Then
                Throw New COMException("Not a number: " & text)
            End If
            Return text
        End Function

        Private Sub EdgeDefaults() Implements IMcadEdge.SetToDefaults
            SetToDefaults()
        End Sub

        Private Sub EdgeLeader(points As Object) Implements IMcadEdge.AddLeader
            AddLeader(points)
        End Sub

        Private Sub EdgeGeometry(geometry As Object, point As Object) Implements IMcadEdge.AttachGeometry
            AttachGeometry(geometry, point)
        End Sub
    End Class

    Public Enum McadAlignmentType
        mcadAlignLeft = 0
        mcadAlignCenter = 1
        mcadAlignRight = 2
    End Enum

    Public Enum McadNoteAttachPointType
        mcadNoteAttachPointMiddleTopLine = 0
        mcadNoteAttachPointBottomTopLine = 1
        mcadNoteAttachPointMiddleAllText = 2
        mcadNoteAttachPointMiddleCenter = 3
        mcadNoteAttachPointMiddleBottomLine = 4
        mcadNoteAttachPointTopLineReference = 5
        MCadNoteAttachPointTtopLineReference = 6
    End Enum

    Public Enum McadNoteTemplateGroupType
        mcadNoteNoTemplateGroup = 0
        mcadNoteTemplateHoleDrilled = 1
        mcadNoteTemplateHoleCounterBored = 2
        mcadNoteTemplateHoleCountersink = 3
        mcadNoteTemplateFillet = 4
        mcadNoteTemplateChamfer = 5
        mcadNoteTemplatePattern = 6
        mcadNoteTemplatePart = 7
        mcadNoteTemplateOther = 8
    End Enum

    Public Class McadNote
        Inherits McadSymbol
        Public Property Origin As Double()
        Public Property NoteText As String
        Public Property TextAlignment As McadAlignmentType
        Public Property LeaderAttachPoint As McadNoteAttachPointType
        Public Property Landing As Boolean

        Public Overrides Sub SetToDefaults()
            With CurrentStandard().NoteStandard
                LeaderAttachPoint = .LeaderAttachPoint
                Landing = .Landing
            End With
        End Sub

        Public Sub CreateNoteText(text As String)
            NoteText = text
        End Sub
    End Class

    ''' <summary>
    ''' The note defaults and the note templates: named texts in template groups, the default one
    ''' first. A group is passed as an array whose first item is the group; Nothing is the group
    ''' of the other templates.
    ''' </summary>
    Public Class McadNoteStandard
        Public Property LeaderAttachPoint As McadNoteAttachPointType = McadNoteAttachPointType.mcadNoteAttachPointMiddleTopLine
        Public Property Landing As Boolean = True
        Private compatibleGroups As Integer()
        Private ReadOnly templates As New Dictionary(Of McadNoteTemplateGroupType, List(Of String())) From {
            {McadNoteTemplateGroupType.mcadNoteTemplateHoleDrilled, New List(Of String()) From {New String() {"DRILL", "DRILL THRU"}}},
            {McadNoteTemplateGroupType.mcadNoteTemplateOther, New List(Of String()) From {New String() {"NOTE", "SEE NOTE"}}}}

        ''' <summary>The template groups that fit the note's attached geometry: the hole groups for a circle, none for anything else.</summary>
        Public Function GetFeatureTypes(note As McadNote) As Integer()
            If TypeOf note.AttachedGeometry Is AcadCircle Then
                Return {McadNoteTemplateGroupType.mcadNoteTemplateHoleDrilled, McadNoteTemplateGroupType.mcadNoteTemplateHoleCounterBored, McadNoteTemplateGroupType.mcadNoteTemplateHoleCountersink}
            End If
            Return Nothing
        End Function

        Public Sub SetCompatibilityCondition(groups As Integer())
            compatibleGroups = groups
        End Sub

        ''' <summary>The compatible group at that index; Nothing (the other templates) when there is none.</summary>
        Public Function GetTemplateGroup(index As Integer, compatible As Boolean) As Object
            If compatibleGroups Is Nothing OrElse index > compatibleGroups.Length - 1 Then Return Nothing
            Return New Integer() {compatibleGroups(index)}
        End Function

        Private Function Group(groups As Object) As List(Of String())
            Dim type As McadNoteTemplateGroupType = McadNoteTemplateGroupType.mcadNoteTemplateOther
            If groups IsNot Nothing Then type = CType(groups, Array).GetValue(0)
            If Not templates.ContainsKey(type) Then templates(type) = New List(Of String())
            Return templates(type)
        End Function

        Private Function Template(groups As Object, name As String) As String()
            Return Group(groups).First(Function(t) t(0) = name)
        End Function

        ''' <summary>The group's template names, the default first; Nothing when it has none.</summary>
        Public Function GetAllTemplates(groups As Object) As String()
            If Group(groups).Count = 0 Then Return Nothing
            Return Group(groups).Select(Function(t) t(0)).ToArray()
        End Function

        Public Function GetTemplateValue(groups As Object, name As String) As String
            Return Template(groups, name)(1)
        End Function

        Public Sub AddTemplate(groups As Object, name As String, text As String, asDefault As Boolean)
            Group(groups).Insert(If(asDefault, 0, Group(groups).Count), New String() {name, text})
        End Sub

        Public Sub DeleteTemplate(groups As Object, name As String)
            Group(groups).Remove(Template(groups, name))
        End Sub

        Public Sub SetToDefaultTemplate(groups As Object, name As String)
            Dim found As String() = Template(groups, name)
            Group(groups).Remove(found)
            Group(groups).Insert(0, found)
        End Sub

        Public Sub RenameTemplate(groups As Object, oldName As String, newName As String)
            Template(groups, oldName)(0) = newName
        End Sub
    End Class

    Public Class McadDetailSymbol
        Inherits McadSymbol
        Public Property SourceGeometry As AcadEntity
        Public Property DetailScale As Double
        Public Property ShowAnnotationLeader As Boolean
        Public Property LabelPattern As String
        Public Property LabelName As String
        Public Property LabelPoint As Double()

        ''' <summary>The detail's boundary: a circle or a closed polyline.</summary>
        Public Sub SetSourceGeometry(boundary As AcadEntity)
            If Not (TypeOf boundary Is AcadCircle OrElse (TypeOf boundary Is AcadLWPolyline AndAlso CType(boundary, AcadLWPolyline).Closed)) Then
                Throw New COMException("The source geometry must be a circle or a closed polyline")
            End If
            SourceGeometry = boundary
        End Sub

        Public Sub CreateLabelEntity(point As Object)
            LabelPoint = Copy(point)
        End Sub
    End Class

    Public Enum McadTargetType
        acmTargetNone = 0
        acmTargetPoint = 1
        acmTargetLine = 2
        acmTargetRectangle = 3
        acmTargetCircle = 4
        acmTargetFistMate = 5
    End Enum

    Public Enum McadAttachPosition
        acmAttachToLL = 0
    End Enum

    Public Class McadDatumTarget
        Inherits McadSymbol
        Private origin As Double()
        Private lineEnd As Double()
        Public Property TargetType As McadTargetType
        Public Property DimensionValue As String
        Public Property DatumValue As String
        Public Property CircleRadius As Double
        Public Property AttachedTarget As McadDatumTarget
        Public Property AttachPosition As McadAttachPosition

        Public Property TargetOrigin As Double()
            Get
                Return origin
            End Get
            Set(value As Double())
                origin = Copy(value)
            End Set
        End Property

        Public Property LineEndPoint As Double()
            Get
                Return lineEnd
            End Get
            Set(value As Double())
                lineEnd = Copy(value)
            End Set
        End Property

        Public Sub SetTargetAttach(target As McadDatumTarget, position As McadAttachPosition)
            AttachedTarget = target
            AttachPosition = position
        End Sub
    End Class

    Public Enum McadScaleType
        MCAD_SCALEAREA_TYPE_MODELLER = 0
        MCAD_SCALEAREA_TYPE_RULE_BASED = 1
    End Enum

    Public Class McadScaleAreaMgr
        Private ReadOnly document As AcadDocument

        Friend Sub New(document As AcadDocument)
            Me.document = document
        End Sub

        ''' <summary>A scale area owned by that closed polyline; Nothing for any other entity.</summary>
        Public Function CreateScaleArea(ownerId As Long) As McadScaleArea
            Dim owner As AcadLWPolyline = TryCast(document.ModelSpace.Find(ownerId), AcadLWPolyline)
            If owner Is Nothing OrElse Not owner.Closed Then Return Nothing
            Return document.ModelSpace.Add(New McadScaleArea With {.Owner = owner})
        End Function

        ''' <summary>The scale area owned by that entity; Nothing when there is none.</summary>
        Public Function FindScaleArea(id As Long) As McadScaleArea
            Return document.ModelSpace.OfType(Of McadScaleArea)().FirstOrDefault(Function(a) a.Owner.ObjectID = id)
        End Function
    End Class

    Public Class McadScaleArea
        Inherits AcadEntity
        Public Property Owner As AcadEntity
        Public Property ScaleType As McadScaleType
        Public Property TextScalingFactor As Double = 1
        Public Property LengthScalingFactor As Double = 1
        Public Property BasicScale As Boolean
        Public Property RescaledObjects As Long()
        Public Property ViewportLayout As String
        Public Property ViewportCenter As Double()
        Public Property Border As Double()

        Public Sub SetBasicScale()
            BasicScale = True
        End Sub

        Public Sub RescaleObjects(objectIDs As Object)
            RescaledObjects = CType(objectIDs, Array).Cast(Of Object)().Select(Function(id) CLng(id)).ToArray()
        End Sub

        Public Sub CreateViewPort(layout As String, center As Object)
            ViewportLayout = layout
            ViewportCenter = Copy(center)
        End Sub

        Public Sub DeleteViewPort()
            ViewportLayout = Nothing
            ViewportCenter = Nothing
        End Sub

        Public Sub MoveBorder(insertionPoint As Object)
            Border = Copy(insertionPoint)
        End Sub
    End Class
End Namespace
