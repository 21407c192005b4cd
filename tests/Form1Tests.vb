Public Class Form1Tests

    Private Shared Sub AssertStartState(ByVal F As Form1)
        Assert.True(F.BConnect.Enabled)
        Assert.False(F.BDisconnect.Enabled)
        For Each C As Control In New Control() {F.GBMess, F.GBSpur, F.GBEinheit, F.GBVermess, F.GBKorrektur, F.NUDF, F.BFOK}
            Assert.False(C.Enabled, C.Name)
        Next
    End Sub

    Private Shared Function ValueLabels(ByVal F As Form1) As Control()
        Return New Control() {F.TBA, F.Lx, F.Ly, F.Lz, F.Ldx, F.Ldy, F.Ldz, F.LGX, F.LGY, F.LGZ, F.LGdx, F.LGdy, F.LGdz, F.LIst}
    End Function

    <Fact>
    Public Sub Load_LeavesOnlyConnectEnabled()
        Using F As New Form1()
            F.Show()
            AssertStartState(F)
            For Each L As Label In New Label() {F.LEX, F.LEY, F.LEZ, F.LEdx, F.LEdy, F.LEdz, F.LEIst, F.LEsoll}
                Assert.Equal("m", L.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ConnectAndDisconnect_SwitchTheWindowAndTheHostLink()
        Using Host As New HostStandIn(), F As Form1 = Host.ConnectedForm()
            Host.WaitFor("> 41;0")
            Host.WaitFor("> 43;0")
            Assert.False(F.BConnect.Enabled)
            Assert.True(F.BDisconnect.Enabled)
            For Each C As Control In New Control() {F.GBMess, F.GBSpur, F.GBEinheit, F.GBVermess, F.GBKorrektur, F.NUDF}
                Assert.True(C.Enabled, C.Name)
            Next
            Assert.All(ValueLabels(F), Sub(C) Assert.Equal("", C.Text))

            F.BDisconnect.PerformClick()
            Host.WaitFor("program disconnected")
            AssertStartState(F)
            Assert.All(ValueLabels(F), Sub(C) Assert.Equal("", C.Text))

            F.BConnect.PerformClick()
            Host.WaitFor("program connected", 2)
            Assert.True(F.BDisconnect.Enabled)
            F.BDisconnect.PerformClick()
        End Using
    End Sub
End Class
