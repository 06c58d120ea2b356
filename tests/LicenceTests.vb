Public Class LicenceTests
    <Fact>
    Public Sub ProductKeyAndSerialKeyAreComputedFromTheVolumeSerial()
        ' "AB": 65-2, 66-1 for the product key; 65-4, 66-2 for the serial key.
        Assert.Equal("6365", GetProductKeyByVolume("AB"))
        Assert.Equal("AB", GetVolumeByProductKey("6365"))
        Assert.Equal("6164", GetSerialKeyByVolume("AB"))
    End Sub
End Class
