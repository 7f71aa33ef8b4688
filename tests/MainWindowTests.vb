<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test opens the main window as the program does and uses it as its user would. Weights are
' worked out by hand from Calculate: the sum is in lbs (empty 7276 + oil 120 = 7396, kg × 2.2), and
' the loaded MAC is Round((Round(Mt / TOW, 2) - 2) / 89.33, 2) with Mt = 118156.52 - 13.5 crew
' + 37 fuel + 72 (cargo + passengers) (lbs).
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' Settings is the shared default settings object, so values set by menu clicks or by one
    ''' test's own lines stay behind for the next test. The constructor resets Unit, FS and Currency
    ''' for this reason, and DisableTestParallelization stops two tests from writing them at once.
    ''' </summary>
    Private ReadOnly Settings As Anna_Loadmanager.My.MySettings = Anna_Loadmanager.My.MySettings.Default
    ''' <summary>
    ''' Holds the window most recently returned by Start. Dispose only releases this one, so a test
    ''' that starts a second window must dispose or close the first one itself.
    ''' </summary>
    Private Window As BelnoBex_An2_LM_Main
    ''' <summary>
    ''' Set only by Simulator. Nothing means the test made no temp file and there is nothing to
    ''' delete.
    ''' </summary>
    Private SimulatorFile As String

    ''' <summary>
    ''' xUnit builds a new instance before every test, so this runs each time. Clearing
    ''' FSUIPC_SIMULATOR makes FSUIPCConnection.Open throw "No simulator is running", so a test
    ''' stays disconnected unless it calls Simulator before Start.
    ''' </summary>
    Public Sub New()
        Settings.Unit = "KGS"
        Settings.FS = "FSX"
        Settings.Currency = "USD"
        Environment.SetEnvironmentVariable("FSUIPC_SIMULATOR", Nothing)
    End Sub

    ''' <summary>
    ''' Window is disposed without a null check, so every test must call Start at least once.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
        If SimulatorFile IsNot Nothing Then File.Delete(SimulatorFile)
    End Sub

    Private Function Start() As BelnoBex_An2_LM_Main
        ' A new form per call, shown as the program shows it. The test reads its controls only
        ' after Show returns.
        Window = New BelnoBex_An2_LM_Main()
        Window.Show()
        Return Window
    End Function

    ' A running simulator with tanks 1 and 2 and stations 0 to 13, all empty.
    Private Function Simulator(ByVal name As String) As String
        ' GetTempFileName creates an empty file and WriteAllLines replaces its contents. The first
        ' line is the simulator name that Open compares, followed by 2 tank lines and 14 station
        ' lines in the "keyword index lbs" form that RefreshData splits on spaces.
        SimulatorFile = IO.Path.GetTempFileName()
        File.WriteAllLines(SimulatorFile, {name, "tank 1 0", "tank 2 0"}.Concat(Enumerable.Range(0, 14).Select(Function(i) "station " & i & " 0")))
        ' The variable must be set before Start. If the name written here differs from Settings.FS
        ' (for example "P3D" against the default "FSX"), Open throws "The running simulator is not
        ' FSX."
        Environment.SetEnvironmentVariable("FSUIPC_SIMULATOR", SimulatorFile)
        Return SimulatorFile
    End Function

    ' Raises a control's event as a user's mouse or key would, through its protected On... method.
    Private Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        ' The lookup is on GetType(Control), where OnMouseClick and OnKeyDown are declared.
        ' MethodInfo.Invoke on a virtual method still reaches overrides in the target's class, so
        ' the form's handlers run as they would for real input.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Private Shared Sub ClickSeat(ByVal seat As Panel)
        ' A single left click at (5, 5), inside the panel, with a wheel delta of 0.
        Raise(seat, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    ' Runs the action and returns the text of the message box it shows, which is closed at once.
    Private Shared Function MessageShownBy(ByVal action As Action) As String
        ' Stays Nothing if no message box appears, so the caller's assertion fails instead of
        ' hanging.
        Dim text As String = Nothing
        ' This is the Windows Forms timer: it has a Tick event. Its ticks are handled by the UI
        ' thread's message loop, which the modal message box keeps pumping while action is blocked
        ' inside it. That lets the handler find and close the box.
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    ' ToList copies the matching forms first, because Close removes a form from
                    ' Application.OpenForms while the loop is still walking it.
                    For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        ' The box's text sits in a private field, so reflection reads it. If more
                        ' than one box is open, the last one read wins.
                        text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                        box.Close()
                    Next
                End Sub
            ' The timer must start before action, because action does not return until the box is
            ' closed.
            closer.Start()
            action()
        End Using
        Return text
    End Function

    <Fact>
    Public Sub StartShowsTheEmptyAircraftAndConnects()
        Simulator("FSX")
        With Start()
            Assert.Matches("^BelnoBex An-2 LoadManager - Version \d+\.\d+\.\d+\.\d+$", .Text)
            Assert.True(.MainMenuKg.Checked)
            ' 7396 / 2.2 = 3361.8, rounded to 3362. This is the empty aircraft with nothing
            ' loaded.
            Assert.Equal("3362", .tbTOW.Text)
            Assert.Equal("0.1709", .tbEmptyAircraftMAC.Text)
            Assert.Equal("Send to FSX", .btnSave.Text)
            Assert.NotNull(.Panel1.BackgroundImage)
            Assert.Equal("Connected to FSX FSUIPC", .MainMenuFSUIPC.Text)
            ' The first window is disposed here because the class Dispose only releases the one
            ' started next.
            .Dispose()
        End With
        ' With the variable cleared, the second window's Open finds no file and fails.
        Environment.SetEnvironmentVariable("FSUIPC_SIMULATOR", Nothing)
        Assert.Equal("Cannot connect to FSUIPC...", Start().MainMenuFSUIPC.Text)
    End Sub

    <Fact>
    Public Sub PassengerSeatsFillAndEmpty()
        With Start()
            ClickSeat(.pnlSeat1)
            ClickSeat(.pnlSeat2)
            Assert.Equal(Color.Black, .pnlSeat2.BackColor)
            ' Each filled seat counts as one passenger at 85 kg, so two give 170.
            Assert.Equal("2", .tbPassengers.Text)
            Assert.Equal("170", .tbPassengerWeight.Text)
            ' (7396 + 374) / 2.2 = 3531.8; Mt 118156.52 + 72 × 374 = 145084.52; / 7770 = 18.67 → 0.187
            Assert.Equal("3532", .tbTOW.Text)
            Assert.Equal("0.19", .tbLoadedAircraftMAC.Text)
            Assert.Equal("Trim for 2 seconds.", .lblTrimSetting.Text)
            ' Clicking a filled seat empties it: (7396 + 187) / 2.2 = 3446.8, shown as 3447.
            ClickSeat(.pnlSeat1)
            Assert.Equal(Color.White, .pnlSeat1.BackColor)
            Assert.Equal("1", .tbPassengers.Text)
            Assert.Equal("85", .tbPassengerWeight.Text)
            Assert.Equal("3447", .tbTOW.Text)
        End With
    End Sub

    <Fact>
    Public Sub PilotSeatsFillAndEmpty()
        With Start()
            ClickSeat(.pnlPilot1)
            ClickSeat(.pnlPilot2)
            ' Pilot seats add to the crew rather than the passengers. The same 170 kg gives the
            ' same TOW but a lower MAC, because crew weight carries a moment of -13.5 per lb
            ' against 72 for cargo and passengers.
            Assert.Equal("2", .tbCrew.Text)
            Assert.Equal("170", .tbCrewWeight.Text)
            ' Mt 118156.52 - 13.5 × 374 = 113107.52; / 7770 = 14.56, (14.56 - 2) / 89.33 = 0.141
            Assert.Equal("3532", .tbTOW.Text)
            Assert.Equal("0.14", .tbLoadedAircraftMAC.Text)
            Assert.Equal("Trim for 1 second.", .lblTrimSetting.Text)
            ClickSeat(.pnlPilot1)
            Assert.Equal(Color.White, .pnlPilot1.BackColor)
            Assert.Equal("1", .tbCrew.Text)
            Assert.Equal("85", .tbCrewWeight.Text)
        End With
    End Sub

    <Fact>
    Public Sub CargoTakesDigitsAndRecalculatesOnChange()
        With Start()
            ' Only D0, D9 and Back should get through. Letters, numeric keypad digits and minus
            ' must all be suppressed, and the assertion checks each key against SuppressKeyPress.
            For Each key As Keys In {Keys.D0, Keys.D9, Keys.Back, Keys.A, Keys.NumPad5, Keys.OemMinus}
                Dim e As New KeyEventArgs(key)
                Raise(.tbCargoWeight, "OnKeyDown", e)
                Assert.Equal(key = Keys.D0 OrElse key = Keys.D9 OrElse key = Keys.Back, Not e.SuppressKeyPress)
            Next
            ' One step of the cargo box is 1 kg, which is 2.2 lbs in the sum. DownButton then
            ' brings TOW back to the empty 3362.
            .tbCargoWeight.UpButton()
            ' (7396 + 2.2) / 2.2 = 3363
            Assert.Equal("3363", .tbTOW.Text)
            .tbCargoWeight.DownButton()
            Assert.Equal("3362", .tbTOW.Text)
            .tbCargoWeight.Value = 100
            ' (7396 + 220) / 2.2 = 3461.8; Mt 118156.52 + 72 × 220 = 133996.52; / 7616 = 17.59 → 0.175
            Assert.Equal("3462", .tbTOW.Text)
            Assert.Equal("0.17", .tbLoadedAircraftMAC.Text)
        End With
    End Sub

    <Fact>
    Public Sub FuelSliderFillsTanksEnduranceCostAndBalance()
        With Start()
            ' Setting Value in code raises the slider's change event, so the fuel box, both tank
            ' bars and the labels all update. The 862 is split evenly, 431 to each tank.
            .TrackBarFuel.Value = 862
            Assert.Equal("862", .tbCurrentFuel.Text)
            Assert.Equal(431, .pgFuelLeft.Value)
            Assert.Equal(431, .pgFuelRight.Value)
            ' 862 / 0.75 / 175 = 6.568 × 60 min, × 1182.8067 US Dollars
            Assert.Equal("The loaded fuel lasts for 394 minutes of flying.", .lblTime.Text)
            Assert.Equal("This flight would cost you around 7768 US Dollars.", .lblCost.Text)
            ' (7396 + 1896.4) / 2.2 = 4223.8; Mt 118156.52 + 37 × 1896.4 = 188323.32; / 9292.4 = 20.27 → 0.205
            Assert.Equal("4224", .tbTOW.Text)
            Assert.Equal("0.2", .tbLoadedAircraftMAC.Text)
            Assert.Equal(New Point(376, 269), .pnlLoadedMAC.Location)
        End With
    End Sub

    <Fact>
    Public Sub OverloadIsShownAndCleared()
        With Start()
            ' (7396 + 6600) / 2.2 = 6362 kg, past 5500
            .tbCargoWeight.Value = 3000
            Assert.Equal("6362", .tbTOW.Text)
            ' Red shows the overload. Green comes back once cargo returns to 0, as asserted below.
            Assert.Equal(Color.Red, .tbTOW.BackColor)
            Assert.Equal("overloaded", .tbEmptyAircraftMAC.Text)
            Assert.Equal("overloaded", .tbLoadedAircraftMAC.Text)
            Assert.Equal("Error - airplane overloaded!", .lblTrimSetting.Text)
            Assert.False(.pnlEmptyMAC.Visible)
            Assert.False(.pnlLoadedMAC.Visible)
            .tbCargoWeight.Value = 0
            Assert.Equal(Color.Green, .tbTOW.BackColor)
            Assert.Equal("0.1709", .tbEmptyAircraftMAC.Text)
            Assert.True(.pnlEmptyMAC.Visible AndAlso .pnlLoadedMAC.Visible)
        End With
    End Sub

    <Fact>
    Public Sub UnitConvertsBetweenKgAndLbs()
        With Start()
            ClickSeat(.pnlPilot1)
            ClickSeat(.pnlSeat1)
            .TrackBarFuel.Value = 862
            .tbCargoWeight.Value = 100
            ' Clicking the unit that is already checked must not convert again. All values stay in
            ' kg, and 85 + 85 + 100 + 862 = 1132 kg gives 4494.
            .MainMenuKg.PerformClick()
            Assert.True(.MainMenuKg.Checked)
            Assert.Equal({"85", "85", "100", "862", "4494"}, {.tbCrewWeight.Text, .tbPassengerWeight.Text, .tbCargoWeight.Value.ToString(), .tbCurrentFuel.Text, .tbTOW.Text})
            .MainMenuLBS.PerformClick()
            ' A second LBS click must leave the lbs values alone: 85 × 2.2 = 187, 100 × 2.2 = 220
            ' and 862 × 2.2 = 1896.4, shown as 1896.
            .MainMenuLBS.PerformClick()
            Assert.True(.MainMenuLBS.Checked AndAlso Not .MainMenuKg.Checked)
            Assert.Equal("LBS", Settings.Unit)
            Assert.Equal({"187", "187", "220", "1896", "1896", "12125"}, {.tbCrewWeight.Text, .tbPassengerWeight.Text, .tbCargoWeight.Value.ToString(), .tbCurrentFuel.Text, .tbMaxFuel.Text, .tbMTOW.Text})
            ' 431 kg × 2.2 = 948.2, so both the bar maximum and its value read 948.
            Assert.Equal({948, 948, 948, 948}, {.pgFuelLeft.Maximum, .pgFuelRight.Maximum, .pgFuelLeft.Value, .pgFuelRight.Value})
            ' 7396 + 187 + 187 + 220 + 1896
            Assert.Equal("9886", .tbTOW.Text)
            ' Converting back gives 187 / 2.2 = 85 and 1896 / 2.2 = 862 again. TOW is the same as
            ' before the round trip.
            .MainMenuKg.PerformClick()
            Assert.True(.MainMenuKg.Checked AndAlso Not .MainMenuLBS.Checked)
            Assert.Equal("KGS", Settings.Unit)
            Assert.Equal({"85", "85", "100", "862", "862", "5500"}, {.tbCrewWeight.Text, .tbPassengerWeight.Text, .tbCargoWeight.Value.ToString(), .tbCurrentFuel.Text, .tbMaxFuel.Text, .tbMTOW.Text})
            Assert.Equal({431, 431, 431, 431}, {.pgFuelLeft.Maximum, .pgFuelRight.Maximum, .pgFuelLeft.Value, .pgFuelRight.Value})
            ' (7396 + 2.2 × 1132) / 2.2 = 4493.8
            Assert.Equal("4494", .tbTOW.Text)
        End With
    End Sub

    <Fact>
    Public Sub CurrencyChangesTheCost()
        With Start()
            .TrackBarFuel.Value = 862
            ' The cost line is rebuilt in the new currency from the same fuel, and the choice is
            ' stored in Settings.Currency.
            .MainMenuEUR.PerformClick()
            Assert.True(.MainMenuEUR.Checked AndAlso Not .MainMenuUSD.Checked)
            Assert.Equal("This flight would cost you around 5911 Euros.", .lblCost.Text)
            Assert.Equal("EUR", Settings.Currency)
            .MainMenuUSD.PerformClick()
            Assert.Equal("This flight would cost you around 7768 US Dollars.", .lblCost.Text)
            Assert.Equal("USD", Settings.Currency)
        End With
    End Sub

    <Fact>
    Public Sub SimulatorChoiceRemakesTheConnection()
        ' The file names P3D while Settings.FS is FSX, so the window starts disconnected. The
        ' tooltip carries the exception's message.
        Simulator("P3D")
        With Start()
            Assert.Equal("Cannot connect to FSUIPC...", .MainMenuFSUIPC.Text)
            Assert.Equal("The running simulator is not FSX.", .MainMenuFSUIPC.ToolTipText)
            .MainMenuFSUIPCP3D.PerformClick()
            Assert.True(.MainMenuFSUIPCP3D.Checked AndAlso Not .MainMenuFSUIPCFSX.Checked)
            Assert.Equal("Send to P3D", .btnSave.Text)
            Assert.Equal("Connected to P3D FSUIPC", .MainMenuFSUIPC.Text)
            Assert.Equal(Color.Green, .MainMenuFSUIPC.ForeColor)
            Assert.Equal("P3D", Settings.FS)
            ' Switching back to FSX opens again, and the file's first line still says P3D, so the
            ' connection fails and the label turns red.
            .MainMenuFSUIPCFSX.PerformClick()
            Assert.Equal("Send to FSX", .btnSave.Text)
            Assert.Equal("Cannot connect to FSUIPC...", .MainMenuFSUIPC.Text)
            Assert.Equal(Color.Red, .MainMenuFSUIPC.ForeColor)
            Assert.Equal("FSX", Settings.FS)
        End With
    End Sub

    <Fact>
    Public Sub NoPayloadEmptiesEverything()
        With Start()
            ClickSeat(.pnlPilot1)
            ClickSeat(.pnlSeat5)
            .TrackBarFuel.Value = 500
            .tbCargoWeight.Value = 50
            ' Everything goes back to zero, including the slider itself, and TOW returns to the
            ' empty 3362.
            .MainMenuNoPayload.PerformClick()
            Assert.Equal(Color.White, .pnlPilot1.BackColor)
            Assert.Equal(Color.White, .pnlSeat5.BackColor)
            Assert.Equal({"0", "0", "0", "0", "0", "0"}, {.tbCrew.Text, .tbCrewWeight.Text, .tbPassengers.Text, .tbPassengerWeight.Text, .tbCargoWeight.Value.ToString(), .tbCurrentFuel.Text})
            Assert.Equal(0, .TrackBarFuel.Value)
            Assert.Equal("3362", .tbTOW.Text)
        End With
    End Sub

    <Fact>
    Public Sub RandomPayloadIsWeighedWithItsCargo()
        With Start()
            .MainMenuRandomPayload.PerformClick()
            Dim seats As Panel() = {.pnlSeat1, .pnlSeat2, .pnlSeat3, .pnlSeat4, .pnlSeat5, .pnlSeat6, .pnlSeat7, .pnlSeat8, .pnlSeat9, .pnlSeat10, .pnlSeat11, .pnlSeat12}
            ' Random payload picks its own seats and amounts, so the test counts the filled seats
            ' and derives the expected weights from them. Pilot 1 is always filled, while pilot 2
            ' is optional.
            Dim filled As Integer = seats.Count(Function(p) p.BackColor = Color.Black)
            Dim crew As Integer = If(.pnlPilot2.BackColor = Color.Black, 2, 1)
            Assert.Equal(Color.Black, .pnlPilot1.BackColor)
            Assert.Equal({crew, filled}, {CInt(.tbCrew.Text), CInt(.tbPassengers.Text)})
            Assert.Equal({85 * crew, 85 * filled}, {CInt(.tbCrewWeight.Text), CInt(.tbPassengerWeight.Text)})
            Dim fuel As Integer = CInt(.tbCurrentFuel.Text)
            Dim cargo As Integer = CInt(.tbCargoWeight.Value)
            Assert.InRange(fuel, 200, 861)
            Assert.Equal(fuel, .TrackBarFuel.Value)
            Assert.InRange(cargo, 0, 199)
            ' The expected TOW is computed the same way as in Calculate: lbs summed first, then
            ' divided by 2.2 and rounded.
            Assert.Equal(Math.Round((7396 + 2.2 * (85 * (crew + filled) + cargo + fuel)) / 2.2).ToString(), .tbTOW.Text)
        End With
    End Sub

    <Fact>
    Public Sub SendWritesFuelAndStationsInLbs()
        Dim path As String = Simulator("FSX")
        With Start()
            ClickSeat(.pnlPilot1)
            ClickSeat(.pnlSeat1)
            ClickSeat(.pnlSeat3)
            .TrackBarFuel.Value = 862
            .tbCargoWeight.Value = 100
            ' btnSave shows a message box, so the click goes through MessageShownBy, which closes
            ' the box and returns its text.
            Assert.Equal("Payload data and fuel loaded! Enjoy your An-2 ride!", MessageShownBy(AddressOf .btnSave.PerformClick))
        End With
        ' Fuel 862 / 2 = 431 kg a tank = 948 lbs; crew 187; cargo 220 / 12 = 18 on each seat, + 187 when filled
        Dim seats As String() = {"205", "18", "205", "18", "18", "18", "18", "18", "18", "18", "18", "18"}
        ' WriteChanges keeps the file's first line and writes tanks, then stations, in ascending
        ' key order. Station 0 holds the crew, station 1 the 120 lbs of oil, and stations 2 to 13
        ' are seats 1 to 12.
        Assert.Equal({"FSX", "tank 1 948", "tank 2 948", "station 0 187", "station 1 120"}.Concat(seats.Select(Function(w, i) "station " & (i + 2) & " " & w)), File.ReadAllLines(path))
    End Sub

    <Fact>
    Public Sub SendWithoutConnectionLeavesTheSimulatorAlone()
        Dim path As String = Simulator("P3D")
        ' The whole text is captured so the final comparison shows the file was not rewritten at
        ' all.
        Dim before As String = File.ReadAllText(path)
        With Start()
            .TrackBarFuel.Value = 862
            Assert.Equal("FSUIPC not connected, cannot send the fuel to FSX!", MessageShownBy(AddressOf .btnSave.PerformClick))
        End With
        Assert.Equal(before, File.ReadAllText(path))
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Start()
        Dim text As String = MessageShownBy(AddressOf Window.AboutToolStripMenuItem.PerformClick)
        ' The version sits on its own line inside the About text, between carriage returns.
        Assert.Matches("\rVersion \d+\.\d+\.\d+\.\d+\r", text)
    End Sub

    <Fact>
    Public Sub CloseEndsTheConnectionAndKeepsTheChoices()
        Simulator("P3D")
        With Start()
            .MainMenuLBS.PerformClick()
            .MainMenuEUR.PerformClick()
            .MainMenuFSUIPCP3D.PerformClick()
            ' Closing disposes the window and ends the connection, so RefreshData then throws
            ' "FSUIPC is not connected."
            .MainMenu_Close.PerformClick()
            Assert.True(.IsDisposed)
        End With
        Assert.Throws(Of FSUIPCException)(Sub() FSUIPCConnection.PayloadServices.RefreshData())
        ' The second window reads the choices saved in Settings: LBS limits, EUR and P3D. It
        ' connects because the file still says P3D, and the cost is 0 because no fuel is loaded.
        With Start()
            Assert.True(.MainMenuLBS.Checked AndAlso .MainMenuEUR.Checked AndAlso .MainMenuFSUIPCP3D.Checked)
            Assert.Equal({"1896", "12125", "Send to P3D", "Connected to P3D FSUIPC"}, {.tbMaxFuel.Text, .tbMTOW.Text, .btnSave.Text, .MainMenuFSUIPC.Text})
            Assert.Equal("This flight would cost you around 0 Euros.", .lblCost.Text)
        End With
    End Sub

    ' The rules and branches the jobs rest on.

    <Fact>
    Public Sub UnknownSettingsFallBackToKgFsxAndDollars()
        ' Values the window does not recognise select the first item of each menu: kg, FSX and US
        ' Dollars.
        Settings.Unit = "STONE"
        Settings.FS = ""
        Settings.Currency = "GBP"
        With Start()
            Assert.True(.MainMenuKg.Checked AndAlso .MainMenuFSUIPCFSX.Checked AndAlso .MainMenuUSD.Checked)
            Assert.Equal({"862", "5500", "Send to FSX", "This flight would cost you around 0 US Dollars."}, {.tbMaxFuel.Text, .tbMTOW.Text, .btnSave.Text, .lblCost.Text})
        End With
    End Sub

    <Fact>
    Public Sub SendInLbsSendsTheWeightsAsShown()
        ' In LBS mode the shown values are sent as they are: 1000 / 2 = 500 per tank, and 100 / 12
        ' = 8.33 is sent as 8. Seat 12, at station 13, gets 8 + 187 = 195.
        Settings.Unit = "LBS"
        Dim path As String = Simulator("FSX")
        With Start()
            ClickSeat(.pnlPilot1)
            ClickSeat(.pnlSeat12)
            .TrackBarFuel.Value = 1000
            .tbCargoWeight.Value = 100
            MessageShownBy(AddressOf .btnSave.PerformClick)
        End With
        ' 1000 / 2 a tank; cargo 100 / 12 = 8 on each seat, + 187 on seat 12
        Dim seats As String() = Enumerable.Repeat("8", 11).Concat({"195"}).ToArray()
        Assert.Equal({"FSX", "tank 1 500", "tank 2 500", "station 0 187", "station 1 120"}.Concat(seats.Select(Function(w, i) "station " & (i + 2) & " " & w)), File.ReadAllLines(path))
    End Sub

    <Fact>
    Public Sub SendShowsTheSimulatorsError()
        Dim path As String = Simulator("FSX")
        ' The file has no tank 2, so GetFuelTank(2) throws during the send. The exception's
        ' message appears in the box.
        File.WriteAllLines(path, {"FSX", "tank 1 0", "station 0 0"})
        With Start()
            Assert.Contains("The aircraft has no fuel tank 2.", MessageShownBy(AddressOf .btnSave.PerformClick))
        End With
        ' The file is unchanged after the failed send.
        Assert.Equal({"FSX", "tank 1 0", "station 0 0"}, File.ReadAllLines(path))
    End Sub
End Class
