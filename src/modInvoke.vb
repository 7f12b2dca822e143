Imports System.ComponentModel
Imports System.Linq.Expressions
Imports System.Reflection
Imports System.Runtime.CompilerServices

''' <summary>
''' Reads and writes control properties from serial, TCP, UDP and timer threads: each get or set
''' runs on the thread that owns the control (InvokeRequired/Invoke).
''' None of these may be an extension that a Form accepts as receiver: inside a Form an
''' unqualified call would bind to Me.X(...).
''' </summary>
Public Module modInvoke

    ''' <summary>
    ''' Sets on ctl the property named by the lambda body, e.g. Function() lblInput1.Text. Only the
    ''' member is read from the lambda: the target is always ctl.
    ''' </summary>
    Public Sub SetThreadSafeProperty(Of TResult)(ByVal ctl As Control, ByVal prop As Expression(Of Func(Of TResult)), ByVal value As TResult)
        Dim ui As Control = HandleOwner(ctl)
        If ui.InvokeRequired Then
            ui.Invoke(New Action(Of Control, Expression(Of Func(Of TResult)), TResult)(AddressOf SetThreadSafeProperty(Of TResult)), New Object() {ctl, prop, value})
            Return
        End If
        Dim body As Expression = prop.Body
        ' A widening of the value (Option Strict Off) wraps the member in a Convert node
        If body.NodeType = ExpressionType.Convert OrElse body.NodeType = ExpressionType.ConvertChecked Then body = CType(body, UnaryExpression).Operand
        Dim member As MemberExpression = TryCast(body, MemberExpression)
        If member Is Nothing Then Throw New ArgumentException("La lambda deve indicare una proprietà", NameOf(prop))
        Dim pi As PropertyInfo = TryCast(member.Member, PropertyInfo)
        If pi Is Nothing OrElse Not pi.DeclaringType.IsInstanceOfType(ctl) Then pi = ctl.GetType.GetProperty(member.Member.Name)
        If pi Is Nothing Then Throw New ArgumentException(member.Member.Name & " non è una proprietà di " & ctl.Name, NameOf(prop))
        Dim v As Object = value
        If v IsNot Nothing AndAlso Not pi.PropertyType.IsInstanceOfType(v) Then v = Convert.ChangeType(v, pi.PropertyType)
        pi.SetValue(ctl, v, Nothing)
    End Sub

    ''' <summary>
    ''' The control whose thread owns ctl: ctl, or while it has no handle yet its nearest parent
    ''' that has one (as .NET's InvokeRequired does). Mono's Invoke on a control with no handle runs
    ''' on the caller's thread, so a Visible set there would create the handle on that thread and
    ''' a later Invoke from the UI thread would wait forever.
    ''' </summary>
    Private Function HandleOwner(ByVal ctl As Control) As Control
        Dim c As Control = ctl
        Do While c IsNot Nothing AndAlso Not c.IsHandleCreated
            c = c.Parent
        Loop
        Return If(c, ctl)
    End Function

    ''' <summary>
    ''' Evaluates the lambda (e.g. Function() chkLife.Checked) on ctl's thread.
    ''' </summary>
    Public Function GetThreadSafeProperty(Of TResult)(ByVal ctl As Control, ByVal prop As Expression(Of Func(Of TResult))) As TResult
        Dim getter As Func(Of TResult) = prop.Compile()
        If ctl.InvokeRequired Then Return CType(ctl.Invoke(getter), TResult)
        Return getter()
    End Function

    ''' <summary>
    ''' Plain function: InvokeGet(txtPhone1, Function(tb As TextBox) tb.Text).
    ''' </summary>
    Public Function InvokeGet(Of T As Control)(ByVal ctl As T, ByVal getter As Func(Of T, Object)) As Object
        If ctl.InvokeRequired Then Return ctl.Invoke(getter, ctl)
        Return getter(ctl)
    End Function

    ''' <summary>
    ''' Extension form, Me.txtModem.InvokeGet(Function(tb) tb.Text); TextBox only, see above.
    ''' </summary>
    <Extension>
    Public Function InvokeGet(ByVal ctl As TextBox, ByVal getter As Func(Of TextBox, Object)) As Object
        Return InvokeGet(Of TextBox)(ctl, getter)
    End Function

    ''' <summary>
    ''' Sets a property by name through clsSafeSet, synchronised on the control itself.
    ''' </summary>
    Public Sub mySetMethod(Of T)(ByVal ctrl As Object, ByVal propName As String, ByVal value As T)
        Dim mySafeSet As New clsSafeSet(CType(ctrl, ISynchronizeInvoke))
        mySafeSet.SetProperty(Of T)(ctrl, propName, value)
    End Sub

End Module
