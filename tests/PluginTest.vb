Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Autodesk.AutoCAD.Interop

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the plug-ins as a user would: answers typed on standard input, clicks on the open
''' dialog, message boxes read and closed. Each test has a new running application and drawing.
''' </summary>
Public MustInherit Class PluginTest
    Implements IDisposable
    Protected ReadOnly App As New AcadApplication()
    Protected ReadOnly Messages As New List(Of String)

    Protected ReadOnly Property Drawing As List(Of AcadEntity)
        Get
            Return App.ActiveDocument.ModelSpace.Cast(Of AcadEntity)().ToList()
        End Get
    End Property

    ''' <summary>
    ''' Runs the command with these answers typed, while each step in turn acts on the dialog
    ''' that is open on top, and waits until all the steps have run.
    ''' </summary>
    Protected Sub Run(command As Action, input As String, ParamArray steps() As Action(Of Form))
        Console.SetIn(New StringReader(input))
        Dim pending As New Queue(Of Action(Of Form))(steps)
        Dim busy As Boolean
        Dim failure As Exception = Nothing
        Using timer As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim box As Form = OpenForms().FirstOrDefault(Function(f) f.GetType().Name.Contains("MessageBox"))
                    If box IsNot Nothing Then
                        Messages.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                        box.Close()
                    ElseIf Not busy AndAlso pending.Count > 0 AndAlso OpenForms().Any(Function(f) f.Visible) Then
                        busy = True
                        Try
                            pending.Dequeue()(OpenForms().Last(Function(f) f.Visible))
                        Catch ex As Exception
                            failure = ex
                            pending.Clear()
                        End Try
                        busy = False
                    End If
                End Sub
            timer.Start()
            command()
            Dim deadline As DateTime = DateTime.Now.AddSeconds(30)
            While (pending.Count > 0 OrElse busy) AndAlso DateTime.Now < deadline
                Application.DoEvents()
                Thread.Sleep(10)
            End While
        End Using
        If failure IsNot Nothing Then Throw New Exception("A dialog step failed", failure)
        Assert.Empty(pending)
    End Sub

    Protected Shared Function OpenForms() As List(Of Form)
        Return Application.OpenForms.Cast(Of Form)().ToList()
    End Function

    Protected Shared Function Find(Of T As Control)(dialog As Form, name As String) As T
        Return dialog.Controls.Find(name, True).Single()
    End Function

    Protected Shared Sub Click(dialog As Form, name As String)
        Dim button As Object = Find(Of ButtonBase)(dialog, name)
        button.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        OpenForms().ForEach(Sub(f) f.Dispose())
    End Sub
End Class
