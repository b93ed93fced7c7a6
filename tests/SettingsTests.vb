''' <summary>
''' Checks how ItemLocation and ItemOnHandRegisterParam read from and write to XML through
''' XmlSerializer, the same path Program takes. Each test feeds literal XML into the shared Read
''' helper and asserts derived values: CheckButtonUid defaults to "1", FromLocCodeColUid falls back
''' to LocCodeColUid, and QtyCheck is true only when both child elements are present.
''' </summary>
Public Class SettingsTests
    Private Shared Function Read(Of T)(xml As String) As T
        ' Builds a new serializer for T on each call and reads from a string.
        Return New XmlSerializer(GetType(T)).Deserialize(New StringReader(xml))
    End Function

    <Fact>
    Public Sub ReadsItemLocation()
        Dim loc = Read(Of ItemLocation)("<ItemLocation FormOpType=""6"" LocCodeColUid=""10""><BatchLocation /><BinLocation /></ItemLocation>")
        Assert.Equal(B3_FormOpType.BinCreateNormal, loc.FormOpType)
        Assert.Equal("1", loc.CheckButtonUid)
        Assert.Equal("10", loc.FromLocCodeColUid)
        Assert.True(loc.QtyCheck)

        ' An empty FromLocCodeColUid acts like an absent one, so it still takes LocCodeColUid's
        ' "10".
        loc = Read(Of ItemLocation)("<ItemLocation CheckButtonUid=""2"" LocCodeColUid=""10"" FromLocCodeColUid=""""><BatchLocation /></ItemLocation>")
        Assert.Equal("2", loc.CheckButtonUid)
        Assert.Equal("10", loc.FromLocCodeColUid)
        Assert.False(loc.QtyCheck)
        Assert.False(Read(Of ItemLocation)("<ItemLocation><BinLocation /></ItemLocation>").QtyCheck)
        Assert.Equal("11", Read(Of ItemLocation)("<ItemLocation LocCodeColUid=""10"" FromLocCodeColUid=""11"" />").FromLocCodeColUid)
    End Sub

    <Fact>
    Public Sub RefusesUnknownFormOpType()
        ' "9" matches no B3_FormOpType member, so XmlSerializer fails with
        ' InvalidOperationException.
        Assert.Throws(Of InvalidOperationException)(Function() Read(Of ItemLocation)("<ItemLocation FormOpType=""9"" />"))
    End Sub

    <Fact>
    Public Sub WritesItemLocation()
        Dim text As New StringWriter()
        Call New XmlSerializer(GetType(ItemLocation)).Serialize(text, New ItemLocation With {
            .FormOpType = B3_FormOpType.BatchSelectNormal, .LocCodeColUid = "10",
            .BatchLocation = New BatchLocation(), .BinLocation = New BinLocation()})
        Dim xml = text.ToString()
        Assert.Contains("FormOpType=""3""", xml)
        Assert.Contains("FromLocCodeColUid=""10""", xml)
        ' QtyCheck is never written; reading the XML back derives it again from the two child
        ' elements.
        Assert.DoesNotContain("QtyCheck", xml)

        Dim loc = Read(Of ItemLocation)(xml)
        Assert.Equal(B3_FormOpType.BatchSelectNormal, loc.FormOpType)
        Assert.Equal("1", loc.CheckButtonUid)
        Assert.Equal("10", loc.FromLocCodeColUid)
        Assert.True(loc.QtyCheck)
    End Sub

    <Fact>
    Public Sub ReadsItemOnHandRegisterParam()
        Assert.Equal("查看库存", Read(Of ItemOnHandRegisterParam)("<ItemOnHandRegisterParam />").MenuName)
        Assert.Equal("库存", Read(Of ItemOnHandRegisterParam)("<ItemOnHandRegisterParam MenuName=""库存"" />").MenuName)
    End Sub
End Class
