' Two shared methods, callable without an instance, each write one fixed greeting line to the
' console.
Namespace ClassLibrary
Public Class Klass
    Public Shared Sub Method1()
        Console.WriteLine("Hello World from Method 1")
    End Sub
    Public Shared Sub Method2()
        Console.WriteLine("Hello World from Method 2")
    End Sub
End Class
End Namespace
