Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' Marshals property assignments onto the thread that owns the sync object, so worker threads can
''' set control properties by name.
''' </summary>
Public Class clsSafeSet
    Private _syncInvokeObject As ISynchronizeInvoke

    Public Sub New(ByVal syncInvokeObject As ISynchronizeInvoke)
        _syncInvokeObject = syncInvokeObject
    End Sub

    Delegate Sub dSafeSet(ByVal ctrl As Object, ByVal propName As String, ByVal propvalue As Object)

    Public Sub SetProperty(Of T)(ByVal ctrl As Object, ByVal propName As String, ByVal propValue As T)
        SetObjectProperty(ctrl, propName, propValue)
    End Sub

    Protected Sub SetObjectProperty(ByVal obj As Object, ByVal propName As String, ByVal propValue As Object)
        ' Verifica se l'oggetto synch richiede un invoke per passare al thread GUI
        ' Se la proprieta (IsHandleCreated) la funzione invoke fallice, verifica sempre anche (InvokeRequired)
        If _syncInvokeObject.InvokeRequired Then
            ' Enqueue with Control.Invoke
            _syncInvokeObject.Invoke(New dSafeSet(AddressOf SetProperty(Of Object)), New Object() {obj, propName, propValue})
        Else
            ' Direct assigment
            Dim prp As PropertyInfo = obj.GetType.GetProperty(propName)
            If prp IsNot Nothing Then
                If propValue Is Nothing Then
                    prp.SetValue(obj, Nothing, Nothing)
                Else
                    ' A value of a non-assignable type is dropped without error, as is an unknown
                    ' property name; Nothing is always written.
                    If prp.PropertyType.IsAssignableFrom(propValue.GetType) Then
                        prp.SetValue(obj, propValue, Nothing)
                    End If
                End If
            End If
        End If
    End Sub
End Class
