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
        ' The dialogs that a step is acting on; a dialog that such a step opens takes the next step.
        Dim acting As New List(Of Form)
        Dim failure As Exception = Nothing
        Dim timer As Windows.Forms.Timer = Nothing
        ' Mono does not tick a timer again while its handler runs, so each step hands the driving
        ' on to a new timer before it acts: a dialog that the step opens is then driven too.
        Dim drive As Action =
            Sub()
                timer = New Windows.Forms.Timer With {.Interval = 50}
                Dim own As Windows.Forms.Timer = timer
                AddHandler own.Tick,
                    Sub()
                        Dim box As Form = OpenForms().FirstOrDefault(Function(f) f.GetType().Name.Contains("MessageBox"))
                        Dim dialog As Form = OpenForms().LastOrDefault(Function(f) f.Visible)
                        If box IsNot Nothing Then
                            Messages.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                            box.Close()
                        ElseIf dialog IsNot Nothing AndAlso Not acting.Contains(dialog) AndAlso pending.Count > 0 Then
                            own.Dispose()
                            drive()
                            acting.Add(dialog)
                            Try
                                pending.Dequeue()(dialog)
                            Catch ex As Exception
                                failure = ex
                                pending.Clear()
                                OpenForms().ForEach(Sub(f) f.Close())
                            End Try
                            acting.Remove(dialog)
                        End If
                    End Sub
                own.Start()
            End Sub
        drive()
        command()
        Dim deadline As DateTime = DateTime.Now.AddSeconds(30)
        While (pending.Count > 0 OrElse acting.Count > 0) AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        timer.Dispose()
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
