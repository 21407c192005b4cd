Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

' The measuring jobs of Form1, each through its own controls against the stand-in host's scene
' (HostStandIn.Scene). In H0 (1:87), shown in m, Haus (120 x 80 x 100 mm) is 10,44 x 6,96 x 8,7,
' and the cubes lie 100, 80 and 46 mm apart: 8,7, 6,96 and 4.
Public Class MeasuringTests

    ''' <summary>
    ''' A non-empty text, so a later check for "" shows that the form cleared the label rather than
    ''' never filled it.
    ''' </summary>
    Private Shared Sub MarkStale(ByVal ParamArray labels As Control())
        For Each L As Control In labels
            L.Text = "stale"
        Next
    End Sub

    ''' <summary>
    ''' Haus is 120 x 80 x 100 mm; times 87 that is 10440, 6960 and 8700 mm, shown in m with a
    ''' decimal comma as 10,44, 6,96 and 8,7, while the LG labels show the model size in mm.
    ''' </summary>
    <Fact>
    Public Sub Messen_ShowsTheSelectedObjectsRealAndModelSize()
        Using Host As New HostStandIn(), F As Form1 = Host.ConnectedForm()
            Host.SelectObjects("Haus")
            F.BMess.PerformClick()
            Assert.Equal("Haus", F.TBA.Text)
            Assert.Equal({"10,44", "6,96", "8,7"}, {F.Lx.Text, F.Ly.Text, F.Lz.Text})
            Assert.Equal({"(120)", "(80)", "(100)"}, {F.LGX.Text, F.LGY.Text, F.LGZ.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Messen_ClearsTheFieldsWithoutOneSelectedObjectOrWithoutHost()
        Using Host As New HostStandIn(), F As Form1 = Host.ConnectedForm()
            Dim Fields As Control() = {F.TBA, F.Lx, F.Ly, F.Lz, F.LGX, F.LGY, F.LGZ}
            For Each Case_ As Action In New Action() {
                    Sub() F.RBMM.Checked = True,
                    Sub()
                        Host.SelectObjects("Haus;Baum")
                        F.RBZM.Checked = True
                    End Sub,
                    Sub()
                        Host.SelectObjects("Haus")
                        Host.Dispose()
                        F.RBN.Checked = True
                    End Sub}
                MarkStale(Fields)
                Case_()
                Assert.All(Fields, Sub(C) Assert.Equal("", C.Text))
            Next
        End Using
    End Sub

    ' A host that selects Haus but then refuses its size, which the stand-in never does: the
    ' fields are cleared instead of the selection reply being read as the size.
    <Fact>
    Public Sub Messen_ClearsTheFieldsWhenTheHostRefusesTheSize()
        Dim Listeners As TcpListener() = {New TcpListener(IPAddress.Loopback, 31285), New TcpListener(IPAddress.Loopback, 31286)}
        Array.ForEach(Listeners, Sub(L) L.Start())
        Dim Host As New Thread(Sub()
                                   Using Commands As TcpClient = Listeners(0).AcceptTcpClient(), Events As TcpClient = Listeners(1).AcceptTcpClient()
                                       Dim Reader As New StreamReader(Commands.GetStream())
                                       Dim Writer As New StreamWriter(Commands.GetStream()) With {.AutoFlush = True}
                                       Dim Line As String = Reader.ReadLine()
                                       While Line IsNot Nothing
                                           ' "130" gets Haus as the selection, the connect
                                           ' commands 41;0 and 43;0 get their code echoed, and
                                           ' every other command, the size request among them,
                                           ' gets an ERR line.
                                           Writer.Write(If(Line = "130", "130;Haus", If(Line.EndsWith(";0"), Line.Split(";"c)(0), "ERR;no size")) & vbLf)
                                           Line = Reader.ReadLine()
                                       End While
                                   End Using
                               End Sub)
        Host.Start()
        Try
            Using F As New Form1()
                F.Show()
                F.BConnect.PerformClick()
                Dim Fields As Control() = {F.TBA, F.Lx, F.Ly, F.Lz, F.LGX, F.LGY, F.LGZ}
                MarkStale(Fields)
                F.RBMM.Checked = True
                Assert.All(Fields, Sub(C) Assert.Equal("", C.Text))
            End Using
        Finally
            ' Closes the form's link so that the fake host's ReadLine returns Nothing and Join can
            ' return; Stop then frees both ports for the next test.
            Clients.Disconnect()
            Host.Join()
            Array.ForEach(Listeners, Sub(L) L.Stop())
        End Try
    End Sub

    ''' <summary>
    ''' The cubes at (10, 20, 30) and (110, -60, 76) mm lie 100, 80 and 46 mm apart; times 87 that
    ''' is 8700, 6960 and 4002 mm, shown as 8,7, 6,96 and 4 (4,002 rounded to two places). LIst
    ''' equals the z distance.
    ''' </summary>
    <Fact>
    Public Sub Vermessen_ShowsTheDistancesBetweenTheCubes()
        Using Host As New HostStandIn(), F As Form1 = Host.ConnectedForm()
            F.BV.PerformClick()
            F.BKF.PerformClick()
            Assert.Equal(Color.White, F.BKF.BackColor)
            ' Measuring again turns a calculated factor back to "Berechnen" in LightCoral.
            F.BV.PerformClick()
            Assert.Equal({"8,7", "6,96", "4"}, {F.Ldx.Text, F.Ldy.Text, F.Ldz.Text})
            Assert.Equal({"(100)", "(80)", "(46)"}, {F.LGdx.Text, F.LGdy.Text, F.LGdz.Text})
            Assert.Equal("4", F.LIst.Text)
            Assert.Equal("Berechnen", F.BKF.Text)
            Assert.Equal(Color.LightCoral, F.BKF.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub Vermessen_ClearsTheFieldsWhenACubeIsMissing()
        Using Host As New HostStandIn(HostStandIn.Scene.Replace("Messwürfel 2", "Würfel")), F As Form1 = Host.ConnectedForm()
            Dim Fields As Control() = {F.Ldx, F.Ldy, F.Ldz, F.LGdx, F.LGdy, F.LGdz, F.LIst}
            MarkStale(Fields)
            F.RBMM.Checked = True
            Host.WaitFor("< ERR;Messwürfel 2 not found")
            Assert.All(Fields, Sub(C) Assert.Equal("", C.Text))
        End Using
    End Sub

    ''' <summary>
    ''' BX12 moves cube 2 to cube 1's x of 10, so dx becomes 0; BY12 sets y from -60 to 20; dz stays
    ''' 46 mm, shown as 4. After BZ12 a 102 reply of 10;20;30 comes from cube 1 each time it is read
    ''' and from cube 2 only once it has moved.
    ''' </summary>
    <Fact>
    Public Sub Ausrichten_MovesCube2OntoCube1OnOneAxis()
        Using Host As New HostStandIn(), F As Form1 = Host.ConnectedForm()
            F.BX12.PerformClick()
            Host.WaitFor("> 103;Messwürfel 2;10;-60;76")
            Assert.Equal({"0", "6,96", "4"}, {F.Ldx.Text, F.Ldy.Text, F.Ldz.Text})
            F.BY12.PerformClick()
            Host.WaitFor("> 103;Messwürfel 2;10;20;76")
            Assert.Equal({"0", "0", "4"}, {F.Ldx.Text, F.Ldy.Text, F.Ldz.Text})
            F.BZ12.PerformClick()
            Host.WaitFor("< 102;10;20;30", 4)
            Assert.Equal({"0", "0", "0"}, {F.Ldx.Text, F.Ldy.Text, F.Ldz.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Spur_EachGaugeSetsItsScaleAndMeasuresAgain()
        Using Host As New HostStandIn(), F As Form1 = Host.ConnectedForm()
            Host.SelectObjects("Haus")
            F.BMess.PerformClick()
            ' The values give the scales: Z 26,4 m / 0,12 m = 220 and 22 m / 0,1 m = 220; N 160,
            ' TT 120, 0 45, 1 32, IIm and G 22,5. H0 comes last so the sizes end at their start
            ' values.
            For Each Gauge As Tuple(Of RadioButton, String, String) In {
                    Tuple.Create(F.RBZ, "26,4", "22"), Tuple.Create(F.RBN, "19,2", "16"),
                    Tuple.Create(F.RBTT, "14,4", "12"), Tuple.Create(F.RB0, "5,4", "4,5"),
                    Tuple.Create(F.RB1, "3,84", "3,2"), Tuple.Create(F.RBIIm, "2,7", "2,25"),
                    Tuple.Create(F.RBG, "2,7", "2,25"), Tuple.Create(F.RBH0, "10,44", "8,7")}
                Gauge.Item1.Checked = True
                Assert.Equal({Gauge.Item2, Gauge.Item3}, {F.Lx.Text, F.Ldx.Text})
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Spur_FreeScaleIsAppliedByOkOnlyWhenChosen()
        Using Host As New HostStandIn(), F As Form1 = Host.ConnectedForm()
            Host.SelectObjects("Haus")
            F.BMess.PerformClick()
            ' A changed free scale is pending (LightCoral, OK enabled) until OK; OK alone leaves
            ' H0 in use, so Lx stays 10,44. With RBF chosen, 120 mm x 101 = 12120 mm gives 12,12,
            ' and 200 gives 24.
            F.NUDF.Value = 101
            Assert.Equal(Color.LightCoral, F.NUDF.BackColor)
            Assert.True(F.BFOK.Enabled)
            F.BFOK.PerformClick()
            Assert.Equal(Color.White, F.NUDF.BackColor)
            Assert.False(F.BFOK.Enabled)
            Assert.Equal("10,44", F.Lx.Text)

            F.RBF.Checked = True
            Assert.Equal("12,12", F.Lx.Text)
            F.NUDF.Value = 200
            F.BFOK.PerformClick()
            Assert.Equal("24", F.Lx.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Einheit_EachUnitChangesTheLabelsAndTheValues()
        Using Host As New HostStandIn(), F As Form1 = Host.ConnectedForm()
            Host.SelectObjects("Haus")
            F.BMess.PerformClick()
            Dim UnitLabels As Label() = {F.LEX, F.LEY, F.LEZ, F.LEdx, F.LEdy, F.LEdz, F.LEIst, F.LEsoll}
            ' Changing the unit also fills Ldz without a click on BV. In inches 10440 / 25,4 =
            ' 411,02 and 4002 / 25,4 = 157,56; in m the values are rounded to two places, so 4002
            ' mm shows as 4.
            For Each Unit As Tuple(Of RadioButton, String, String, String) In {
                    Tuple.Create(F.RBMM, "mm", "10440", "4002"), Tuple.Create(F.RBDM, "dm", "104,4", "40,02"),
                    Tuple.Create(F.RBZM, "cm", "1044", "400,2"), Tuple.Create(F.RBZO, "Zoll", "411,02", "157,56"),
                    Tuple.Create(F.RBM, "m", "10,44", "4")}
                Unit.Item1.Checked = True
                Assert.All(UnitLabels, Sub(L) Assert.Equal(Unit.Item2, L.Text))
                Assert.Equal({Unit.Item3, Unit.Item4}, {F.Lx.Text, F.Ldz.Text})
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Korrektur_DividesSollByTheChosenAxis()
        Using Host As New HostStandIn(), F As Form1 = Host.ConnectedForm()
            F.BV.PerformClick()
            F.RBKy.Checked = True
            Assert.Equal("6,96", F.LIst.Text)
            F.RBKx.Checked = True
            Assert.Equal("8,7", F.LIst.Text)

            Dim Comma As New KeyPressEventArgs(","c)
            ' OnKeyPress is protected, so it is called through reflection; the form's handler
            ' turns a typed comma into a period.
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.NUDSoll, {Comma})
            Assert.Equal("."c, Comma.KeyChar)

            F.BKF.PerformClick()
            ' A changed Soll marks the factor as to be calculated again; the next click gives 10 /
            ' 8,7 = 1,1494, shown as 1,149.
            F.NUDSoll.Value = 10
            Assert.Equal(Color.LightCoral, F.BKF.BackColor)
            F.BKF.PerformClick()
            Assert.Equal("1,149", F.BKF.Text)
            Assert.Equal(Color.White, F.BKF.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub Korrektur_StaysToBeCalculatedWithoutIst()
        Using Host As New HostStandIn(), F As Form1 = Host.ConnectedForm()
            F.BV.PerformClick()
            F.BDisconnect.PerformClick()
            ' Reconnecting empties the values, so without an Ist the factor cannot be calculated.
            ' After BX12 the x distance is 0, and dividing by it leaves the button at "Berechnen"
            ' in LightCoral as well.
            F.BConnect.PerformClick()
            Host.WaitFor("< 43", 2)
            F.NUDSoll.Value = 10
            F.BKF.PerformClick()
            Assert.Equal("Berechnen", F.BKF.Text)

            F.BX12.PerformClick()
            F.RBKx.Checked = True
            Assert.Equal("0", F.LIst.Text)
            F.BKF.PerformClick()
            Assert.Equal("Berechnen", F.BKF.Text)
            Assert.Equal(Color.LightCoral, F.BKF.BackColor)
        End Using
    End Sub
End Class
