Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper shared by the VB test projects: runs form code on its own STA thread and
''' answers every message box it shows (recording the text), so no dialog hangs a run.
''' </summary>
Public Class UiRunner
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The button each message box is closed with.</summary>
    Public Answer As MsgBoxResult = MsgBoxResult.Ok
    ''' <summary>Buttons for the next message boxes, in order; Answer once it is empty.</summary>
    Public ReadOnly Answers As New Queue(Of MsgBoxResult)
    ''' <summary>Called on every timer tick with each open form that is not a message box.</summary>
    Public OnTick As Action(Of Form)

    Public Sub Run(ByVal action As Action, Optional ByVal timeoutSeconds As Integer = 60)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim tmr As New System.Windows.Forms.Timer With {.Interval = 50}
                                AddHandler tmr.Tick, AddressOf Tick
                                tmr.Start()
                                Try
                                    action()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    tmr.Stop()
                                    tmr.Dispose()
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(timeoutSeconds * 1000) Then Throw New TimeoutException("UI code did not finish")
        If failure IsNot Nothing Then Throw New Exception("UI code failed", failure)
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim fld As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(CStr(fld.GetValue(f)))
                f.DialogResult = CType(If(Answers.Count > 0, Answers.Dequeue(), Answer), DialogResult)
            ElseIf OnTick IsNot Nothing Then
                OnTick(f)
            End If
        Next
    End Sub
End Class
