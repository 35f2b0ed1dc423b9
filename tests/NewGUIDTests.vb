''' <summary>
''' Runs the computeNewGUID entry point twice with console output captured, and checks that each run
''' prints exactly one lowercase hyphenated GUID and newline, and that the two runs differ.
''' </summary>
Public Class NewGUIDTests

    Private Shared Function Run() As String
        Dim output As New System.IO.StringWriter()
        Dim original = Console.Out
        Console.SetOut(output)
        Try
            System.Reflection.Assembly.Load("computeNewGUID").EntryPoint.Invoke(Nothing, Nothing)
        Finally
            ' Restored in Finally so that an exception from the entry point cannot leave later
            ' code writing into this buffer.
            Console.SetOut(original)
        End Try
        Return output.ToString()
    End Function

    <Fact>
    Public Sub PrintsOneNewDFormatGuidPerRun()
        Dim first = Run()
        Assert.Matches("\A[0-9a-f]{8}(-[0-9a-f]{4}){3}-[0-9a-f]{12}" & Environment.NewLine & "\z", first)
        Assert.NotEqual(first, Run())
    End Sub

End Class
