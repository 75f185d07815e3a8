' Stand-in for the CAD host's mechanical application and geometry objects (not the real host):
' the mechanical utility's picks read an entity's id from standard input.
Imports System.Runtime.InteropServices

Namespace AcadmAuto
    ''' <summary>Geometry handed on from a pick: here the picked drawing object itself.</summary>
    Public Interface IMcadGeometry
    End Interface
End Namespace
