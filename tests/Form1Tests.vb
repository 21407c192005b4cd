Public Class Form1Tests
    <Fact>
    Public Sub Load_LeavesOnlyConnectEnabled()
        Using F As New Form1()
            F.Show()
            Assert.True(F.BConnect.Enabled)
            Assert.False(F.BDisconnect.Enabled)
            For Each C As Control In New Control() {F.GBMess, F.GBSpur, F.GBEinheit, F.GBVermess, F.GBKorrektur, F.NUDF, F.BFOK}
                Assert.False(C.Enabled, C.Name)
            Next
            For Each L As Label In New Label() {F.LEX, F.LEY, F.LEZ, F.LEdx, F.LEdy, F.LEdz, F.LEIst, F.LEsoll}
                Assert.Equal("m", L.Text)
            Next
        End Using
    End Sub
End Class
