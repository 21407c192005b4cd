' Drives a measuring form that talks to a local server through the Clients module. After BConnect
' opens the link, Mess asks the server for a selected object and three values for it, and Vermess
' reads the positions of the two objects named in MW1 and MW2 and shows their distance on each
' axis. Both multiply raw values by Faktor1 (from GBSpur or NUDF) and divide by Faktor2 (from
' GBEinheit), and factor changes made through the radio buttons or BFOK rerun both without message
' boxes. The distance picked by RBKx, RBKy or RBKz becomes ist, which BKF_Click divides into
' NUDSoll's value to give the factor KF.
Imports Clients
Imports System.Globalization

Public Class Form1
    ''' <summary>
    ''' Delegate that MBSEvent passes to Me.Invoke so that EventEvaluate runs on the form's thread.
    ''' </summary>
    Private SetEventMain As MBSEDelegate = AddressOf EventEvaluate
    ''' <summary>
    ''' Multiplier taken from the checked GBSpur button or from NUDF. It stays 0 until
    ''' BConnect_Click sets it, so scaled values read 0 before that.
    ''' </summary>
    Dim Faktor1 As Single
    ''' <summary>
    ''' Millimetres per display unit (m 1000, dm 100, cm 10, mm 1, Zoll 25.4). Scaled values are
    ''' divided by it.
    ''' </summary>
    Dim Faktor2 As Single
    Dim x As Single
    Dim y As Single
    Dim z As Single
    Dim dx As Single
    ''' <summary>
    ''' Raw positions of MW1 (x1, y1, z1) and MW2 (x2, y2, z2). Vermess and BX12_Click both fill
    ''' them, and BX12_Click mixes them into the position it sends.
    ''' </summary>
    Dim x1 As Single
    Dim x2 As Single
    Dim dy As Single
    Dim y1 As Single
    Dim y2 As Single
    Dim dz As Single
    Dim z1 As Single
    Dim z2 As Single
    Dim soll As Single
    ''' <summary>
    ''' Distance on the axis chosen by RBKx/RBKy/RBKz. It is the divisor for KF, so BKF_Click
    ''' refuses to calculate while it is 0.
    ''' </summary>
    Dim ist As Single
    Dim KF As Single
    ''' <summary>
    ''' Object names sent with the 102 and 103 commands and shown in their error messages.
    ''' </summary>
    Dim MW1 As String = "Messwürfel 1"
    Dim MW2 As String = "Messwürfel 2"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hands MBSEvent to EventDelegat so the client side can report events to this form.
        EventDelegat = New MBSEDelegate(AddressOf MBSEvent)

        'Kulturinfo für Punkt statt Komma als Dezimaltrennzeichen
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture

        ' Everything that sends commands stays disabled until BConnect_Click succeeds.
        ' BDisconnect_Click restores exactly this set.
        BDisconnect.Enabled = False
        GBMess.Enabled = False
        GBSpur.Enabled = False
        GBEinheit.Enabled = False
        GBVermess.Enabled = False
        NUDF.Enabled = False
        BFOK.Enabled = False
        GBKorrektur.Enabled = False

        ' CheckedChanged fires for both the button being cleared and the one being checked, so CBC
        ' and CBM filter on Checked.
        For Each R As RadioButton In GBSpur.Controls
            AddHandler R.CheckedChanged, AddressOf CBC
        Next

        For Each R As RadioButton In GBEinheit.Controls
            AddHandler R.CheckedChanged, AddressOf CBM
        Next
        ' CBM only runs on later changes, so Faktor2 and the unit label are set here from the
        ' button checked at design time.
        For Each R As RadioButton In GBEinheit.Controls
            If R.Checked Then
                Select Case CStr(R.Name)
                    Case "RBM"
                        Faktor2 = 1000
                        LEX.Text = "m"
                    Case "RBDM"
                        Faktor2 = 100
                        LEX.Text = "dm"
                    Case "RBZM"
                        Faktor2 = 10
                        LEX.Text = "cm"
                    Case "RBMM"
                        Faktor2 = 1
                        LEX.Text = "mm"
                    Case "RBZO"
                        Faktor2 = 25.4
                        LEX.Text = "Zoll"
                End Select
            End If
        Next

        ' All unit labels mirror LEX so every value shows the same unit.
        LEY.Text = LEX.Text
        LEZ.Text = LEX.Text
        LEdx.Text = LEX.Text
        LEdy.Text = LEX.Text
        LEdz.Text = LEX.Text
    End Sub


    ''' <summary>
    ''' Me.Invoke runs SetEventMain on the thread that owns the form and waits for it, so the
    ''' handler may touch controls.
    ''' </summary>
    Public Sub MBSEvent(ByVal EText As String)
        Me.Invoke(SetEventMain, New Object() {EText})
    End Sub

    Private Sub EventEvaluate(ByVal EText As String)

    End Sub

    Private Sub BConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BConnect.Click

        ' On failure the form stays in its disconnected state and CE_Error supplies the text.
        If Not Clients.Connect("127.0.0.1", 31285, 31286) Then
            MessageBox.Show(CE_Error.Message, "Verbindingsfehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Send_Command("41;0")
        Send_Command("43;0")

        BConnect.Enabled = False
        BDisconnect.Enabled = True
        GBMess.Enabled = True
        GBSpur.Enabled = True
        GBEinheit.Enabled = True
        GBVermess.Enabled = True
        NUDF.Enabled = True
        GBKorrektur.Enabled = True

        ' Clears results left over from a previous session.
        TBA.Text = ""
        Lx.Text = ""
        Ly.Text = ""
        Lz.Text = ""
        Ldx.Text = ""
        Ldy.Text = ""
        Ldz.Text = ""
        LGX.Text = ""
        LGY.Text = ""
        LGZ.Text = ""
        LGdx.Text = ""
        LGdy.Text = ""
        LGdz.Text = ""
        LIst.Text = ""

        ' CBC only reacts to changes, so Faktor1 is read here from the button already checked.
        ' RBIIm and RBG share 22.5. RBF takes NUDF's current value, and the white background
        ' clears any pending-change mark. If no button is checked, Faktor1 keeps its last value.
        For Each R As RadioButton In GBSpur.Controls
            If R.Checked Then
                Select Case CStr(R.Name)
                    Case "RBZ"
                        Faktor1 = 220
                    Case "RBN"
                        Faktor1 = 160
                    Case "RBTT"
                        Faktor1 = 120
                    Case "RBH0"
                        Faktor1 = 87
                    Case "RB0"
                        Faktor1 = 45
                    Case "RB1"
                        Faktor1 = 32
                    Case "RBIIm"
                        Faktor1 = 22.5
                    Case "RBG"
                        Faktor1 = 22.5
                    Case "RBF"
                        Faktor1 = NUDF.Value
                End Select
                NUDF.BackColor = Color.White
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the form to the state Load leaves it in, results cleared.
    ''' </summary>
    Private Sub BDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDisconnect.Click
        Clients.Disconnect()

        BConnect.Enabled = True
        BDisconnect.Enabled = False
        GBMess.Enabled = False
        GBSpur.Enabled = False
        GBEinheit.Enabled = False
        GBVermess.Enabled = False
        NUDF.Enabled = False
        BFOK.Enabled = False
        GBKorrektur.Enabled = False

        TBA.Text = ""
        Lx.Text = ""
        Ly.Text = ""
        Lz.Text = ""
        Ldx.Text = ""
        Ldy.Text = ""
        Ldz.Text = ""
        LGX.Text = ""
        LGY.Text = ""
        LGZ.Text = ""
        LGdx.Text = ""
        LGdy.Text = ""
        LGdz.Text = ""
        LIst.Text = ""
    End Sub

    Private Sub BMess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMess.Click
        Mess(True)
    End Sub

    ''' <summary>
    ''' Fehleranzeige is False for automatic refreshes, so failures then only clear the labels. The
    ''' shared x, y and z fields are overwritten on success.
    ''' </summary>
    Private Sub Mess(ByVal Fehleranzeige As Boolean)
        Dim xx As Single

        If Not Clients.Send_Command("130") Then
            TBA.Text = ""
            Lx.Text = ""
            Ly.Text = ""
            Lz.Text = ""
            LGX.Text = ""
            LGY.Text = ""
            LGZ.Text = ""

            If Fehleranzeige Then
                MessageBox.Show("Verbindungsfehler", "Verbindung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Exit Sub
        End If

        ' The "130" reply must carry exactly two parameters. Fewer or more are both reported as no
        ' selection, and the first parameter is taken as the object name.
        If Clients.ResultLength < 2 Then
            TBA.Text = ""
            Lx.Text = ""
            Ly.Text = ""
            Lz.Text = ""
            LGX.Text = ""
            LGY.Text = ""
            LGZ.Text = ""

            If Fehleranzeige Then
                MessageBox.Show("Kein Objekt ausgewählt", "Auswahl", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Exit Sub
        End If

        If Clients.ResultLength > 2 Then
            TBA.Text = ""
            Lx.Text = ""
            Ly.Text = ""
            Lz.Text = ""
            LGX.Text = ""
            LGY.Text = ""
            LGZ.Text = ""

            If Fehleranzeige Then
                MessageBox.Show("Kein Objekt ausgewählt", "Auswahl", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Exit Sub
        End If

        TBA.Text = C_Parameter(0)
        ' If the size request fails, C_Parameter still holds the selection reply, so the labels
        ' are cleared as for a lost connection.
        If Not Clients.Send_Command("108;" & TBA.Text) Then
            TBA.Text = ""
            Lx.Text = ""
            Ly.Text = ""
            Lz.Text = ""
            LGX.Text = ""
            LGY.Text = ""
            LGZ.Text = ""

            If Fehleranzeige Then
                MessageBox.Show("Verbindungsfehler", "Verbindung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Exit Sub
        End If
        ' Raw value times Faktor1 over Faktor2. For example, with raw 0.5, Faktor1 87 and Faktor2
        ' 10 (cm), x becomes 4.35.
        x = CSng(C_Parameter(0)) * Faktor1 / Faktor2
        y = CSng(C_Parameter(1)) * Faktor1 / Faktor2
        z = CSng(C_Parameter(2)) * Faktor1 / Faktor2

        x = Math.Round(x, 2)
        y = Math.Round(y, 2)
        z = Math.Round(z, 2)

        ' Under the invariant culture ToString gives a period, which is swapped for a comma for
        ' display, so 4.35 shows as "4,35".
        Lx.Text = x.ToString.Replace(".", ",")
        Ly.Text = y.ToString.Replace(".", ",")
        Lz.Text = z.ToString.Replace(".", ",")

        ' The unscaled server values are shown in parentheses next to the scaled ones.
        xx = Math.Round(CSng(C_Parameter(0)), 2)
        LGX.Text = "(" & xx.ToString.Replace(".", ",") & ")"
        xx = Math.Round(CSng(C_Parameter(1)), 2)
        LGY.Text = "(" & xx.ToString.Replace(".", ",") & ")"
        xx = Math.Round(CSng(C_Parameter(2)), 2)
        LGZ.Text = "(" & xx.ToString.Replace(".", ",") & ")"
    End Sub

    Private Sub BV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BV.Click
        Vermess(True)
    End Sub

    ''' <summary>
    ''' Reads both cube positions and shows the per-axis distances, scaled, plus the raw differences
    ''' in parentheses. It then refreshes ist and marks the correction factor as stale.
    ''' </summary>
    Private Sub Vermess(ByVal Fehleranzeige As Boolean)
        Dim xx As Single

        If Not Clients.Send_Command("102;" & MW1) Then
            Ldx.Text = ""
            Ldy.Text = ""
            Ldz.Text = ""
            LGdx.Text = ""
            LGdy.Text = ""
            LGdz.Text = ""
            LIst.Text = ""

            If Fehleranzeige Then
                MessageBox.Show(MW1 & " ist nicht Vorhanden", "Vermessen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Exit Sub
        End If
        ' The next Send_Command replaces C_Parameter, so MW1's coordinates are copied out before
        ' MW2 is queried.
        x1 = CSng(C_Parameter(0))
        y1 = CSng(C_Parameter(1))
        z1 = CSng(C_Parameter(2))

        If Not Clients.Send_Command("102;" & MW2) Then
            Ldx.Text = ""
            Ldy.Text = ""
            Ldz.Text = ""
            LGdx.Text = ""
            LGdy.Text = ""
            LGdz.Text = ""
            LIst.Text = ""

            If Fehleranzeige Then
                MessageBox.Show(MW2 & " ist nicht Vorhanden", "Vermessen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Exit Sub
        End If
        x2 = CSng(C_Parameter(0))
        y2 = CSng(C_Parameter(1))
        z2 = CSng(C_Parameter(2))

        ' Abs makes the distance independent of which cube lies further along. For example, with
        ' x1 2, x2 1.2, Faktor1 87 and mm, dx is 0.8 * 87 / 1 = 69.6.
        dx = Math.Abs(x1 - x2) * Faktor1 / Faktor2
        dy = Math.Abs(y1 - y2) * Faktor1 / Faktor2
        dz = Math.Abs(z1 - z2) * Faktor1 / Faktor2

        dx = Math.Round(dx, 2)
        dy = Math.Round(dy, 2)
        dz = Math.Round(dz, 2)
        Ldx.Text = dx.ToString.Replace(".", ",")
        Ldy.Text = dy.ToString.Replace(".", ",")
        Ldz.Text = dz.ToString.Replace(".", ",")

        xx = Math.Round(Math.Abs(x1 - x2), 2)
        LGdx.Text = "(" & xx.ToString.Replace(".", ",") & ")"
        xx = Math.Round(Math.Abs(y1 - y2), 2)
        LGdy.Text = "(" & xx.ToString.Replace(".", ",") & ")"
        xx = Math.Round(Math.Abs(z1 - z2), 2)
        LGdz.Text = "(" & xx.ToString.Replace(".", ",") & ")"

        ' The checked axis button supplies ist and LIst. If none is checked, both keep their
        ' previous values.
        If RBKx.Checked Then
            LIst.Text = Ldx.Text
            ist = dx
        End If
        If RBKy.Checked Then
            LIst.Text = Ldy.Text
            ist = dy
        End If
        If RBKz.Checked Then
            LIst.Text = Ldz.Text
            ist = dz
        End If
        ' The red "Berechnen" caption shows that KF no longer matches the new distance until BKF
        ' is clicked.
        BKF.Text = "Berechnen"
        BKF.BackColor = Color.LightCoral
    End Sub

    ''' <summary>
    ''' Shared by all GBSpur buttons. Only the newly checked button passes the first test, so the
    ''' refresh below runs once per switch.
    ''' </summary>
    Private Sub CBC(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        Select Case CStr(DirectCast(sender, RadioButton).Name)
            Case "RBZ"
                Faktor1 = 220
            Case "RBN"
                Faktor1 = 160
            Case "RBTT"
                Faktor1 = 120
            Case "RBH0"
                Faktor1 = 87
            Case "RB0"
                Faktor1 = 45
            Case "RB1"
                Faktor1 = 32
            Case "RBIIm"
                Faktor1 = 22.5
            Case "RBG"
                Faktor1 = 22.5
            Case "RBF"
                ' Selecting RBF adopts NUDF's current value directly, so its pending-change colour
                ' is cleared here.
                If NUDF.BackColor <> Color.White Then
                    NUDF.BackColor = Color.White
                End If
                Faktor1 = NUDF.Value
        End Select
        ' Both results are recomputed with the new factor; failures only clear the labels.
        Mess(False)
        Vermess(False)
    End Sub

    ''' <summary>
    ''' Shared by all GBEinheit buttons. Like CBC, it acts only for the newly checked one, and it
    ''' also updates LEIst and LEsoll, which Load leaves alone.
    ''' </summary>
    Private Sub CBM(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        Select Case CStr(DirectCast(sender, RadioButton).Name)
            Case "RBM"
                Faktor2 = 1000
                LEX.Text = "m"
            Case "RBDM"
                Faktor2 = 100
                LEX.Text = "dm"
            Case "RBZM"
                Faktor2 = 10
                LEX.Text = "cm"
            Case "RBMM"
                Faktor2 = 1
                LEX.Text = "mm"
            Case "RBZO"
                Faktor2 = 25.4
                LEX.Text = "Zoll"
        End Select
        LEY.Text = LEX.Text
        LEZ.Text = LEX.Text
        LEdx.Text = LEX.Text
        LEdy.Text = LEX.Text
        LEdz.Text = LEX.Text
        LEIst.Text = LEX.Text
        LEsoll.Text = LEX.Text
        Mess(False)
        Vermess(False)
    End Sub

    ''' <summary>
    ''' One handler for three buttons. It reads both cube positions fresh, then the sender's name
    ''' picks the axis to take from MW1.
    ''' </summary>
    Private Sub BX12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BY12.Click, BZ12.Click, BX12.Click
        If Not Clients.Send_Command("102;" & MW1) Then
            MessageBox.Show(MW1 & " ist nicht Vorhanden", "Vermessen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Ldx.Text = ""
            Ldy.Text = ""
            Ldz.Text = ""
            Exit Sub
        End If
        x1 = CSng(C_Parameter(0))
        y1 = CSng(C_Parameter(1))
        z1 = CSng(C_Parameter(2))

        If Not Clients.Send_Command("102;" & MW2) Then
            MessageBox.Show(MW2 & " ist nicht Vorhanden", "Vermessen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Ldx.Text = ""
            Ldy.Text = ""
            Ldz.Text = ""
            Exit Sub
        End If
        x2 = CSng(C_Parameter(0))
        y2 = CSng(C_Parameter(1))
        z2 = CSng(C_Parameter(2))


        ' MW2 is sent with the clicked axis coordinate taken from MW1 and the other two kept. For
        ' BX12 with MW1 at (1, 2, 3) and MW2 at (4, 5, 6), the command carries 1;5;6. ToString
        ' writes these with a period because of the invariant culture.
        Select Case CStr(DirectCast(sender, Button).Name)
            Case "BX12"
                Clients.Send_Command("103;" & MW2 & ";" & x1.ToString & ";" & y2.ToString & ";" & z2.ToString)

            Case "BY12"
                Clients.Send_Command("103;" & MW2 & ";" & x2.ToString & ";" & y1.ToString & ";" & z2.ToString)

            Case "BZ12"
                Clients.Send_Command("103;" & MW2 & ";" & x2.ToString & ";" & y2.ToString & ";" & z1.ToString)

        End Select

        ' Rereads both positions so the distance labels reflect the position just sent.
        Vermess(False)
    End Sub

    ''' <summary>
    ''' A new value is only marked as pending; Faktor1 changes when BFOK is clicked or RBF is
    ''' selected.
    ''' </summary>
    Private Sub NUDF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDF.ValueChanged
        NUDF.BackColor = Color.LightCoral
        BFOK.Enabled = True
    End Sub

    ''' <summary>
    ''' The mark is cleared either way, but Faktor1 is only replaced while RBF is checked. Otherwise
    ''' CBC picks the value up when RBF is later selected.
    ''' </summary>
    Private Sub BFOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFOK.Click
        BFOK.Enabled = False
        NUDF.BackColor = Color.White
        If Not RBF.Checked Then Exit Sub
        Faktor1 = NUDF.Value
        Mess(False)
        Vermess(False)
    End Sub


    ''' <summary>
    ''' Shared by the three axis buttons, and mirrors the end of Vermess using the stored dx, dy and
    ''' dz without asking the server again.
    ''' </summary>
    Private Sub RBKx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBKx.CheckedChanged, RBKy.CheckedChanged, RBKz.CheckedChanged
        If Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        If RBKx.Checked Then
            LIst.Text = Ldx.Text
            ist = dx
        End If
        If RBKy.Checked Then
            LIst.Text = Ldy.Text
            ist = dy
        End If
        If RBKz.Checked Then
            LIst.Text = Ldz.Text
            ist = dz
        End If
        BKF.Text = "Berechnen"
        BKF.BackColor = Color.LightCoral
    End Sub

    ''' <summary>
    ''' Character 44 (comma) is turned into 46 (period), the decimal separator under the invariant
    ''' culture, so the German habit of typing a comma still works.
    ''' </summary>
    Private Sub NUDSoll_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NUDSoll.KeyPress
        Select Case Asc(e.KeyChar)
            Case 44
                e.KeyChar = Chr(46)

        End Select
    End Sub

    ''' <summary>
    ''' Any new target value makes the displayed KF stale.
    ''' </summary>
    Private Sub NUDSoll_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDSoll.ValueChanged
        BKF.Text = "Berechnen"
        BKF.BackColor = Color.LightCoral
    End Sub

    ''' <summary>
    ''' Without a distance, or when ist is 0, the button stays red instead of dividing by zero.
    ''' Otherwise KF is soll / ist to three decimals: for example, soll 100 and ist 80 give 1.25,
    ''' shown as "1,25".
    ''' </summary>
    Private Sub BKF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BKF.Click
        If LIst.Text = "" Or ist = 0 Then
            BKF.Text = "Berechnen"
            BKF.BackColor = Color.LightCoral
        Else
            soll = CSng(NUDSoll.Value)
            KF = Math.Round(soll / ist, 3)
            BKF.BackColor = Color.White
            BKF.Text = KF.ToString.Replace(".", ",")
        End If
    End Sub

End Class
