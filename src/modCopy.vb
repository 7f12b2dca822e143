''' <summary>
''' Copies each public instance property of src onto the dest property with the same name, but only
''' when both declare exactly the same type. There is no conversion, so an Integer is not copied to
''' a Long. A Nothing dest makes the call do nothing, while a Nothing src throws at GetType.
''' </summary>
Module modCopy
    Sub CopyPropertiesTo(ByVal src As Object, ByVal dest As Object)
        If dest IsNot Nothing Then
            Dim sourcetype As Type = src.[GetType]()
            Dim desttype As Type = dest.[GetType]()
            For Each srcinfo As System.Reflection.PropertyInfo In sourcetype.GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.GetProperty)
                Dim destinfo As System.Reflection.PropertyInfo = desttype.GetProperty(srcinfo.Name, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.SetField)
                If destinfo IsNot Nothing AndAlso destinfo.PropertyType Is srcinfo.PropertyType Then
                    destinfo.SetValue(dest, srcinfo.GetValue(src, Nothing), System.Reflection.BindingFlags.Default, Nothing, Nothing, Nothing)
                End If
            Next
        End If
    End Sub
End Module
