Imports Xunit

Public Class ResourcesTests

    <Fact>
    Public Sub EveryResourceNamedInTheModuleIsEmbedded()
        Dim missing As New List(Of String)
        For Each resource In GetType(Global.My.Resources.Resources).GetProperties()
            ' Only Icon and Bitmap properties are checked; each one returning Nothing is
            ' collected, so a failure lists every missing name at once.
            If (resource.PropertyType Is GetType(Icon) OrElse resource.PropertyType Is GetType(Bitmap)) AndAlso resource.GetValue(Nothing) Is Nothing Then
                missing.Add(resource.Name)
            End If
        Next
        Assert.Empty(missing)
    End Sub

End Class
