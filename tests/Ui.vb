Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows from a test: modal message boxes are answered from a timer on the
''' test's own thread, and private members are reached by name.
''' </summary>
Friend Module Ui

    ''' <summary>
    ''' Runs action and answers each message box it shows with answer; returns their texts. Any
    ''' other modal window is handed to onDialog, which must close it.
    ''' </summary>
    Public Function Answering(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK,
                              Optional ByVal onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If Not f.Modal OrElse Not handled.Add(f) Then Continue For
                    If f.GetType().Name = "MessageBoxForm" Then
                        shown.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                        f.DialogResult = answer
                    ElseIf onDialog IsNot Nothing Then
                        onDialog(f)
                    End If
                Next
            End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return shown
    End Function

    ''' <summary>Calls a private method of target, as its own class would.</summary>
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim m As MethodInfo = target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        Try
            Return m.Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Closes every unit, as the main window does on exit.</summary>
    Public Sub CloseAllUnits()
        For i As Short = 0 To CHMAX - 1
            DeviceClose(i)
        Next
    End Sub
End Module
