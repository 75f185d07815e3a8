' Stand-in for the CAD host's symbol manager (not the real host): the standards and symbols that
' the plug-ins make and change. Symbols keep what they are given; nothing is drawn.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common

Namespace SymBBAuto
    <ProgId("SymBBAuto.McadSymbolBBMgr.25")>
    Public Class McadSymbolBBMgr
        Public ReadOnly Property ScaleAreaMgr As McadScaleAreaMgr

        Public Sub New(app As AcadApplication)
            ScaleAreaMgr = New McadScaleAreaMgr(app.ActiveDocument)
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
            Dim owner As AcadLWPolyline = document.ModelSpace.OfType(Of AcadLWPolyline)().FirstOrDefault(Function(p) p.ObjectID = ownerId)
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
