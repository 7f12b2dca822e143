' Stands in for System.Management's WMI objects (ManagementBaseObject, ManagementObject,
' ManagementObjectCollection, PropertyData), which Mono does not implement. Only the members the
' program calls: a named property read, by indexer or through Properties(name).Value.
Namespace Global.System.Management

    Public Class ManagementBaseObject
        Friend ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        ' As in WMI, a property the class does not have throws; one it has may be Nothing.
        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If Not values.ContainsKey(propertyName) Then Throw New ManagementException("Not found")
                Return values(propertyName)
            End Get
        End Property

        Public ReadOnly Property Properties As PropertyDataCollection
            Get
                Return New PropertyDataCollection(Me)
            End Get
        End Property
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable
        Private ReadOnly items As List(Of ManagementObject)

        Friend Sub New(ByVal items As List(Of ManagementObject))
            Me.items = items
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class PropertyDataCollection
        Private ReadOnly owner As ManagementBaseObject

        Friend Sub New(ByVal owner As ManagementBaseObject)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyData
            Get
                Return New PropertyData(owner(propertyName))
            End Get
        End Property
    End Class

    Public Class PropertyData
        Private ReadOnly m_Value As Object

        Friend Sub New(ByVal value As Object)
            m_Value = value
        End Sub

        Public ReadOnly Property Value As Object
            Get
                Return m_Value
            End Get
        End Property
    End Class

    Public Class ManagementException
        Inherits SystemException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
