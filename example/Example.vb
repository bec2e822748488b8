''' <summary>
''' For each display name given, prints the name, the type fromName gives, that type's display
''' name and whether it is linear or matrix.
''' </summary>
Module Example

    Sub Main(ByVal args As String())
        For Each arg In args
            Dim s = Symbologies.fromName(arg)
            Console.WriteLine("{0}: {1}, {2}, {3}", arg, s, Symbologies.Name(s), Symbologies.Typ(s))
        Next
    End Sub
End Module
