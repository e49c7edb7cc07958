''' <summary>
''' Redirects console output into a string while both library methods run, then checks the exact
''' printed text.
''' </summary>
Public Class KlassTests
    <Fact>
    Public Sub MethodsPrintTheirLines()
        Dim output As New IO.StringWriter()
        Dim original = Console.Out
        Console.SetOut(output)
        Try
            ClassLibrary.Klass.Method1()
            ClassLibrary.Klass.Method2()
        Finally
            Console.SetOut(original)
        End Try
        ' Stripping carriage returns makes CRLF and LF line endings compare equal.
        Assert.Equal("Hello World from Method 1" & vbLf & "Hello World from Method 2" & vbLf, output.ToString().Replace(vbCr, ""))
    End Sub
End Class
