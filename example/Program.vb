''' <summary>
''' Reads the settings file named by the first argument as a caller does, prints what the caller
''' gets and writes it back out as XML.
''' </summary>
Module Program
    Sub Main(args As String())
        Dim doc = XDocument.Load(args(0))
        Dim type = If(doc.Root.Name.LocalName = "ItemOnHandRegisterParam", GetType(ItemOnHandRegisterParam), GetType(ItemLocation))
        Dim serializer As New XmlSerializer(type)
        Dim settings = serializer.Deserialize(doc.CreateReader())
        For Each prop In type.GetProperties()
            Console.WriteLine($"{prop.Name}={prop.GetValue(settings)}")
        Next
        serializer.Serialize(Console.Out, settings)
        Console.WriteLine()
    End Sub
End Module
