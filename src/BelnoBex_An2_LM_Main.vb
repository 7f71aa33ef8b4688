' Windows Forms load planner for one aircraft type. Seat panels, the fuel slider and the cargo box
' change the crew, passenger, fuel and cargo boxes, and each of these changes ends in Calculate.
' Calculate sums a takeoff weight in lbs, checks it against the maximum, and places empty and
' loaded balance markers as fractions of MAC. State is shared through the controls: seat BackColor
' marks occupancy, menu check marks pick unit, currency and simulator, and PassengerWeight also
' records which unit the boxes hold. btnSave sends fuel and per-seat payload through the FSUIPC
' client library, and only after ConnectToFSUIPC has left its menu item green. At load, the saved
' settings are replayed through the same click handlers before connecting and calculating.
Imports FSUIPC
Imports System.Math

''' <summary>
''' Weight boxes hold numbers in the selected unit, and the two unit handlers are the only code here
''' that rescales values already in the boxes. PassengerWeight is 85 while the boxes hold kg and 187
''' (85 × 2.2) while they hold lbs.
''' </summary>
Public Class BelnoBex_An2_LM_Main
    'Variables - Weight and Balance
    Dim PassengerWeight As Integer = 85
    Dim FSXPath As String = ""
    Dim AircraftCFGPath2 As String = ""
    ''' <summary>
    ''' Becomes D1 in Calculate, so changing it moves G1, Gt and with them both MAC figures.
    ''' </summary>
    Dim LengthOfWheelBase As Integer = 325
    ''' <summary>
    ''' Shown in the debug list as H1, and no result in Calculate is computed from it.
    ''' </summary>
    Dim HeightOfMainGear As Integer = 12

    Private Sub MainMenu_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenu_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A switch from lbs divides the existing crew, passenger, cargo and fuel values by 2.2. Choosing
    ''' kg while kg is shown, as at form load, changes nothing but the checked item.
    ''' </summary>
    Private Sub MainMenuKg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuKg.Click
        MainMenuKg.Checked = True
        MainMenuLBS.Checked = False
        My.Settings.Unit = "KGS"
        If PassengerWeight = 85 Then Return
        PassengerWeight = 85
        ' Limits are set before the boxes are rewritten: 862 is 1896 / 2.2 rounded, and each gauge
        ' gets half of it, 431, because TrackBarFuel_ValueChanged puts half the fuel on each side.
        TrackBarFuel.Maximum = 862
        tbMaxFuel.Text = 862
        tbMTOW.Text = 5500
        pgFuelLeft.Maximum = 431
        pgFuelRight.Maximum = 431

        Dim emptyweight As Integer = 3300
        ' LbstoKG takes its argument ByRef, so each call also writes the unrounded kg value back
        ' into the box it was given, and the assignments below replace it with the rounded figure;
        ' for example 187 lbs of crew becomes 85.
        Dim crewweight As Integer = Round(LbstoKG(tbCrewWeight.Text), 0)
        Dim paxweight As Integer = Round(LbstoKG(tbPassengerWeight.Text), 0)
        Dim cargoweight As Integer = Round(LbstoKG(tbCargoWeight.Value), 0)
        Dim fuelweight As Integer = Round(LbstoKG(tbCurrentFuel.Text), 0)
        Dim oilweight As Integer = 55

        'Variables - Load Manager
        If fuelweight > 1014 Then
            tbCurrentFuel.Text = 1014
            TrackBarFuel.Value = tbCurrentFuel.Text
        Else
            ' Setting the text fires tbCurrentFuel_TextChanged for the cost and time labels, and
            ' setting TrackBarFuel.Value then fires TrackBarFuel_ValueChanged, which refills the
            ' gauges and runs Calculate.
            tbCurrentFuel.Text = fuelweight.ToString
            TrackBarFuel.Value = tbCurrentFuel.Text
        End If
        tbCrewWeight.Text = crewweight.ToString
        tbPassengerWeight.Text = paxweight.ToString
        tbCargoWeight.Value = cargoweight

        'TOW
        Dim TOW As New Integer
        ' This kg total is only a first display, because the Calculate call below rebuilds tbTOW
        ' from the boxes.
        TOW = emptyweight + cargoweight + paxweight + fuelweight + oilweight + crewweight

        'Show TOW
        tbTOW.Text = TOW

        'Berechnung
        Calculate()
    End Sub

    Private Sub MainMenuLBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuLBS.Click
        MainMenuKg.Checked = False
        MainMenuLBS.Checked = True
        My.Settings.Unit = "LBS"
        ' The early return stops a second lbs click from multiplying the boxes by 2.2 again.
        If PassengerWeight = 187 Then Return
        PassengerWeight = 187
        ' 1896 lbs is the fuel limit in this unit, and each gauge maximum is half of it, 948.
        TrackBarFuel.Maximum = 1896
        tbMaxFuel.Text = 1896
        tbMTOW.Text = 12125
        pgFuelLeft.Maximum = 948
        pgFuelRight.Maximum = 948

        ' Kg fuel is scaled by 2.2 and rounded up: 500 kg gives 1100 lbs, while 862 kg gives
        ' Ceiling(1896.4) = 1897, which is clamped to the slider maximum of 1896.
        If Ceiling(2.2 * tbCurrentFuel.Text) > 1896 Then
            tbCurrentFuel.Text = 1896
            TrackBarFuel.Value = tbCurrentFuel.Text
        Else
            tbCurrentFuel.Text = Ceiling(2.2 * tbCurrentFuel.Text)
            TrackBarFuel.Value = tbCurrentFuel.Text
        End If

        Dim emptyweight As Integer = 7276
        ' KGtoLbs multiplies by 2.2, so one 85 kg occupant becomes 187 lbs, which matches the new
        ' PassengerWeight and keeps later seat toggles consistent with these totals.
        Dim crewweight As Integer = Round(KGtoLbs(tbCrewWeight.Text), 0)
        Dim paxweight As Integer = Round(KGtoLbs(tbPassengerWeight.Text), 0)
        Dim cargoweight As Integer = Round(KGtoLbs(tbCargoWeight.Value), 0)
        Dim fuelweight As Integer = 0
        Dim oilweight As Integer = 120

        'Load Current Fuel
        fuelweight = tbCurrentFuel.Text

        'Variables - Load Manager
        tbCrewWeight.Text = crewweight.ToString
        tbPassengerWeight.Text = paxweight.ToString
        tbCargoWeight.Value = cargoweight

        'TOW
        Dim TOW As New Integer
        TOW = emptyweight + cargoweight + paxweight + fuelweight + oilweight + crewweight

        'Show TOW
        tbTOW.Text = TOW

        'Berechnung
        Calculate()

    End Sub

    Private Sub MainMenuUSD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuUSD.Click
        MainMenuUSD.Checked = True
        MainMenuEUR.Checked = False
        ' The check marks are set before this refresh because tbCurrentFuel_TextChanged chooses
        ' the currency from MainMenuUSD.Checked.
        tbCurrentFuel_TextChanged(sender, e)

        My.Settings.Currency = "USD"
    End Sub

    Private Sub MainMenuEUR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuEUR.Click
        MainMenuUSD.Checked = False
        MainMenuEUR.Checked = True
        tbCurrentFuel_TextChanged(sender, e)

        My.Settings.Currency = "EUR"
    End Sub

    Private Sub BelnoBex_An2_LM_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Get application version
        Me.Text = "BelnoBex An-2 LoadManager - Version " & My.Application.Info.Version.ToString

        'Show UNITS
        If My.Settings.Unit = "KGS" Then
            ' Each stored choice is applied by calling the click handler a user would trigger,
            ' which also writes it back to My.Settings; an unknown stored value falls back to kg,
            ' FSX or USD.
            MainMenuKg_Click(sender, e)
        ElseIf My.Settings.Unit = "LBS" Then
            MainMenuLBS_Click(sender, e)
        Else
            MainMenuKg_Click(sender, e)
        End If

        'FS Version
        If My.Settings.FS = "FSX" Then
            MainMenuFSUIPCFSX_Click(sender, e)
        ElseIf My.Settings.FS = "P3D" Then
            MainMenuFSUIPCP3D_Click(sender, e)
        Else
            MainMenuFSUIPCFSX_Click(sender, e)
        End If

        'Currency
        If My.Settings.Currency = "USD" Then
            MainMenuUSD_Click(sender, e)
            ' Written after the handler's own cost text, so this zero text is what shows until
            ' tbCurrentFuel next changes.
            lblCost.Text = "This flight would cost you around 0 US Dollars."
        ElseIf My.Settings.Currency = "EUR" Then
            MainMenuEUR_Click(sender, e)
            lblCost.Text = "This flight would cost you around 0 Euros."
        Else
            MainMenuUSD_Click(sender, e)
            lblCost.Text = "This flight would cost you around 0 US Dollars."
        End If

        'Connect with FSUIPC
        ConnectToFSUIPC()

        'Calculate
        Calculate()

    End Sub

    ''' <summary>
    ''' The menu item's colour and text serve as the connection state that btnSave checks. If
    ''' neither simulator item is checked, nothing is opened and the item keeps its previous look.
    ''' </summary>
    Public Sub ConnectToFSUIPC()
        'Connect to FSUIPC if FS is running
        FSUIPCConnection.Close()
        ' The existing connection is closed first, so a repeated call, as the load handler makes
        ' after the simulator handler, reopens the link against whichever simulator is checked
        ' now.
        Try
            'Open Connection to FS
            If MainMenuFSUIPCFSX.Checked = True Then
                FSUIPCConnection.Open(FlightSim.FSX)
                MainMenuFSUIPC.ForeColor = Color.Green
                MainMenuFSUIPC.Text = "Connected to FSX FSUIPC"
                MainMenuFSUIPC.ToolTipText = ""
            ElseIf MainMenuFSUIPCP3D.Checked = True Then
                FSUIPCConnection.Open(FlightSim.P3D)
                MainMenuFSUIPC.ForeColor = Color.Green
                MainMenuFSUIPC.Text = "Connected to P3D FSUIPC"
                MainMenuFSUIPC.ToolTipText = ""
            End If

        Catch ex As Exception
            'Error while connecting 
            MainMenuFSUIPC.ForeColor = Color.Red
            ' The exception message goes into the tooltip, so the reason shows on hover.
            MainMenuFSUIPC.Text = "Cannot connect to FSUIPC..."
            MainMenuFSUIPC.ToolTipText = ex.Message

        End Try
    End Sub

    ''' <summary>
    ''' Closes the link, moves the check mark, stores the choice, relabels the send button and
    ''' reconnects; the P3D handler below mirrors it.
    ''' </summary>
    Private Sub MainMenuFSUIPCFSX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuFSUIPCFSX.Click
        FSUIPCConnection.Close()
        MainMenuFSUIPCFSX.Checked = True
        MainMenuFSUIPCP3D.Checked = False

        My.Settings.FS = "FSX"
        btnSave.Text = "Send to FSX"

        ConnectToFSUIPC()
    End Sub

    Private Sub MainMenuFSUIPCP3D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuFSUIPCP3D.Click
        FSUIPCConnection.Close()
        MainMenuFSUIPCP3D.Checked = True
        MainMenuFSUIPCFSX.Checked = False

        My.Settings.FS = "P3D"
        btnSave.Text = "Send to P3D"

        ConnectToFSUIPC()
    End Sub

#Region "Seat Activation"

    ''' <summary>
    ''' BackColor is the seat state: Black means occupied, White means empty. A click flips it and
    ''' moves the count and weight by one PassengerWeight, so in kg mode 3 passengers at 255 become
    ''' 4 at 340. A seat in any other colour keeps its numbers but still recalculates.
    ''' </summary>
    Public Sub ActivateSeat(ByRef Panelname As Panel)
        If Panelname.BackColor = Color.Black Then
            Panelname.BackColor = Color.White
            tbPassengers.Text = CDbl(tbPassengers.Text) - 1
            tbPassengerWeight.Text = CDbl(tbPassengerWeight.Text) - PassengerWeight

        ElseIf Panelname.BackColor = Color.White Then
            Panelname.BackColor = Color.Black
            tbPassengers.Text = CDbl(tbPassengers.Text) + 1
            tbPassengerWeight.Text = CDbl(tbPassengerWeight.Text) + PassengerWeight

        End If

        Calculate()

    End Sub

    ''' <summary>
    ''' Same toggle for the two crew seats: it uses the crew boxes and counts PassengerWeight for
    ''' each crew member.
    ''' </summary>
    Public Sub ActivatePilotSeat(ByRef Panelname As Panel)
        If Panelname.BackColor = Color.Black Then
            Panelname.BackColor = Color.White
            tbCrew.Text = CDbl(tbCrew.Text) - 1
            tbCrewWeight.Text = CDbl(tbCrewWeight.Text) - PassengerWeight

        ElseIf Panelname.BackColor = Color.White Then
            Panelname.BackColor = Color.Black
            tbCrew.Text = CDbl(tbCrew.Text) + 1
            tbCrewWeight.Text = CDbl(tbCrewWeight.Text) + PassengerWeight

        End If

        Calculate()

    End Sub

    ''' <summary>
    ''' Each of the 12 seat panels and the 2 pilot panels sends its click to the matching toggle.
    ''' </summary>
    Private Sub pnlSeat1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat1.MouseClick
        ActivateSeat(pnlSeat1)
    End Sub

    Private Sub pnlSeat2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat2.MouseClick
        ActivateSeat(pnlSeat2)
    End Sub

    Private Sub pnlSeat3_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat3.MouseClick
        ActivateSeat(pnlSeat3)
    End Sub

    Private Sub pnlSeat4_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat4.MouseClick
        ActivateSeat(pnlSeat4)
    End Sub

    Private Sub pnlSeat5_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat5.MouseClick
        ActivateSeat(pnlSeat5)
    End Sub

    Private Sub pnlSeat6_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat6.MouseClick
        ActivateSeat(pnlSeat6)
    End Sub

    Private Sub pnlSeat7_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat7.MouseClick
        ActivateSeat(pnlSeat7)
    End Sub

    Private Sub pnlSeat8_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat8.MouseClick
        ActivateSeat(pnlSeat8)
    End Sub

    Private Sub pnlSeat9_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat9.MouseClick
        ActivateSeat(pnlSeat9)
    End Sub

    Private Sub pnlSeat10_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat10.MouseClick
        ActivateSeat(pnlSeat10)
    End Sub

    Private Sub pnlSeat11_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat11.MouseClick
        ActivateSeat(pnlSeat11)
    End Sub

    Private Sub pnlSeat12_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSeat12.MouseClick
        ActivateSeat(pnlSeat12)
    End Sub

    Private Sub pnlPilot1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPilot1.MouseClick
        ActivatePilotSeat(pnlPilot1)

    End Sub

    Private Sub pnlPilot2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlPilot2.MouseClick
        ActivatePilotSeat(pnlPilot2)
    End Sub

    ''' <summary>
    ''' Works in lbs throughout and multiplies kg boxes by 2.2 first. It fills tbTOW and colours it
    ''' against MTOW. When the aircraft is not overloaded, it computes empty and loaded balance as
    ''' fractions of MAC, moves the two markers and refills the debug list. The list is cleared
    ''' first, so an overloaded result leaves it empty.
    ''' </summary>
    Private Sub Calculate()
        lbResults.Items.Clear()

        Dim Empty As Double
        Dim Passenger As Double
        Dim Cargo As Double
        Dim Fuel As Double
        Dim Oil As Double
        Dim Crew As Double
        Dim MTOW As Double
        Dim TOWUnit As Double 'TOW in the selected unit

        ' The empty weight of 7276 and the oil weight of 120 lbs are fixed and enter every total,
        ' so with no load TOW is 7396.
        Empty = 7276
        Oil = 120
        Passenger = 0.0
        Cargo = 0
        Crew = 0
        Fuel = 0
        TOWUnit = 0
        MTOW = 0
        Dim TOW As New Double

        'Unterscheidung nach LBS oder KGS
        If MainMenuKg.Checked = True Then
            Cargo = tbCargoWeight.Value
            Cargo = KGtoLbs(Cargo)
            Passenger = tbPassengerWeight.Text
            Passenger = KGtoLbs(Passenger)
            Crew = tbCrewWeight.Text
            Crew = KGtoLbs(Crew)
            Fuel = tbCurrentFuel.Text
            Fuel = KGtoLbs(Fuel)
            ' MTOW stays in kg here (5500) because TOWUnit is turned into kg before the comparison
            ' below.
            MTOW = 5500

        Else
            Cargo = tbCargoWeight.Value
            Passenger = tbPassengerWeight.Text
            Crew = tbCrewWeight.Text
            Fuel = tbCurrentFuel.Text
            MTOW = 12125
        End If


        'TOW
        TOW = Empty + Cargo + Passenger + Fuel + Oil + Crew
        ' TOWUnit starts as the lbs total and is the copy handed to LbstoKG below, which leaves
        ' TOW in lbs for the moment division.
        TOWUnit = TOW

        'Show TOW
        If MainMenuKg.Checked = True Then
            ' LbstoKG takes its argument ByRef, so this call also turns TOWUnit itself into kg.
            ' With no load, 7396 lbs becomes 3361.8, shown as 3362 and tested against 5500; in lbs
            ' mode TOWUnit stays 7396 and is tested against 12125.
            tbTOW.Text = Round(LbstoKG(TOWUnit), 0).ToString
        Else
            tbTOW.Text = TOWUnit
        End If

        ' Over the limit, the balance boxes get text instead of numbers, and both markers are
        ' hidden and parked at y = 250, the position a zero fraction would give.
        If TOWUnit > MTOW Then
            tbTOW.BackColor = Color.Red
            tbEmptyAircraftMAC.Text = "overloaded"
            tbLoadedAircraftMAC.Text = "overloaded"
            lblTrimSetting.Text = "Error - airplane overloaded!"

            'Update MAC %
            pnlEmptyMAC.Visible = False
            pnlEmptyMAC.Location = New Point(376, 250)
            pnlLoadedMAC.Visible = False
            pnlLoadedMAC.Location = New Point(376, 250)

        Else
            tbTOW.BackColor = Color.Green

            'WEIGHT AND BALANCE /////////////////////////////////////////////////////

            'WEIGHT AND BALANCE - AIRCRAFT VARIABLES
            Dim BulkheadNr24toNr5 As Double 'Bulkhead Nr24 to Nr5
            Dim D1 As Double 'Wheelbase
            Dim H1 As Double 'Height of CG if tail is lifted
            Dim H3 As Double 'Vertical CG location after Bulkhead Nr24
            Dim H4 As Double '% MAC
            Dim H5 As Double 'CG temporary when tail is lifted
            Dim HeightMainGeartoGround As Double
            Dim L1 As Double 'Length from main gear to tail
            Dim L3 As Double 'Horizontal CG location
            Dim MAC As Double 'Mean aerodynamic chord
            Dim Mf As Double 'Moment fuel
            Dim Mo As Double 'Moment oil
            Dim Ms As Double 'Moment empty aircraft
            Dim Mcrew As Double 'Moment crew
            Dim Mcargo As Double 'Moment cargo
            Dim Mpassenger As Double 'Moment passengers
            Dim Mt As Double 'Moment gesamt
            Dim WeightMainGearForces As Double
            Dim WeightMainGeartoGroundIfTailLifted As Double
            Dim WT As Double 'Weight on the tail
            Dim WeightTotal As Double 'Weight on main gear and tail
            Dim G1 As Double 'CG temporär
            Dim DistanceCGShiftForward As Double 'CG Shift forward
            Dim WeightIncreaseDueToLift As Double 'Weight increase due to lift
            Dim LRP As Double 'Laengsrelevantes Planenmoment
            Dim G2 As Double '% MAC
            Dim WheelbaseWhenTailLifted As Double 'Wheelbase when tail is lifted
            Dim Gt As Double 'CG Temporaer beim Anheben
            Dim EmptyMAC As Double 'Empty aircraft % MAC, rounded

            'WEIGHT AND BALANCE - AIRCRAFT VARIABLES - ASSIGN VARIABLES
            D1 = LengthOfWheelBase    'Length from main gear to tail
            H1 = HeightOfMainGear     'Height of CG if tail is lifted
            ' The gear loads are constants, 6276 on the main gear and 1000 on the tail, so
            ' WeightTotal is 7276, the same empty weight used for TOW.
            WeightMainGearForces = 6276
            WT = 1000
            WeightMainGeartoGroundIfTailLifted = WeightMainGearForces + 100
            HeightMainGeartoGround = 19
            WeightTotal = WeightMainGearForces + WT
            ' WeightIncreaseDueToLift = 6376 − 6276 = 100. WheelbaseWhenTailLifted below is the
            ' horizontal leg of a right triangle with hypotenuse D1 and height 19:
            ' Sqrt(325² − 19²) ≈ 324.44.
            WeightIncreaseDueToLift = WeightMainGeartoGroundIfTailLifted - WeightMainGearForces
            '////////////////////////////////////////////////////////////////////////////
            'CALCULATIONS
            'Temporary Lengthwise Balance
            WheelbaseWhenTailLifted = Sqrt((D1 ^ 2) - (HeightMainGeartoGround ^ 2))
            ' G1 is the tail load's share of the wheelbase: 1000 × 325 / 7276 = 44.67.
            G1 = Round((WT * D1) / WeightTotal, 2)
            ' With the fixed inputs, Gt = 100 × 325 × 324.44 / (7276 × 19) = 76.27.
            Gt = Round((WeightIncreaseDueToLift * D1 * WheelbaseWhenTailLifted) / (WeightTotal * HeightMainGeartoGround), 2)
            ' L1 only appears in the debug list.
            L1 = 306.3                  'Length from main gear to tail
            BulkheadNr24toNr5 = 12.2
            'Definition of Sin Angle
            DistanceCGShiftForward = Round(Gt * Sin(0.2006980802792321), 2)
            'Definition Cos Angle
            H5 = Round((Gt * Cos(0.2006980802792321)) + (G1 * Sin(0.2006980802792321)))
            '////////////////////////////////////////////////////////////////////////////
            'Final Lengthwise Balance
            L3 = G1 - DistanceCGShiftForward
            ' With the constants above, the forward shift is Round(76.27 ×
            ' Sin(0.2006980802792321), 2) = 15.2, so L3 = 44.67 − 15.2 = 29.47 and H3 = 29.47 −
            ' 12.2 = 17.27.
            H3 = L3 - BulkheadNr24toNr5
            'Moment per Item
            LRP = 2
            MAC = 89.33
            ' H4 = (17.27 − 2) / 89.33 ≈ 0.1709. Every input up to this point is a constant, so
            ' the empty figure is the same on every call.
            H4 = (H3 - LRP) / MAC
            'Moment Per Item
            Ms = WeightTotal * H3           'Moment empty aircraft
            ' Each moment is weight in lbs times an arm from the same datum as H3. Negative arms
            ' (crew, oil) lower G2, and positive arms (fuel, cargo, passengers) raise it. btnSave
            ' loads the cargo onto the 12 seats, so passengers take the cargo arm.
            Mcrew = -13.5 * Crew            'Moment crew
            Mf = Fuel * 37                  'Moment fuel
            Mo = Oil * -62.5                'Moment oil
            Mcargo = 72 * Cargo             'Moment cargo
            Mpassenger = 72 * Passenger     'Moment passengers
            ' Ms = 7276 × 17.27 ≈ 125656.5. With no load only the oil adds to it: 120 × −62.5 =
            ' −7500, so Mt ≈ 118156.5.
            Mt = Ms + Mcrew + Mf + Mo + Mcargo + Mpassenger
            'New Loaded Temporary MAC
            G2 = Round(Mt / TOW, 2)
            ' G2 is the total moment divided by TOW in lbs. Like H4, the result is a fraction of
            ' MAC, not a percentage.
            Dim G3 = Round((G2 - LRP) / MAC, 2)
            ' With no load, G2 = 118156.5 / 7396 ≈ 15.98 and G3 = Round((15.98 − 2) / 89.33, 2) =
            ' 0.16, while the empty figure keeps four places, 0.1709.
            EmptyMAC = Round(H4, 4)
            tbEmptyAircraftMAC.Text = EmptyMAC.ToString
            tbLoadedAircraftMAC.Text = G3.ToString
            ' Trim time is one second per passenger, and zero passengers are shown as one second.
            If tbPassengers.Text = "0" Then
                lblTrimSetting.Text = "Trim for 1 second."
            Else
                lblTrimSetting.Text = "Trim for " & tbPassengers.Text & " seconds."
            End If

            'Calculate MAC on MAC Position Panel for the LoadManager
            Dim PScalingFactor As Double = Round(3.3182217022521208, 2)
            Dim Y1 As Double = EmptyMAC * PScalingFactor
            Dim X1 As Double = 250 + Round((94 / PScalingFactor) * Y1)
            pnlEmptyMAC.Visible = True
            pnlEmptyMAC.Location = New Point(376, X1)

            Dim Y2 As Double = G3 * PScalingFactor
            Dim X2 As Double = 250 + Round((94 / PScalingFactor) * Y2)
            pnlLoadedMAC.Visible = True
            pnlLoadedMAC.Location = New Point(376, X2)

            '////////////////////////////////////////////////////////////////////////////

            'DEBUG ANZEIGE
            lbResults.Items.Add("LBS/gal: 6.0")
            ' Rows are added only in this branch. Every weight except MTOW is the lbs figure,
            ' whatever unit is selected.
            lbResults.Items.Add("Empty weight: " & Empty.ToString)
            lbResults.Items.Add("Oil weight: " & Oil.ToString)
            lbResults.Items.Add("Cargo weight: " & Cargo.ToString)
            lbResults.Items.Add("Passenger weight: " & Passenger.ToString)
            lbResults.Items.Add("Crewweight: " & Crew.ToString)
            lbResults.Items.Add("Loaded Fuel: " & Fuel.ToString)
            lbResults.Items.Add("TOW: " & TOW.ToString)
            lbResults.Items.Add("MTOW: " & MTOW.ToString)
            lbResults.Items.Add("Length Main To Tail: " & D1.ToString)
            lbResults.Items.Add("Height Main To Ground: " & H1.ToString)
            lbResults.Items.Add("Weight on Tail Gear: " & WT.ToString)
            lbResults.Items.Add("Weigth on Main Gear: " & WeightMainGearForces.ToString)
            lbResults.Items.Add("Weight on Main Gear If Tail Lifted: " & WeightMainGeartoGroundIfTailLifted.ToString)
            lbResults.Items.Add("Weight increase due to lift: " & WeightIncreaseDueToLift.ToString)
            lbResults.Items.Add("Wheelbase when Tail Lifted: " & WheelbaseWhenTailLifted.ToString)
            lbResults.Items.Add("Temporary Horizontal CG Location: " & G1.ToString)
            lbResults.Items.Add("Temproary Vertical CG Location: " & Gt.ToString)
            lbResults.Items.Add("DistanceBulkheadNr24ToNr5: " & L1.ToString)
            lbResults.Items.Add("DistanceBulkheadNr5AfterMainAxle: " & BulkheadNr24toNr5.ToString)
            lbResults.Items.Add("CGShiftForward: " & DistanceCGShiftForward.ToString)
            lbResults.Items.Add("CGHeightAboveAxle: " & H5.ToString)
            lbResults.Items.Add("Horizontal CG Location: " & L3.ToString)
            lbResults.Items.Add("Vertical CG Location after Bulkhead: " & H3.ToString)
            lbResults.Items.Add("Mean Aerodynamic Chord: " & LRP.ToString)
            lbResults.Items.Add("Length Of MAC: " & MAC.ToString)
            lbResults.Items.Add("Empty AC Percent: " & H4.ToString)
            lbResults.Items.Add("Moment Empty Aircraft: " & Ms.ToString)
            lbResults.Items.Add("Moment Crew: " & Mcrew.ToString)
            lbResults.Items.Add("Moment Fuel: " & Mf.ToString)
            lbResults.Items.Add("Moment Oil Weigth: " & Mo.ToString)
            lbResults.Items.Add("Moment Cargo: " & Mcargo.ToString)
            lbResults.Items.Add("Moment Total: " & Mt.ToString)
            lbResults.Items.Add("Temporary MAC: " & G2.ToString)
            lbResults.Items.Add("Loaded Aircraft MAC %: " & G3.ToString)
        End If

    End Sub


    ''' <summary>
    ''' Both converters use the factor 2.2 and take Value ByRef, so a variable passed in also holds
    ''' the converted number afterwards, and Calculate relies on this for TOWUnit. With no declared
    ''' return type the result is an Object, converted by the caller's assignment.
    ''' </summary>
    Function KGtoLbs(ByRef Value As Double)
        Value = Value * 2.2
        Return Value
    End Function

    ''' <summary>
    ''' Inverse of KGtoLbs, so 187 lbs gives 85 kg and 440 gives 200.
    ''' </summary>
    Function LbstoKG(ByRef Value As Double)
        Value = Value / 2.2
        Return Value
    End Function

    ''' <summary>
    ''' Reads the boxes in the selected unit and converts kg to lbs. It splits the fuel between
    ''' tanks 1 and 2, spreads the cargo evenly over the 12 seat stations, and adds one passenger
    ''' weight to each seat whose panel is Black.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Send to FSX

        'Variables 1.0 
        Dim CrewFSUIPC As Integer = 0     'This is the payload data which will be transfered to FSX 
        Dim PaxFSUIPC As Integer = 0       'This is the payload data which will be transfered to FSX 
        Dim CargoFSUIPC As Integer = 0        'This is the payload data which will be transfered to FSX 
        Dim PaxWeight As Integer = 0
        Dim PaxSeats As Integer = 0
        Dim PaxSeatWeight As Integer = 0
        Dim FuelFSUIPC As Integer = 0     'This is the payload data which will be transfered to FSX 

        'Variables 1.1
        CrewFSUIPC = tbCrewWeight.Text
        ' These Integer assignments from text round any fractional box value to a whole number.
        PaxFSUIPC = tbPassengers.Text
        CargoFSUIPC = tbCargoWeight.Value
        PaxWeight = PassengerWeight

        'Variables 1.2 - Fuel per tank
        FuelFSUIPC = tbCurrentFuel.Text
        ' Halving into an Integer rounds to even: 1000 gives 500 per tank and 861 gives 430.
        FuelFSUIPC = FuelFSUIPC / 2

        '//////////////////////////////////////////////////////////////////////////////////////////////////////

        'Convert Loads into Lbs for FSX if units are KGS
        If MainMenuKg.Checked = True Then
            ' In kg mode each figure is multiplied by 2.2 and stored back as an Integer: 85 kg
            ' becomes 187 lbs, and 430 kg per tank becomes 946 lbs.
            CrewFSUIPC = KGtoLbs(CrewFSUIPC)
            CargoFSUIPC = KGtoLbs(CargoFSUIPC)
            PaxWeight = KGtoLbs(PaxWeight)
            FuelFSUIPC = KGtoLbs(FuelFSUIPC)

        End If

        'Cargo spread over the 12 seats
        PaxSeats = Round(CargoFSUIPC / 12)

        'Write data in FSX
        If Not MainMenuFSUIPC.Text = "Cannot connect to FSUIPC..." And MainMenuFSUIPC.ForeColor = Color.Green Then
            ' Sending needs both the non-failure text and the green colour that a successful
            ' ConnectToFSUIPC leaves. The cargo share was rounded, so 220 lbs gives 18 per
            ' station, 216 in all.
            Try
                With FSUIPCConnection.PayloadServices
                    'Set Fuel Current
                    .RefreshData()
                    ' RefreshData reads the current state before changes and WriteChanges sends
                    ' them; the fuel goes out before the payload is touched.
                    .GetFuelTank(1).WeightLbs = FuelFSUIPC
                    .GetFuelTank(2).WeightLbs = FuelFSUIPC
                    .WriteChanges()

                    'Paxweight/MsgBox Fix
                    .RefreshData()
                    'Pilot
                    .PayloadStations(0).WeightLbs = CrewFSUIPC
                    'Oil
                    .PayloadStations(1).WeightLbs = 120
                    'Seats
                    If pnlSeat1.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(2).WeightLbs = PaxSeatWeight Else .PayloadStations(2).WeightLbs = PaxSeats
                    ' Stations 2 to 13 map to seats 1 to 12, station 0 takes the crew weight, and
                    ' station 1 takes the fixed 120 lbs of oil. An occupied seat gets its cargo
                    ' share plus one passenger, for example 18 + 187 = 205 lbs.
                    If pnlSeat2.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(3).WeightLbs = PaxSeatWeight Else .PayloadStations(3).WeightLbs = PaxSeats
                    If pnlSeat3.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(4).WeightLbs = PaxSeatWeight Else .PayloadStations(4).WeightLbs = PaxSeats
                    If pnlSeat4.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(5).WeightLbs = PaxSeatWeight Else .PayloadStations(5).WeightLbs = PaxSeats
                    If pnlSeat5.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(6).WeightLbs = PaxSeatWeight Else .PayloadStations(6).WeightLbs = PaxSeats
                    If pnlSeat6.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(7).WeightLbs = PaxSeatWeight Else .PayloadStations(7).WeightLbs = PaxSeats
                    If pnlSeat7.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(8).WeightLbs = PaxSeatWeight Else .PayloadStations(8).WeightLbs = PaxSeats
                    If pnlSeat8.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(9).WeightLbs = PaxSeatWeight Else .PayloadStations(9).WeightLbs = PaxSeats
                    If pnlSeat9.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(10).WeightLbs = PaxSeatWeight Else .PayloadStations(10).WeightLbs = PaxSeats
                    If pnlSeat10.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(11).WeightLbs = PaxSeatWeight Else .PayloadStations(11).WeightLbs = PaxSeats
                    If pnlSeat11.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(12).WeightLbs = PaxSeatWeight Else .PayloadStations(12).WeightLbs = PaxSeats
                    If pnlSeat12.BackColor = Color.Black Then PaxSeatWeight = PaxSeats + PaxWeight : .PayloadStations(13).WeightLbs = PaxSeatWeight Else .PayloadStations(13).WeightLbs = PaxSeats

                    ' All payload station writes go out in this single WriteChanges.
                    .WriteChanges()
                    .RefreshData()

                    MsgBox("Payload data and fuel loaded! Enjoy your An-2 ride!")

                End With

            Catch ex As FSUIPCException

                ' Only FSUIPCException is caught here, and its full text is shown.
                MsgBox(ex.ToString)
            End Try

        Else
            ' The message names the simulator from whichever menu item is checked.
            If MainMenuFSUIPCFSX.Checked = True Then
                MsgBox("FSUIPC not connected, cannot send the fuel to FSX!")
            ElseIf MainMenuFSUIPCP3D.Checked = True Then
                MsgBox("FSUIPC not connected, cannot send the fuel to P3D!")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Both clicks and value changes on the cargo box recalculate.
    ''' </summary>
    Private Sub tbCargoWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCargoWeight.Click, tbCargoWeight.ValueChanged
        Calculate()

    End Sub

