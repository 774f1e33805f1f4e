Namespace System.Management
Public Class ManagementObject
    Public Function GetPropertyValue(ByVal name As String) As Object
        Return Nothing
    End Function
    Default Public ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return Nothing
        End Get
    End Property
End Class
Public Class ManagementObjectCollection
    Inherits Collections.ObjectModel.Collection(Of ManagementObject)
End Class
Public Class ManagementObjectSearcher
    Public Sub New(ByVal query As String)
    End Sub
    Public Function [Get]() As ManagementObjectCollection
        Return New ManagementObjectCollection()
    End Function
End Class
Public Class ManagementClass
    Public Sub New(ByVal path As String)
    End Sub
    Public Function GetInstances() As ManagementObjectCollection
        Return New ManagementObjectCollection()
    End Function
End Class
End Namespace
