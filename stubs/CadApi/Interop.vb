' Stand-in for the CAD host's automation objects (not the real host): the running application,
' its one drawing, the prompts on standard input and output, and the drawing objects.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Interop.Common

Namespace Autodesk.AutoCAD.Interop
    <ProgId("AutoCAD.Application.25")>
    Public Class AcadApplication
        ''' <summary>The application that GetObject attaches to: the last one made.</summary>
        Friend Shared Property Running As AcadApplication
        Private ReadOnly interfaceObjects As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Property ActiveDocument As AcadDocument

        Public Sub New()
            ActiveDocument = New AcadDocument(Me)
            Running = Me
        End Sub

        ''' <summary>The application's single instance of the stand-in class with that ProgId.</summary>
        Public Function GetInterfaceObject(progId As String) As Object
            If Not interfaceObjects.ContainsKey(progId) Then
                Dim type As Type = GetType(AcadApplication).Assembly.GetTypes().FirstOrDefault(
                    Function(t) t.GetCustomAttributes(GetType(ProgIdAttribute), False).Cast(Of ProgIdAttribute)().Any(
                        Function(a) String.Equals(a.Value, progId, StringComparison.OrdinalIgnoreCase)))
                If type Is Nothing Then Throw New COMException("Problem in loading application")
                interfaceObjects(progId) = Activator.CreateInstance(type, Me)
            End If
            Return interfaceObjects(progId)
        End Function
    End Class

    Public Class AcadDocument
        Public ReadOnly Property Application As AcadApplication
        Public ReadOnly Property ModelSpace As AcadModelSpace
        Public ReadOnly Property Utility As AcadUtility
        ''' <summary>
        ''' Setting ActiveSpace here only stores the value, unlike the host, where setting it
        ''' switches the drawing between model space and paper space.
        ''' </summary>
        Public Property ActiveSpace As AcActiveSpace = AcActiveSpace.acModelSpace
        ''' <summary>Regen draws nothing here; it only counts.</summary>
        Public Property RegenCount As Integer

        Friend Sub New(app As AcadApplication)
            Application = app
            ModelSpace = New AcadModelSpace(Me)
            Utility = New AcadUtility(Me)
        End Sub

        Public Sub Regen(which As AcRegenType)
            RegenCount += 1
        End Sub
    End Class

    ''' <summary>Each prompt writes its text to standard output and reads one line of standard input; an empty line or the end of input cancels.</summary>
    Public Class AcadUtility
        Private ReadOnly document As AcadDocument

        Friend Sub New(document As AcadDocument)
            Me.document = document
        End Sub

        ''' <summary>
        ''' The stub ignores the Point argument, while the host draws a rubber-band line from that
        ''' base point as the user picks.
        ''' </summary>
        Public Function GetPoint(Optional Point As Object = Nothing, Optional Prompt As Object = Nothing) As Object
            Return ParsePoint(Ask(Prompt))
        End Function

        ''' <summary>
        ''' The stub ignores Point here too and reads only a typed number, while the host can also
        ''' measure from that base point to a second picked point.
        ''' </summary>
        Public Function GetDistance(Optional Point As Object = Nothing, Optional Prompt As Object = Nothing) As Double
            Return Number(Ask(Prompt))
        End Function

        Public Sub GetEntity(ByRef PickedObject As Object, ByRef PickedPoint As Object, Optional Prompt As Object = Nothing)
            Dim entity As AcadEntity = Nothing
            PickedPoint = ReadPick(Prompt, entity)
            PickedObject = entity
        End Sub

        Public Sub Prompt(Message As String)
            Console.WriteLine(Message)
        End Sub

        Private Shared Function Ask(prompt As Object) As String
            Console.WriteLine(prompt)
            Dim line As String = Console.In.ReadLine()
            If String.IsNullOrWhiteSpace(line) Then Throw New COMException("Function cancelled")
            Return line.Trim()
        End Function

        Private Shared Function ParsePoint(text As String) As Double()
            Dim point(2) As Double
            Dim parts As String() = text.Split(","c)
            If parts.Length < 2 OrElse parts.Length > 3 Then Throw New COMException("Invalid point")
            For i As Integer = 0 To parts.Length - 1
                point(i) = Number(parts(i))
            Next
            Return point
        End Function

        ''' <summary>Input that is not a number fails as a cancelled prompt does.</summary>
        Private Shared Function Number(text As String) As Double
            Dim value As Double
            If Not Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, value) Then Throw New COMException("Not a number: " & text)
            Return value
        End Function

        ''' <summary>Reads an entity's id, optionally followed by the pick point ("7 2,3"); returns that point.</summary>
        Friend Function ReadPick(prompt As Object, ByRef entity As AcadEntity) As Double()
            Dim parts As String() = Ask(prompt).Split(New Char() {" "c}, 2, StringSplitOptions.RemoveEmptyEntries)
            Dim id As Long = Number(parts(0).TrimStart("#"c))
            entity = document.ModelSpace.Find(id)
            If entity Is Nothing Then Throw New COMException("No object with id " & id)
            Return If(parts.Length > 1, ParsePoint(parts(1)), New Double(2) {})
        End Function
    End Class
