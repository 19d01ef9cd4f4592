' Prints the name and size of each icon and bitmap that the library's public resources give.
Module Example

    Sub Main()
        For Each resource In GetType(Global.My.Resources.Resources).GetProperties()
            Dim art As Object = resource.GetValue(Nothing)
            If TypeOf art Is Icon OrElse TypeOf art Is Image Then
                Console.WriteLine("{0}: {1}x{2}", resource.Name, art.Width, art.Height)
            End If
        Next
    End Sub

End Module
