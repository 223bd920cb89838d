Public Class SmokeTest
    <Fact>
    Public Sub ShiftJisEncodingIsAvailable()
        Assert.Equal(2, LibCommon.Constant.Enc.ShiftJis.GetByteCount("あ"))
    End Sub
End Class