End Namespace

Namespace Autodesk.AutoCAD.Interop.Common
    Public Enum AcRegenType
        acActiveViewport = 0
        acAllViewports = 1
    End Enum

    Public Enum AcActiveSpace
        acPaperSpace = 0
        acModelSpace = 1
    End Enum

    Public Class AcadModelSpace
        Implements IEnumerable
        Private ReadOnly document As AcadDocument
        Private ReadOnly entities As New List(Of AcadEntity)
        Private nextId As Long = 1

        Friend Sub New(document As AcadDocument)
            Me.document = document
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return entities.ToList().GetEnumerator()
        End Function

        Friend Function Add(Of T As AcadEntity)(entity As T) As T
            entity.ObjectID = nextId
            entity.Document = document
            nextId += 1
            entities.Add(entity)
            Return entity
        End Function

        ''' <summary>The object with that id; Nothing when there is none.</summary>
        Friend Function Find(id As Long) As AcadEntity
            Return entities.FirstOrDefault(Function(e) e.ObjectID = id)
        End Function

        Friend Sub Remove(entity As AcadEntity)
            entities.Remove(entity)
        End Sub

        ''' <summary>
        ''' The stub accepts any array of doubles without checking its length, unlike the host,
        ''' which needs at least two x,y vertex pairs.
        ''' </summary>
        Public Function AddLightWeightPolyline(VerticesList As Object) As AcadLWPolyline
            Return Add(New AcadLWPolyline With {.Coordinates = AcadEntity.Copy(VerticesList)})
        End Function

        ''' <summary>
        ''' The stub stores the radius unchecked, while the host rejects a radius that is not
        ''' positive.
        ''' </summary>
        Public Function AddCircle(Center As Object, Radius As Double) As AcadCircle
            Return Add(New AcadCircle With {.Center = AcadEntity.Copy(Center), .Radius = Radius})
        End Function

        Public Function AddLine(StartPoint As Object, EndPoint As Object) As AcadLine
            Return Add(New AcadLine With {.StartPoint = AcadEntity.Copy(StartPoint), .EndPoint = AcadEntity.Copy(EndPoint)})
        End Function

        ''' <summary>Makes the stand-in symbol class registered under that class name.</summary>
        Public Function AddCustomObject(ClassName As String) As Object
            Select Case ClassName
                Case "AcmSectionLine"
                    Return Add(New SymBBAuto.McadSectionLine())
                Case "AcmTaper"
                    Return Add(New SymBBAuto.McadTaper())
                Case "AmdtEdge"
                    Return Add(New SymBBAuto.McadEdge())
                Case "AmdtNote"
                    Return Add(New SymBBAuto.McadNote())
                Case "AmdtDetailSym"
                    Return Add(New SymBBAuto.McadDetailSymbol())
                Case "AcmDatumTarget"
                    Return Add(New SymBBAuto.McadDatumTarget())
                Case Else
                    Throw New COMException("Unknown custom object class " & ClassName)
            End Select
        End Function
    End Class

    ''' <summary>Every drawing object; picked geometry is handed on as itself.</summary>
    Public Class AcadEntity
        Implements AcadmAuto.IMcadGeometry
        Public Property ObjectID As Long
        Friend Property Document As AcadDocument

        ''' <summary>
        ''' Update has an empty body in this stub, while in the host it redraws the object on
        ''' screen.
        ''' </summary>
        Public Sub Update()
        End Sub

        Public Sub Delete()
            Document.ModelSpace.Remove(Me)
        End Sub

        ''' <summary>Arrays cross COM by value: the object keeps its own copy.</summary>
        Friend Shared Function Copy(points As Object) As Double()
            Return CType(points, Double()).Clone()
        End Function
    End Class

    Public Class AcadLWPolyline
        Inherits AcadEntity
        Public Property Coordinates As Double()
        Public Property Closed As Boolean
    End Class

    Public Class AcadCircle
        Inherits AcadEntity
        Public Property Center As Double()
        Public Property Radius As Double
    End Class

    Public Class AcadLine
        Inherits AcadEntity
        Public Property StartPoint As Double()
        Public Property EndPoint As Double()
    End Class
End Namespace
