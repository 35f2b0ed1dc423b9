''' <summary>
''' Prints one newly generated GUID to the console, then exits.
''' </summary>
Module newGUID

    Sub Main()
        ' The "{0}" placeholder writes the default hyphenated 36-character form.
        System.Console.WriteLine("{0}", System.Guid.NewGuid)
    End Sub

End Module