#End Region

    ''' <summary>
    ''' Starts from Clear, then always seats the first pilot. The second pilot and each seat get an
    ''' even chance, since Next(0, 2) returns 0 or 1.
    ''' </summary>
    Private Sub RandomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuRandomPayload.Click
        Clear()

        Dim Randomizer As New Random
        Dim RndPilot1 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat1 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat2 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat3 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat4 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat5 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat6 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat7 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat8 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat9 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat10 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat11 As Integer = Randomizer.Next(0, 2)
        Dim RndSeat12 As Integer = Randomizer.Next(0, 2)
        Dim RndFuel As Integer
        Dim MaxFuel As Integer

        ActivatePilotSeat(pnlPilot1)
        If RndPilot1 = 1 Then ActivatePilotSeat(pnlPilot2)
        If RndSeat1 = 1 Then ActivateSeat(pnlSeat1)
        If RndSeat2 = 1 Then ActivateSeat(pnlSeat2)
        If RndSeat3 = 1 Then ActivateSeat(pnlSeat3)
        If RndSeat4 = 1 Then ActivateSeat(pnlSeat4)
        If RndSeat5 = 1 Then ActivateSeat(pnlSeat5)
        If RndSeat6 = 1 Then ActivateSeat(pnlSeat6)
        If RndSeat7 = 1 Then ActivateSeat(pnlSeat7)
        If RndSeat8 = 1 Then ActivateSeat(pnlSeat8)
        If RndSeat9 = 1 Then ActivateSeat(pnlSeat9)
        If RndSeat10 = 1 Then ActivateSeat(pnlSeat10)
        If RndSeat11 = 1 Then ActivateSeat(pnlSeat11)
        If RndSeat12 = 1 Then ActivateSeat(pnlSeat12)

        'Fuel
        MaxFuel = tbMaxFuel.Text
        ' Next's upper bound is exclusive, so fuel falls in 200–861 kg or 200–1895 lbs. The text
        ' is set before the slider, whose change handler then refills the gauges and recalculates.
        RndFuel = Randomizer.Next(200, MaxFuel)
        tbCurrentFuel.Text = RndFuel.ToString
        TrackBarFuel.Value = RndFuel

        'Cargo
        If MainMenuKg.Checked = True Then
            ' Cargo is 0–199 kg or 0–439 lbs, and 440 is 200 × 2.2.
            Dim RndCargo As Integer = Randomizer.Next(0, 200)
            tbCargoWeight.Value = RndCargo
        ElseIf MainMenuLBS.Checked = True Then
            Dim RndCargo As Integer = Randomizer.Next(0, 440)
            tbCargoWeight.Value = RndCargo
        End If

    End Sub

    ''' <summary>
    ''' Resets every seat panel to White and all counts, weights, cargo and fuel to zero, so the
    ''' seat toggles afterwards start from an empty cabin.
    ''' </summary>
    Private Sub Clear()
        'Clear panels
        pnlPilot1.BackColor = Color.White
        pnlPilot2.BackColor = Color.White
        pnlSeat1.BackColor = Color.White
        pnlSeat2.BackColor = Color.White
        pnlSeat3.BackColor = Color.White
        pnlSeat4.BackColor = Color.White
        pnlSeat5.BackColor = Color.White
        pnlSeat6.BackColor = Color.White
        pnlSeat7.BackColor = Color.White
        pnlSeat8.BackColor = Color.White
        pnlSeat9.BackColor = Color.White
        pnlSeat10.BackColor = Color.White
        pnlSeat11.BackColor = Color.White
        pnlSeat12.BackColor = Color.White

        'Clear Textboxes
        tbCrew.Text = "0"
        tbCrewWeight.Text = "0"
        tbPassengers.Text = "0"
        tbPassengerWeight.Text = "0"

        'Clear Cargo
        tbCargoWeight.Value = 0

        'Clear Fuel
        tbCurrentFuel.Text = "0"
        ' The slider's change handler only runs when the value really changes, so the explicit
        ' Calculate below keeps the display current when fuel was already zero.
        TrackBarFuel.Value = 0

        'Recalculate
        Calculate()
    End Sub

    Private Sub MainMenuNoPayload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuNoPayload.Click
        Clear()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' Closes the simulator link when the form goes away.
    ''' </summary>
    Private Sub BelnoBex_An2_LM_Main_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        FSUIPCConnection.Close()
    End Sub

    ''' <summary>
    ''' Each gauge shows half the fuel, matching the two tanks btnSave fills, and CInt rounds to
    ''' even, so 861 gives 430 on each side. Setting the text also fires the cost and time update.
    ''' </summary>
    Private Sub TrackBarFuel_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarFuel.ValueChanged
        tbCurrentFuel.Text = TrackBarFuel.Value
        Dim counts As Double = Int(tbCurrentFuel.Text) / 2
        pgFuelLeft.Value = CInt(counts)
        pgFuelRight.Value = CInt(counts)

        Calculate()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("Loadmanager for the amazing BelnoBex Antonov 2" + Chr(13) + _
               "Version " + My.Application.Info.Version.ToString + Chr(13) + Chr(13) + _
               "By John Example" + Chr(13) + _
               "Copyright © John Example 2013" + Chr(13) + Chr(13) + _
               "Uses the FSUIPC Client DLL for .NET by Jane Sample", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Only top-row digits and Backspace pass, so numpad digits, Delete and arrow keys are
    ''' suppressed as well.
    ''' </summary>
    Private Sub tbCargoWeight_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCargoWeight.KeyDown
        Select Case e.KeyCode
            Case Keys.Back, Keys.D0 To Keys.D9 'Allow Numbers + Backspace
            Case Else
                e.SuppressKeyPress = True
        End Select
    End Sub

    ''' <summary>
    ''' Turns the box into litres, then gal = litres / 175. In kg mode, 525 kg gives 700 litres and
    ''' 4 gal, which costs 4731 US Dollars (4 × 1182.8067) or 3600 Euros and lasts 240 minutes.
    ''' </summary>
    Private Sub tbCurrentFuel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCurrentFuel.TextChanged
        'Variables
        Dim Fuel As Double = FuelInLiters(tbCurrentFuel)
        Dim gal As Double = Fuel / 175
        Dim Costs As Double = 0

        If MainMenuUSD.Checked = True Then
            Costs = gal * 1182.8067
            Costs = Round(Costs)
            lblCost.Text = "This flight would cost you around " & Costs.ToString & " US Dollars."
        Else
            Costs = gal * 900
            Costs = Round(Costs)
            lblCost.Text = "This flight would cost you around " & Costs.ToString & " Euros."
        End If
        Dim time As Double = gal * 60
        time = Round(time)
        lblTime.Text = "The loaded fuel lasts for " & time.ToString & " minutes of flying."

    End Sub

    ''' <summary>
    ''' Kg are divided by 0.75, and lbs are first turned into kg with the 2.2 factor. Int cuts the
    ''' kg text to a whole number first. With neither unit checked the result is 0.
    ''' </summary>
    Function FuelInLiters(ByVal Textbox As Windows.Forms.TextBox)
        Dim Output As Double
        If MainMenuKg.Checked = True Then
            Output = Int(Textbox.Text) / 0.75
        ElseIf MainMenuLBS.Checked = True Then
            Dim FuelWeight As Double = Textbox.Text
            Output = LbstoKG(FuelWeight) / 0.75
        End If
        Return Output
    End Function

    ''' <summary>
    ''' Adds a fuel term, litres × 2.8, to a fixed term that does not depend on fuel: 120 / 2.2 /
    ''' 0.894 × 4 ≈ 244.05. For 700 litres the label reads 2204.05 Euros, whatever currency is
    ''' checked.
    ''' </summary>
    Sub Costs()
        Const benzinpreis As Double = 2.8
        Const lebenshaltungsbeitrag As Double = 4
        Dim Liter, benzinkosten, Lebenshaltung, Kosten As Double

        'Load Fuel
        Liter = FuelInLiters(tbCurrentFuel)

        benzinkosten = Liter * benzinpreis

        Lebenshaltung = LbstoKG(120) / 0.894
        Lebenshaltung = Lebenshaltung * lebenshaltungsbeitrag

        Kosten = benzinkosten + Lebenshaltung
        Kosten = Round(Kosten, 2)
        lblCost.Text = "This flight would cost you around " & Kosten.ToString & " Euros."
    End Sub

End Class
