Imports System.Reflection

' Under Mono, forms made on two test threads at once hang the run: test classes go one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches the private members of the program's forms, as their own handlers do. Forms are
''' disposed, never closed: closing asks a question in a message box.
''' </summary>
Friend Module FormHarness

    Private Const Everything As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>Calls the method of that name and number of arguments.</summary>
    Friend Function Run(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim method As MethodInfo = target.GetType().GetMethods(Everything).First(Function(m) m.Name = name AndAlso m.GetParameters().Length = args.Length)
        Try
            Return method.Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>A control (a WithEvents property) or a plain field.</summary>
    Friend Function Part(ByVal target As Object, ByVal name As String) As Object
        Dim prop As PropertyInfo = target.GetType().GetProperty(name, Everything)
        If prop IsNot Nothing Then Return prop.GetValue(target, Nothing)
        Return target.GetType().GetField(name, Everything).GetValue(target)
    End Function

    Friend Sub SetPart(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, Everything).SetValue(target, value)
    End Sub

End Module
