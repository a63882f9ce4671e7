''' <summary>
''' Checks the XML helper's writer and its two read forms. WriteXML and the object-taking ReadXML
''' return 0 on success and a nonzero number on failure, while the type-taking ReadXML returns the
''' object or Nothing. The failures covered are a missing folder, a missing file and a file holding
''' a different type.
''' </summary>
Public Class XmlTests

    ''' <summary>
    ''' Its public field is what gets written and read back.
    ''' </summary>
    Public Class Sample
        Public Name As String
    End Class

    <Fact>
    Public Sub WriteXML_ThenBothReadXMLForms_GiveTheObjectBack()
        Dim file As String = Path.Combine(ScratchFolder(), "sample.xml")
        Assert.Equal(0, XML.WriteXML(file, New Sample With {.Name = "one"}))

        Dim byRefObject As Object = New Sample
        Assert.Equal(0, XML.ReadXML(file, byRefObject))
        Assert.Equal("one", CType(byRefObject, Sample).Name)
        Assert.Equal("one", CType(XML.ReadXML(file, GetType(Sample)), Sample).Name)
    End Sub

    <Fact>
    Public Sub FailuresGiveAnErrorNumberOrNothing()
        Dim folder As String = ScratchFolder()
        Assert.NotEqual(0, XML.WriteXML(Path.Combine(folder, "missing", "a.xml"), New Sample))

        Dim missing As String = Path.Combine(folder, "missing.xml")
        Dim target As Object = New Sample
        Assert.NotEqual(0, XML.ReadXML(missing, target))
        Assert.Null(XML.ReadXML(missing, GetType(Sample)))

        Dim otherType As String = Path.Combine(folder, "list.xml")
        XML.WriteXML(otherType, New List(Of String) From {"a"})
        Assert.NotEqual(0, XML.ReadXML(otherType, target))
        Assert.Null(XML.ReadXML(otherType, GetType(Sample)))
    End Sub
End Class
