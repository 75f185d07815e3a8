' Stand-in for the CAD host's managed API (not the real host): the attributes, the application
' object and the result buffer that the plug-ins call, and nothing more.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Interop

Namespace Autodesk.AutoCAD.Runtime
    Public Interface IExtensionApplication
        Sub Initialize()
        Sub Terminate()
    End Interface

    <AttributeUsage(AttributeTargets.Method)>
    Public Class CommandMethodAttribute
        Inherits Attribute
        Public ReadOnly Property GlobalName As String
        Public Sub New(globalName As String)
            Me.GlobalName = globalName
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Assembly)>
    Public Class ExtensionApplicationAttribute
        Inherits Attribute
        Public Sub New(type As Type)
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Assembly)>
    Public Class CommandClassAttribute
        Inherits Attribute
        Public Sub New(type As Type)
        End Sub
    End Class
End Namespace

Namespace Autodesk.AutoCAD.ApplicationServices
    Public NotInheritable Class Application
        Public Shared Function ShowModalDialog(form As Form) As DialogResult
            Return form.ShowDialog()
        End Function

        Public Shared Sub ShowModelessDialog(form As Form)
            form.Show()
        End Sub

        ''' <summary>The host process's environment variable of that name, as a result buffer; Nothing when unset.</summary>
        Public Shared Function GetSystemVariable(name As String) As Object
            Dim value As String = Environment.GetEnvironmentVariable(name)
            If value Is Nothing Then Return Nothing
            Return New DatabaseServices.ResultBuffer(New DatabaseServices.TypedValue(value))
        End Function
    End Class
End Namespace

Namespace Autodesk.AutoCAD.DatabaseServices
    Public Class TypedValue
        Public ReadOnly Property Value As Object
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
    End Class

    Public Class ResultBuffer
        Private ReadOnly values As TypedValue()
        Public Sub New(ParamArray values As TypedValue())
            Me.values = values
        End Sub
        Public Function AsArray() As TypedValue()
            Return values
        End Function
    End Class
End Namespace

''' <summary>
''' Stands in for Visual Basic's GetObject(, progID), which attaches to a running program through
''' COM; an unqualified call binds here before the Microsoft.VisualBasic import.
''' </summary>
Public Module RunningObjects
    Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
        Dim app As AcadApplication = AcadApplication.Running
        Dim progId As ProgIdAttribute = GetType(AcadApplication).GetCustomAttributes(GetType(ProgIdAttribute), False)(0)
        If app IsNot Nothing AndAlso String.Equals([Class], progId.Value, StringComparison.OrdinalIgnoreCase) Then Return app
        Throw New Exception("Cannot create ActiveX component.")
    End Function
End Module
