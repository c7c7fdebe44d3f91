Module Program
    Sub Main()
        Console.WriteLine("hi")
    End Sub
End Module
