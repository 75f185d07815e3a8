Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.GraphicsSystem
Imports Autodesk.AutoCAD.Interop.Common

' This line is not mandatory, but improves loading performances
<Assembly: Autodesk.AutoCAD.Runtime.ExtensionApplication(GetType(Global.netTitleBorder.netTitleBorder.netTitleBorder))>
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(Global.netTitleBorder.netTitleBorder.CreateCommand))>

' This class is instantiated by Autodesk.AutoCAD.Runtime.ExtensionApplication
' attribute class, which watches for when your managed .dll is loaded to the
' address space of AutoCAD.  It then calls your IExtensionApplication
' implementation Initialize() method.

' If loading interactively using NETLOAD, then your Initialize() method
' is called immediately.  During AutoCAD startup, the Initialize() method
' is called during AutoCAD's Idle event.  This means that if your startup
' library is set in the Autodesk.AutoCAD.Runtime.ExtensionApplication
' attribute declaration, then you are guaranteed that all AutoCAD managed
' code dependencies will be satisfied at the time your Initialize()
' method is called.  This is why all apps are encouraged to use the
' ExtensionApplication attribute to specify a startup class.

Public Class netTitleBorder
    Implements Autodesk.AutoCAD.Runtime.IExtensionApplication

    ''' <summary>
    ''' AutoCAD creates this class through the ExtensionApplication attribute, so it needs a
    ''' public parameterless constructor.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Runs once when the assembly loads. The TitleBorder command does not depend on this
    ''' method because the CommandClass attribute registers it.
    ''' </summary>
    Public Sub Initialize() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Initialize


    End Sub

    ''' <summary>
    ''' Called when AutoCAD shuts down. This class holds nothing that needs releasing.
    ''' </summary>
    Public Sub Terminate() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Terminate


    End Sub
End Class
