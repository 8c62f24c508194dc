' Stand-in for the update client CardsUpdatCheck.exe, a separate program that is not here, nor
' the update server it would ask. It only says that it was started, and with which arguments.
Module CardsUpdatCheck
    Sub Main(ByVal args As String())
        Console.WriteLine("CardsUpdatCheck started: " & String.Join(" ", args))
    End Sub
End Module
