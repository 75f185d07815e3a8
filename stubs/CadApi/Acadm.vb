' Stand-in for the CAD host's mechanical application and geometry objects (not the real host):
' the mechanical utility's picks read an entity's id from standard input.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common

Namespace AcadmAuto
    ''' <summary>Geometry handed on from a pick: here the picked drawing object itself.</summary>
    Public Interface IMcadGeometry
    End Interface

    <ProgId("AcadmAuto.AcadmApplication.25")>
    Public Class AcadmApplication
        Public ReadOnly Property ActiveDocument As IMcadDocument

        Public Sub New(app As AcadApplication)
            ActiveDocument = New McadDocument With {.Utility = New McadUtility(app.ActiveDocument.Utility)}
        End Sub
    End Class

    Public Interface IMcadDocument
        ReadOnly Property Utility As McadUtility
    End Interface

    Friend Class McadDocument
        Implements IMcadDocument
        Public Property Utility As McadUtility Implements IMcadDocument.Utility
    End Class

    Public Enum McadObjectType
        mcadObjGeom = 0
        acmObjSupported = 1
    End Enum

    Public Interface IMcadUtility3
        Function GetObjectFromPick(pick As McadPick) As IMcadGeometry
    End Interface

    Public Class McadUtility
        Implements IMcadUtility3
        Private ReadOnly utility As AcadUtility

        Friend Sub New(utility As AcadUtility)
            Me.utility = utility
        End Sub

        ''' <summary>Reads the picked entity's id and, optionally, its pick point; an empty answer cancels.</summary>
        Public Function Pick(prompt As String, type As McadObjectType, Optional multiple As Boolean = False, Optional keywords As Boolean = False) As McadPick
            Dim entity As AcadEntity = Nothing
            Dim point As Double() = utility.ReadPick(prompt, entity)
            Return New McadPick With {.Entity = entity, .PickPoint = New GEAuto.GePoint With {.X = point(0), .Y = point(1), .Z = point(2)}}
        End Function

        Public Function GetObjectFromPick(pick As McadPick) As IMcadGeometry Implements IMcadUtility3.GetObjectFromPick
            Return pick.Entity
        End Function
    End Class

    Public Class McadPick
        Friend Property Entity As AcadEntity
        Public Property PickPoint As GEAuto.GePoint
    End Class
End Namespace

Namespace GEAuto
    Public Class GePoint
        Public Property X As Double
        Public Property Y As Double
        Public Property Z As Double
    End Class
End Namespace
