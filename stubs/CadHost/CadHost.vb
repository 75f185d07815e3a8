' Stand-in for the CAD host program (not the real host). Usage: mono CadHost.exe PLUGIN.dll ...
' It makes the running application with one empty drawing, loads each plug-in, starts its
' extension classes and registers its commands, then runs the commands named on standard input,
' one a line, and lists the model space after each.
Imports System.Globalization
Imports System.Reflection
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common
Imports Autodesk.AutoCAD.Runtime

Module CadHost
    <STAThread>
    Function Main(args As String()) As Integer
        Dim app As New AcadApplication()
        Dim commands As New Dictionary(Of String, MethodInfo)(StringComparer.OrdinalIgnoreCase)
        Dim extensions As New List(Of IExtensionApplication)
        For Each path As String In args
            For Each type As Type In Assembly.LoadFrom(path).GetTypes()
                If GetType(IExtensionApplication).IsAssignableFrom(type) AndAlso type.IsClass AndAlso Not type.IsAbstract Then
                    extensions.Add(CType(Activator.CreateInstance(type), IExtensionApplication))
                    extensions.Last().Initialize()
                End If
                For Each method As MethodInfo In type.GetMethods()
                    Dim command As CommandMethodAttribute = method.GetCustomAttribute(Of CommandMethodAttribute)()
                    If command IsNot Nothing Then commands(command.GlobalName) = method
                Next
            Next
        Next
        ' One instance of each command class for the one drawing, kept and reused.
        Dim instances As New Dictionary(Of Type, Object)
        Dim line As String = Console.In.ReadLine()
        While line IsNot Nothing
            Dim method As MethodInfo = Nothing
            If line.Trim() = "" Then
            ElseIf commands.TryGetValue(line.Trim(), method) Then
                Try
                    If Not instances.ContainsKey(method.DeclaringType) Then instances(method.DeclaringType) = Activator.CreateInstance(method.DeclaringType)
                    method.Invoke(instances(method.DeclaringType), Nothing)
                Catch ex As TargetInvocationException
                    Console.WriteLine("Error: " & ex.InnerException.Message)
                End Try
                ' A dialog that the command left open keeps working until it is closed or hidden.
                While Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Visible)
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
                ListModelSpace(app.ActiveDocument)
            Else
                Console.WriteLine("Unknown command: " & line.Trim())
            End If
            line = Console.In.ReadLine()
        End While
        extensions.ForEach(Sub(extension) extension.Terminate())
        Return 0
    End Function

    ''' <summary>One line an object: its id, its class and its public properties.</summary>
    Sub ListModelSpace(document As AcadDocument)
        For Each entity As AcadEntity In document.ModelSpace
            Dim fields As New List(Of String) From {"#" & entity.ObjectID, entity.GetType().Name}
            For Each prop As PropertyInfo In entity.GetType().GetProperties()
                If prop.Name = "ObjectID" OrElse prop.GetIndexParameters().Length > 0 Then Continue For
                Dim value As Object = prop.GetValue(entity)
                If value IsNot Nothing Then fields.Add(prop.Name & "=" & Text(value))
            Next
            Console.WriteLine(String.Join(" ", fields))
        Next
    End Sub

    Function Text(value As Object) As String
        If TypeOf value Is AcadEntity Then Return "#" & CType(value, AcadEntity).ObjectID
        If TypeOf value Is Array Then Return String.Join(",", CType(value, Array).Cast(Of Object)().Select(AddressOf Text))
        Return Convert.ToString(value, CultureInfo.InvariantCulture)
    End Function
End Module
