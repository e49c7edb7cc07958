''' <summary>
''' Calls the library's two methods in order, Method1 then Method2.
''' </summary>
Module Program
    Sub Main()
        ClassLibrary.Klass.Method1()
        ClassLibrary.Klass.Method2()
    End Sub
End Module
