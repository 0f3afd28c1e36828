Imports System.Net.Sockets

Partial Class DynoMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole monitor at construction time. It picks and loads a calibration file, fills
    ''' the index-based control and lookup tables, and connects to the controller over serial, or
    ''' over TCP on request. It then rotates and opens the log file and sets up the charts and
    ''' run-state fields. The calibration branch runs first, ahead of every use of compt, comBR,
    ''' saeauto and analabel further down.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' This default stays in effect when the chooser dialog below is cancelled.
        CalFile = "C:\Brightline\DynoCal.CSV" 'default file name is running monitor
        If My.Application.CommandLineArgs.Count > 0 Then
            ' Only these three spellings open the chooser; any other first argument, including
            ' other casings, is used verbatim as the calibration file path in the Else branch.
            If My.Application.CommandLineArgs.Item(0) = "Chose" Or My.Application.CommandLineArgs.Item(0) = "CHOSE" Or My.Application.CommandLineArgs.Item(0) = "chose" Then

                ' Open Menu to load file
                Dim vOpenFileDialog As New OpenFileDialog()

                With vOpenFileDialog

                    ' The dialog opens on the default path, and with the CSV filter only .csv
                    ' files are listed.
                    .FileName = CalFile
                    .DefaultExt = "CSV"
                    .Filter = "CSV|*.csv"
                    .Title = "Load Calibration File"

                    ' On Cancel, loadcals is not called in this branch and CalFile keeps the
                    ' default path.
                    If .ShowDialog() = DialogResult.OK Then
                        CalFile = .FileName

                        loadcals()
                    End If
                End With
            Else
                CalFile = My.Application.CommandLineArgs.Item(0)
                loadcals()
            End If

        Else
            CalFile = "C:\Brightline\DynoCal.CSV"
            ' The flag is raised only around the Defaults call and lowered before loadcals, so
            ' only code running inside Defaults sees it set.
            defaultsupressload = True
            Defaults()
            defaultsupressload = False
            loadcals()
        End If
        ' These copies run after every calibration branch, so the controls show whatever
        ' batchname, barf and drivecyc hold once that branch has finished.
        BatchFile.Text = batchname
        BarfBox.Checked = barf
        DrvCycBox.Text = drivecyc
        DCn = 0

        ' Slots 1 to 10 hold the selectable baud rates in ascending order; slot 0 and slots 11 to
        ' 20 stay zero and are never offered.
        combaud(1) = 2400
        combaud(2) = 4800
        combaud(3) = 9600
        combaud(4) = 19200
        combaud(5) = 38400
        combaud(6) = 57600
        combaud(7) = 115200
        combaud(8) = 230400
        combaud(9) = 460800
        combaud(10) = 921600

        ' Adding the rates in table order makes combo-box index k correspond to combaud(k + 1).
        For i = 1 To 10
            Fcom.CBBR.Items.Add(combaud(i))
        Next i

        ' Each slot pairs a two-hex-digit OBD-II mode 01 PID with the number of data bytes in its
        ' reply; RPM "0C", airflow "10" and both O2 entries take 2 bytes, the rest take 1.
        OBDStr(1) = "05" 'coolant
        OBDBytes(1) = 1
        OBDStr(2) = "04" 'load
        OBDBytes(2) = 1
        OBDStr(3) = "0A" 'fuel pres
        OBDBytes(3) = 1
        OBDStr(4) = "0B" 'map
        OBDBytes(4) = 1

        OBDStr(5) = "0C" 'rpm
        OBDBytes(5) = 2

        OBDStr(6) = "0D" ' speed
        OBDBytes(6) = 1


        OBDStr(7) = "0E" 'ignition timing
        OBDBytes(7) = 1


        OBDStr(8) = "10" 'air flow rate
        OBDBytes(8) = 2

        OBDStr(9) = "11" 'ThrottlePos
        OBDBytes(9) = 1
        OBDStr(10) = "14" 'O2 sensor
        OBDBytes(10) = 2

        OBDStr(11) = "15" '02 Trim - short term
        OBDBytes(11) = 2
        OBDTime = 0.1

        ' OBDCB(n) and OBDTB(n) share slot n with OBDStr(n) and OBDBytes(n), so the four tables
        ' must keep the same numbering from 1 to 11.
        OBDCB(1) = FOBD.CheckBox1
        OBDTB(1) = FOBD.TextBox1
        OBDCB(2) = FOBD.CheckBox2
        OBDTB(2) = FOBD.TextBox2
        OBDCB(3) = FOBD.CheckBox3
        OBDTB(3) = FOBD.TextBox3
        OBDCB(4) = FOBD.CheckBox4
        OBDTB(4) = FOBD.TextBox4
        OBDCB(5) = FOBD.CheckBox5
        OBDTB(5) = FOBD.TextBox5
        OBDCB(6) = FOBD.CheckBox6
        OBDTB(6) = FOBD.TextBox6
        OBDCB(7) = FOBD.CheckBox7
        OBDTB(7) = FOBD.TextBox7
        OBDCB(8) = FOBD.CheckBox8
        OBDTB(8) = FOBD.TextBox8
        OBDCB(9) = FOBD.CheckBox9
        OBDTB(9) = FOBD.TextBox9
        OBDCB(10) = FOBD.CheckBox10
        OBDTB(10) = FOBD.TextBox10
        OBDCB(11) = FOBD.CheckBox11
        OBDTB(11) = FOBD.TextBox11


        ' Slots 1 to 12 line up with the twelve non-blank captions in gtext; slots 13 to 20 are
        ' left empty.
        grb(1) = fgage.RB1
        grb(2) = fgage.RB2
        grb(3) = fgage.RB3
        grb(4) = fgage.RB4
        grb(5) = fgage.RB5
        grb(6) = fgage.RB6
        grb(7) = fgage.RB7
        grb(8) = fgage.RB8
        grb(9) = fgage.RB9
        grb(10) = fgage.RB10
        grb(11) = fgage.RB11
        grb(12) = fgage.RB12

        ' The four gauge labels, textboxes and picture boxes share indexes 1 to 4; gage(n) later
        ' chooses which gtext caption label n shows.
        glab(1) = LG1
        glab(2) = LG2
        glab(3) = LG3
        glab(4) = LG4

        gtb(1) = TBG1
        gtb(2) = TBG2
        gtb(3) = TBG3
        gtb(4) = TBG4


        ' Captions are indexed by gauge selection value; slots 13 to 15 are blank strings and 0,
        ' 16 to 20 stay Nothing.
        gtext(1) = "RPM1"
        gtext(2) = "PRM2"
        gtext(3) = "Torq (Dyno)"
        gtext(4) = "Torq (Total)"
        gtext(5) = "Load"
        gtext(6) = "Throttle"
        gtext(7) = "Power"
        gtext(8) = "Lin Speed"
        gtext(9) = "Analog1"
        gtext(10) = "Analog2"
        gtext(11) = "Analog3"
        gtext(12) = "Analog4"
        gtext(13) = ""
        gtext(14) = ""
        gtext(15) = ""

        pbg(1) = PBG1
        pbg(2) = PBG2
        pbg(3) = PBG3
        pbg(4) = PBG4

        ' Slots 1 to 40 pair each data-acquisition value textbox with its label; the arrays are
        ' sized for 80, so slots 41 to 80 and slot 0 stay Nothing.
        tb(1) = daqform.TB1
        DAQL(1) = daqform.DL1
        tb(2) = daqform.TB2
        DAQL(2) = daqform.DL2
        tb(3) = daqform.TB3
        DAQL(3) = daqform.DL3
        tb(4) = daqform.TB4
        DAQL(4) = daqform.DL4
        tb(5) = daqform.TB5
        DAQL(5) = daqform.DL5
        tb(6) = daqform.TB6
        DAQL(6) = daqform.DL6
        tb(7) = daqform.TB7
        DAQL(7) = daqform.DL7
        tb(8) = daqform.TB8
        DAQL(8) = daqform.DL8
        tb(9) = daqform.TB9
        DAQL(9) = daqform.DL9
        tb(10) = daqform.TB10
        DAQL(10) = daqform.DL10
        tb(11) = daqform.TB11
        DAQL(11) = daqform.DL11
        tb(12) = daqform.TB12
        DAQL(12) = daqform.DL12
        tb(13) = daqform.TB13
        DAQL(13) = daqform.DL13
        tb(14) = daqform.TB14
        DAQL(14) = daqform.DL14
        tb(15) = daqform.tb15
        DAQL(15) = daqform.DL15
        tb(16) = daqform.tb16
        DAQL(16) = daqform.dl16

        tb(17) = daqform.TB17
        DAQL(17) = daqform.DL17
        tb(18) = daqform.TB18
        DAQL(18) = daqform.DL18
        tb(19) = daqform.TB19
        DAQL(19) = daqform.DL19
        tb(20) = daqform.TB20
        DAQL(20) = daqform.DL20
        tb(21) = daqform.TB21
        DAQL(21) = daqform.DL21
        tb(22) = daqform.TB22
        DAQL(22) = daqform.DL22
        tb(23) = daqform.TB23
        DAQL(23) = daqform.DL23
        tb(24) = daqform.TB24
        DAQL(24) = daqform.DL24
        tb(25) = daqform.TB25
        DAQL(25) = daqform.DL25
        tb(26) = daqform.TB26
        DAQL(26) = daqform.DL26
        tb(27) = daqform.TB27
        DAQL(27) = daqform.DL27
        tb(28) = daqform.TB28
        DAQL(28) = daqform.DL28
        tb(29) = daqform.TB29
        DAQL(29) = daqform.DL29
        tb(30) = daqform.TB30
        DAQL(30) = daqform.DL30
        tb(31) = daqform.TB31
        DAQL(31) = daqform.DL31
        tb(32) = daqform.TB32
        DAQL(32) = daqform.DL32
        tb(33) = daqform.TB33
        DAQL(33) = daqform.DL33
        tb(34) = daqform.TB34
        DAQL(34) = daqform.DL34
        tb(35) = daqform.TB35
        DAQL(35) = daqform.DL35
        tb(36) = daqform.TB36
        DAQL(36) = daqform.DL36
        tb(37) = daqform.TB37
        DAQL(37) = daqform.DL37
        tb(38) = daqform.TB38
        DAQL(38) = daqform.DL38
        tb(39) = daqform.TB39
        DAQL(39) = daqform.DL39
        tb(40) = daqform.TB40
        DAQL(40) = daqform.DL40


        ' The calibration form has the same 40-channel layout: seven controls per channel, each
        ' stored at the channel number, so one counter indexes every table for a given channel.
        ta(1) = daqcal.Ta1
        tbd(1) = daqcal.TB1
        tf(1) = daqcal.TF1
        tz(1) = daqcal.tz1
        ts(1) = daqcal.ts1
        lcd(1) = daqcal.DL1
        acb(1) = daqcal.CB1

        ta(2) = daqcal.ta2
        tbd(2) = daqcal.TB2
        tf(2) = daqcal.tf2
        tz(2) = daqcal.tz2
        ts(2) = daqcal.ts2
        lcd(2) = daqcal.dl2
        acb(2) = daqcal.cb2

        ta(3) = daqcal.ta3
        tbd(3) = daqcal.TB3
        tf(3) = daqcal.tf3
        tz(3) = daqcal.tz3
        ts(3) = daqcal.ts3
        lcd(3) = daqcal.dl3
        acb(3) = daqcal.cb3

        ta(4) = daqcal.ta4
        tbd(4) = daqcal.TB4
        tf(4) = daqcal.tf4
        tz(4) = daqcal.tz4
        ts(4) = daqcal.ts4
        lcd(4) = daqcal.Dl4
        acb(4) = daqcal.cb4
        ta(5) = daqcal.ta5
        tbd(5) = daqcal.TB5
        tf(5) = daqcal.tf5
        tz(5) = daqcal.tz5
        ts(5) = daqcal.ts5
        lcd(5) = daqcal.dl5
        acb(5) = daqcal.cb5
        ta(6) = daqcal.ta6
        tbd(6) = daqcal.TB6
        tf(6) = daqcal.tf6
        tz(6) = daqcal.tz6
        ts(6) = daqcal.ts6
        lcd(6) = daqcal.dl6
        acb(6) = daqcal.cb6
        ta(7) = daqcal.ta7
        tbd(7) = daqcal.TB7
        tf(7) = daqcal.tf7
        tz(7) = daqcal.tz7
        ts(7) = daqcal.ts7
        lcd(7) = daqcal.dl7
        acb(7) = daqcal.cb7
        ta(8) = daqcal.ta8
        tbd(8) = daqcal.TB8
        tf(8) = daqcal.tf8
        tz(8) = daqcal.tz8
        ts(8) = daqcal.ts8
        lcd(8) = daqcal.dl8
        acb(8) = daqcal.cb8
        ta(9) = daqcal.ta9
        tbd(9) = daqcal.TB9
        tf(9) = daqcal.tf9
        tz(9) = daqcal.tz9
        ts(9) = daqcal.ts9
        lcd(9) = daqcal.dl9
        acb(9) = daqcal.cb9
        ta(10) = daqcal.ta10
        tbd(10) = daqcal.TB10
        tf(10) = daqcal.tf10
        tz(10) = daqcal.tz10
        ts(10) = daqcal.ts10
        lcd(10) = daqcal.dl10
        acb(10) = daqcal.cb10
        ta(11) = daqcal.ta11
        tbd(11) = daqcal.TB11
        tf(11) = daqcal.tf11
        tz(11) = daqcal.tz11
        ts(11) = daqcal.ts11
        lcd(11) = daqcal.dl11
        acb(11) = daqcal.cb11
        ta(12) = daqcal.ta12
        tbd(12) = daqcal.TB12
        tf(12) = daqcal.tf12
        tz(12) = daqcal.tz12
        ts(12) = daqcal.ts12
        lcd(12) = daqcal.dl12
        acb(12) = daqcal.cb12
        ta(13) = daqcal.ta13
        tbd(13) = daqcal.TB13
        tf(13) = daqcal.tf13
        tz(13) = daqcal.tz13
        ts(13) = daqcal.ts13
        lcd(13) = daqcal.dl13
        acb(13) = daqcal.cb13
        ta(14) = daqcal.ta14
        tbd(14) = daqcal.TB14
        tf(14) = daqcal.tf14
        tz(14) = daqcal.tz14
        ts(14) = daqcal.ts14
        lcd(14) = daqcal.dl14
        acb(14) = daqcal.cb14
        ta(15) = daqcal.ta15
        tbd(15) = daqcal.TB15
        tf(15) = daqcal.tf15
        tz(15) = daqcal.tz15
        ts(15) = daqcal.ts15
        lcd(15) = daqcal.dl15
        acb(15) = daqcal.cb15
        ta(16) = daqcal.ta16
        tbd(16) = daqcal.TB16
        tf(16) = daqcal.tf16
        tz(16) = daqcal.tz16
        ts(16) = daqcal.ts16
        lcd(16) = daqcal.dl16
        acb(16) = daqcal.cb16
        ta(17) = daqcal.ta17
        tbd(17) = daqcal.TB17
        tf(17) = daqcal.tf17
        tz(17) = daqcal.tz17
        ts(17) = daqcal.ts17
        lcd(17) = daqcal.dl17
        acb(17) = daqcal.cb17
        ta(18) = daqcal.ta18
        tbd(18) = daqcal.tb18
        tf(18) = daqcal.tf18
        tz(18) = daqcal.tz18
        ts(18) = daqcal.ts18
        lcd(18) = daqcal.dl18
        acb(18) = daqcal.cb18
        ta(19) = daqcal.ta19
        tbd(19) = daqcal.TB19
        tf(19) = daqcal.tf19
        tz(19) = daqcal.tz19
        ts(19) = daqcal.ts19
        lcd(19) = daqcal.dl19
        acb(19) = daqcal.cb19
        ta(20) = daqcal.TA20
        tbd(20) = daqcal.TB20
        tf(20) = daqcal.TF20
        tz(20) = daqcal.TZ20
        ts(20) = daqcal.TS20
        lcd(20) = daqcal.DL20
        acb(20) = daqcal.CB20
        ta(21) = daqcal.TA21
        tbd(21) = daqcal.TB21
        tf(21) = daqcal.TF21
        tz(21) = daqcal.TZ21
        ts(21) = daqcal.TS21
        lcd(21) = daqcal.DL21
        acb(21) = daqcal.CB21
        ta(22) = daqcal.ta22
        tbd(22) = daqcal.tb22
        tf(22) = daqcal.tf22
        tz(22) = daqcal.tz22
        ts(22) = daqcal.Ts22
        lcd(22) = daqcal.dl22
        acb(22) = daqcal.cb22
        ta(23) = daqcal.ta23
        tbd(23) = daqcal.tb23
        tf(23) = daqcal.tf23
        tz(23) = daqcal.tz23
        ts(23) = daqcal.ts23
        lcd(23) = daqcal.dl23
        acb(23) = daqcal.CB23
        ta(24) = daqcal.ta24
        tbd(24) = daqcal.tb24
        tf(24) = daqcal.tf24
        tz(24) = daqcal.tz24
        ts(24) = daqcal.ts24
        lcd(24) = daqcal.dl24
        acb(24) = daqcal.CB24
        ta(25) = daqcal.ta25
        tbd(25) = daqcal.tb25
        tf(25) = daqcal.tf25
        tz(25) = daqcal.tz25
        ts(25) = daqcal.ts25
        lcd(25) = daqcal.dl25
        acb(25) = daqcal.cb25
        ta(26) = daqcal.ta26
        tbd(26) = daqcal.tb26
        tf(26) = daqcal.tf26
        tz(26) = daqcal.tz26
        ts(26) = daqcal.ts26
        lcd(26) = daqcal.dl26
        acb(26) = daqcal.cb26
        ta(27) = daqcal.ta27
        tbd(27) = daqcal.tb27
        tf(27) = daqcal.tf27
        tz(27) = daqcal.tz27
        ts(27) = daqcal.ts27
        lcd(27) = daqcal.dl27
        acb(27) = daqcal.cb27
        ta(28) = daqcal.ta28
        tbd(28) = daqcal.tb28
        tf(28) = daqcal.tf28
        tz(28) = daqcal.tz28
        ts(28) = daqcal.ts28
        lcd(28) = daqcal.dl28
        acb(28) = daqcal.cb28
        ta(29) = daqcal.ta29
        tbd(29) = daqcal.tb29
        tf(29) = daqcal.tf29
        tz(29) = daqcal.tz29
        ts(29) = daqcal.ts29
        lcd(29) = daqcal.dl29
        acb(29) = daqcal.cb29
        ta(30) = daqcal.ta30
        tbd(30) = daqcal.tb30
        tf(30) = daqcal.tf30
        tz(30) = daqcal.tz30
        ts(30) = daqcal.ts30
        lcd(30) = daqcal.dl30
        acb(30) = daqcal.cb30
        ta(31) = daqcal.ta31
        tbd(31) = daqcal.tb31
        tf(31) = daqcal.tf31
        tz(31) = daqcal.tz31
        ts(31) = daqcal.ts31
        lcd(31) = daqcal.dl31
        acb(31) = daqcal.cb31
        ta(32) = daqcal.ta32
        tbd(32) = daqcal.tb32
        tf(32) = daqcal.tf32
        tz(32) = daqcal.tz32
        ts(32) = daqcal.ts32
        lcd(32) = daqcal.dl32
        acb(32) = daqcal.cb32
        ta(33) = daqcal.ta33
        tbd(33) = daqcal.tb33
        tf(33) = daqcal.tf33
        tz(33) = daqcal.tz33
        ts(33) = daqcal.ts33
        lcd(33) = daqcal.dl33
        acb(33) = daqcal.cb33
        ta(34) = daqcal.ta34
        tbd(34) = daqcal.tb34
        tf(34) = daqcal.tf34
        tz(34) = daqcal.tz34
        ts(34) = daqcal.ts34
        lcd(34) = daqcal.dl34
        acb(34) = daqcal.cb34
        ta(35) = daqcal.ta35
        tbd(35) = daqcal.tb35
        tf(35) = daqcal.tf35
        tz(35) = daqcal.tz35
        ts(35) = daqcal.ts35
        lcd(35) = daqcal.dl35
        acb(35) = daqcal.cb35
        ta(36) = daqcal.ta36
        tbd(36) = daqcal.tb36
        tf(36) = daqcal.tf36
        tz(36) = daqcal.tz36
        ts(36) = daqcal.ts36
        lcd(36) = daqcal.dl36
        acb(36) = daqcal.cb36
        ta(37) = daqcal.ta37
        tbd(37) = daqcal.tb37
        tf(37) = daqcal.tf37
        tz(37) = daqcal.tz37
        ts(37) = daqcal.ts37
        lcd(37) = daqcal.dl37
        acb(37) = daqcal.cb37
        ta(38) = daqcal.ta38
        tbd(38) = daqcal.tb38
        tf(38) = daqcal.tf38
        tz(38) = daqcal.tz38
        ts(38) = daqcal.ts38
        lcd(38) = daqcal.dl38
        acb(38) = daqcal.cb38
        ta(39) = daqcal.ta39
        tbd(39) = daqcal.tb39
        tf(39) = daqcal.tf39
        tz(39) = daqcal.tz39
        ts(39) = daqcal.ts39
        lcd(39) = daqcal.dl39
        acb(39) = daqcal.cb39
        ta(40) = daqcal.ta40
        tbd(40) = daqcal.tb40
        tf(40) = daqcal.tf40
        tz(40) = daqcal.tz40
        ts(40) = daqcal.ts40
        lcd(40) = daqcal.dl40
        acb(40) = daqcal.cb40


        ' Four rows of peak labels from the pull form, with the r variants alongside; the arrays
        ' have slots 0 to 5 but only 1 to 4 are filled.
        mtp(1) = fpull.LTmax1
        mpp(1) = fpull.Lpmax1
        mtpr(1) = fpull.ltmaxr1
        mppr(1) = fpull.Lpmaxr1
        mtp(2) = fpull.LTmax2
        mpp(2) = fpull.Lpmax2
        mtpr(2) = fpull.ltmaxr2
        mppr(2) = fpull.Lpmaxr2
        mtp(3) = fpull.LTmax3
        mpp(3) = fpull.Lpmax3
        mtpr(3) = fpull.ltmaxr3
        mppr(3) = fpull.Lpmaxr3
        mtp(4) = fpull.LTmax4
        mpp(4) = fpull.Lpmax4
        mtpr(4) = fpull.ltmaxr4
        mppr(4) = fpull.Lpmaxr4

        ' Str puts a leading space before a positive number, which LTrim removes, so compt = 3
        ' gives "COM3".
        comstr = "COM" & LTrim(Str(compt))

        COMport.PortName = comstr
        ' A zero rate is replaced by 9600 before assignment, since SerialPort refuses a BaudRate
        ' of zero or less.
        If comBR = 0 Then comBR = 9600
        COMport.BaudRate = comBR
        COMport.ReadBufferSize = 512
        COMport.Handshake = System.IO.Ports.Handshake.None
        COMport.RtsEnable = True
        COMport.DtrEnable = True
        ' Any failure to open the configured port leads into the recovery prompt below instead of
        ' stopping construction.
        Try

            COMport.Open()
        Catch e As Exception
            ' Every port name the system reports is listed, each followed by ", ", for display in
            ' the prompt.
            serports = ""
            For Each sp As String In My.Computer.Ports.SerialPortNames
                serports = serports & sp & ", "
            Next sp

            tempstr2 = ""
            Try
                ' The device search has its own Try, so a query failure only shows a message and
                ' the port prompt still appears.
                Dim m_oQuery As System.Management.ManagementObjectSearcher
                ' Retrieve all present serial devices that are not disabled and have no error
                m_oQuery = New System.Management.ManagementObjectSearcher("root\cimv2", "SELECT * FROM Win32_PnPEntity WHERE ConfigManagerErrorCode = 0")

                For Each m_oQueryResult As Management.ManagementObject In m_oQuery.Get
                    tempstr = m_oQueryResult("Name")
                    If tempstr.Contains("COM") Then
                        ' A matching name such as "USB Serial Port (COM4)" gives "COM4)" from the
                        ' last "COM" onward, which the regex strips to "4".
                        If tempstr.Contains("Prolific") Then

                            Dim objAlphaPattern As New System.Text.RegularExpressions.Regex("[^0-9]")

                            ' Only the digits after the last "COM" are the port number.
                            tempstr = objAlphaPattern.Replace(Mid(tempstr, InStrRev(tempstr, "COM")), String.Empty)
                            ' compt is overwritten on each match, so the last matching device
                            ' becomes the prompt's default, while tempstr2 collects every match.
                            compt = Val(tempstr)
                            tempstr2 = tempstr2 & tempstr & ", "
                        End If
                    End If
                Next
            Catch ex As Exception
                MsgBox("Got an error while looking for serial com port." & Chr(13) & "Either you switched USB ports, or its just Windows, hit COM button to retry.")
            End Try

            ' The box is placed at 5,5 with compt as its default answer. Four kinds of answer are
            ' handled: O for a network link, 0 to stay offline, a port number, or an empty string,
            ' which Cancel also returns.
            cpstr = InputBox("Port " & comstr & " Does Not Exist. Available Ports are:" & Chr(13) & "0=offline, " & serports & Chr(13) & Chr(13) & _
                             "Recomended Ports: " & tempstr2 & Chr(13) & "For ONLINE dyno enter 0 then click the COM button.", "Enter New Com Port Number", compt, 5, 5)
            Select Case cpstr
                Case "o", "O"
                    cpstr = ""

                    Try
                        ' The code connects to IPAs on port IPorts and starts an asynchronous read
                        ' into ReadBuf, with DoRead as the completion callback, before the connect
                        ' message is sent. online is set only if the connect and the send both
                        ' succeed; any exception is shown and the monitor carries on without a
                        ' link.
                        client = New TcpClient(IPAs, IPorts)     'connects to the port number
                        client.GetStream.BeginRead(ReadBuf, 0, Bytes2Read, AddressOf DoRead, Nothing)

                        Dim sw As New System.IO.StreamWriter(client.GetStream)
                        sw.Write("/CONNECT|DM")
                        sw.Flush()
                        online = True
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString)
                    End Try
                ' Entering 0 leaves the serial port closed and opens no network link.
                Case "0"
                Case Else
                    ' An empty answer falls to the End statement, which terminates the application
                    ' at once.
                    If cpstr <> "" Then
                        ' Val turns text that is not numeric into 0, and a port of 0 skips the
                        ' Open below, so such input also leaves the monitor offline.
                        compt = Val(cpstr)
                        comstr = "COM" & LTrim(Str(compt))

                        COMport.PortName = comstr

                        ' A blank answer keeps the current comBR; typing "115200", for example,
                        ' replaces it before the port is opened.
                        cpstr = InputBox("Baud Rate: " & Str(comBR) & Chr(13) & "Typically 9600 or 115200" & Chr(13) & "Enter Dyno Controller Com Baud Rate ", "", Str(comBR))
                        If cpstr <> "" Then comBR = Val(cpstr)
                        COMport.BaudRate = comBR
                        If compt <> 0 Then
                            Try
                                COMport.Open()
                            Catch
                                MsgBox(comstr & " could not be opened.")
                            End Try
                        End If
                    Else
                        End
                    End If

            End Select

        End Try

        ' The folder is blanked out, so "CAL" and "." are looked for in the file name alone.
        SaveFile = Space(Len(CalFile) - Len(System.IO.Path.GetFileName(CalFile))) & UCase(System.IO.Path.GetFileName(CalFile))
        ' Take CalFile "C:\Data\DynoCal.CSV". The padded name is 8 spaces plus "DYNOCAL.CSV", so
        ' "CAL" is found at 13 and the result is "C:\Data\Dyno" & "LOG" & ".CSV" =
        ' "C:\Data\DynoLOG.CSV". Because the padding keeps positions aligned with CalFile, the
        ' original casing is kept; upper-casing only makes the search ignore case.
        If InStr(SaveFile, "CAL") Then
            SaveFile = Mid(CalFile, 1, InStr(SaveFile, "CAL") - 1) & "LOG" & Mid(CalFile, InStr(SaveFile, "CAL") + 3, Len(CalFile))
        ElseIf InStr(SaveFile, ".") Then
            ' Without "CAL", everything from the first dot of the name on is replaced, so
            ' "C:\x\run.data.csv" becomes "C:\x\runLOG.CSV".
            SaveFile = Mid(CalFile, 1, InStr(SaveFile, ".") - 1) & "LOG.CSV"
        Else
            ' A name with no dot just gets the suffix, so "C:\x\run" becomes "C:\x\runLOG.CSV".
            SaveFile = CalFile & "LOG.CSV"
        End If
        Dim fi As System.IO.FileInfo
        Dim filedir As String
        ' An existing log is kept by renaming it to its name up to the first dot plus "BAK.CSV",
        ' so "DynoLOG.CSV" becomes "DynoLOGBAK.CSV". Any older backup of that name is deleted
        ' first, so only one previous log survives.
        If System.IO.File.Exists(SaveFile) Then
            fi = New System.IO.FileInfo(SaveFile)
            filedir = fi.DirectoryName
            tempstr = fi.Name
            If InStr(tempstr, ".") Then
                tempstr = Mid(tempstr, 1, InStr(tempstr, ".") - 1) & "BAK.CSV"

            Else
                tempstr = tempstr & "BAK.CSV"
            End If
            Try
                If System.IO.File.Exists(filedir & "\" & tempstr) Then My.Computer.FileSystem.DeleteFile(filedir & "\" & tempstr)
                ' RenameFile takes a bare new name, so the backup stays in the log's own folder.
                My.Computer.FileSystem.RenameFile(SaveFile, tempstr)
            Catch ex As Exception
                ' If the delete or rename fails, the program ends rather than overwrite the
                ' previous log.
                MsgBox("Had an error Backing up previous data log file:" & Chr(13) & SaveFile & " (or BAK) is being help open by another application." & _
                       Chr(13) & "Please CLOSE it and try again.")
                End
            End Try
        End If

        ' File number 2 is opened for Output, which creates or truncates the log; every WriteLine
        ' below addresses it by that number.
        FileOpen(2, SaveFile, OpenMode.Output)

        WriteLine(2, "Brightline Instruments Dyno Controller Log Version: " & ver & "    Opened: " & Now)

        ' With saeauto set the header has 19 columns instead of 16, adding SAE pressure,
        ' temperature and humidity; rows written to this file must follow the same column order.
        If saeauto = True Then
            WriteLine(2, "Time (s)", "RPM1", "RPM2", "Torque Raw (Nm)", "Total Torque (Nm)", "Power (W)", "Load", "Mode", "SetPoint", "Throttle", "Alarm", "1:" & analabel(1), "2:" & analabel(2), _
                      "3:" & analabel(3), "4:" & analabel(4), "Fuel (g)", "SAE Pres (kPa)", "SAE Temp (C)", "SAE %RH")
        Else
            WriteLine(2, "Time (s)", "RPM1", "RPM2", "Torque Raw (Nm)", "Total Torque (Nm)", "Power (W)", "Load", "Mode", "SetPoint", "Throttle", "Alarm", "1:" & analabel(1), "2:" & analabel(2), _
                      "3:" & analabel(3), "4:" & analabel(4), "Fuel (g)")
        End If
        ' WriteLine quotes strings, so this writes a line holding a quoted single space,
        ' separating the header from the data.
        WriteLine(2, " ")

        TextBox2.Text = SaveFile
        ' Series indexes follow add order: Load, Throttle, Speed and Torque sit at 0 to 3. Y is
        ' fixed at 0 to 100 and X at 0 to 30, with gridlines every 5.
        Chart2.Series.Clear()
        Chart2.Series.Add("Load")
        Chart2.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart2.Series(0).Color = Color.Black
        Chart2.ChartAreas(0).AxisY.Minimum = 0
        Chart2.ChartAreas(0).AxisY.Maximum = 100
        Chart2.ChartAreas(0).AxisX.Minimum = 0
        Chart2.ChartAreas(0).AxisX.Maximum = 30
        Chart2.ChartAreas(0).AxisX.MajorGrid.Interval = 5
        Chart2.ChartAreas(0).AxisX.Interval = 5

        Chart2.Series.Add("Throttle")
        Chart2.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart2.Series(1).Color = Color.Blue
        Chart2.Series.Add("Speed")
        Chart2.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart2.Series(2).Color = Color.Red
        Chart2.Series.Add("Torque")
        Chart2.Series(3).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart2.Series(3).Color = Color.Green

        ' Chart3 holds four analog traces at indexes 0 to 3, where Ana4 keeps the default palette
        ' colour, and five gas traces at 4 to 8 drawn at width 8.
        Chart3.Series.Clear()
        Chart3.Series.Add("Ana1")
        Chart3.Series(0).Color = Color.Green
        Chart3.Series.Add("Ana2")
        Chart3.Series(1).Color = Color.Coral
        Chart3.Series.Add("Ana3")
        Chart3.Series(2).Color = Color.Red
        Chart3.Series.Add("Ana4")


        Chart3.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart3.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart3.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart3.Series(3).ChartType = DataVisualization.Charting.SeriesChartType.FastLine

        Chart3.Series.Add("O2")
        Chart3.Series(4).Color = Color.Green
        Chart3.Series(4).BorderWidth = 8


        Chart3.Series.Add("CO2")
        Chart3.Series(5).Color = Color.Red
        Chart3.Series(5).BorderWidth = 8


        Chart3.Series.Add("CO")
        Chart3.Series(6).Color = Color.Black
        Chart3.Series(6).BorderWidth = 8

        Chart3.Series.Add("HC")
        Chart3.Series(7).Color = Color.Brown
        Chart3.Series(7).BorderWidth = 8

        Chart3.Series.Add("NOx")
        Chart3.Series(8).Color = Color.Blue
        Chart3.Series(8).BorderWidth = 8


        Chart3.Series(4).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart3.Series(5).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart3.Series(6).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart3.Series(7).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart3.Series(8).ChartType = DataVisualization.Charting.SeriesChartType.FastLine

        Chart3.ChartAreas(0).AxisY.Minimum = 0
        Chart3.ChartAreas(0).AxisY.Maximum = 100
        Chart3.ChartAreas(0).AxisX.Minimum = 0
        Chart3.ChartAreas(0).AxisX.Maximum = 30

        ' Chart4's axis limits come from tgrafX and tgrafY, which are also shown in the two limit
        ' textboxes.
        TBRpmMax.Text = tgrafX
        TBTorqMax.Text = tgrafY

        Chart4.Series.Clear()
        Chart4.Series.Add("Torque")
        Chart4.Series(0).Color = Color.DarkBlue
        Chart4.Series.Add("Power")
        Chart4.Series(1).Color = Color.DarkRed
        Chart4.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart4.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart4.ChartAreas(0).AxisY.Minimum = 0
        Chart4.ChartAreas(0).AxisY.Maximum = tgrafY
        Chart4.ChartAreas(0).AxisX.Minimum = 0
        Chart4.ChartAreas(0).AxisX.Maximum = tgrafX

        ' The index is the pull stage, from 0 (IDLE) to 4 (DONE): pm holds the stage name and pi
        ' the operator instruction, and p1ins keeps a copy of the stage 1 text.
        pm(0) = "IDLE"
        pi(0) = "Idle. Acellerate to begin PULL"
        pm(1) = "STARTING"
        pi(1) = "Stabilize at Start Speed."
        p1ins = pi(1)
        pm(2) = "LOADING"
        pi(2) = "GO!     Open Throttle 100%"
        pm(3) = "RAMPING"
        pi(3) = "Maintain WOT"
        pm(4) = "DONE"
        pi(4) = "Reduce Throttle to Idle"
        TFirst = True

        VerBox.Text = ver

        TBDynoType.Text = dynotype

        Logging.Checked = True
        torqueav = 0
        timeav = 0.25
        tctr = 0
        T1 = False
        rt = 0
        batrun = barf
        batlines.Text = "Direct"

        FSon = False
        daqon = False
        savecnt = 0
        LogIntBox.Text = Str(saveint)
        DaqBox.Text = "OFF"
        find = 0
        TextBox26.Text = "N/A"

        ' Any bytes that arrived while the prompts and file work above were running are dropped.
        If COMport.IsOpen Then COMport.DiscardInBuffer()
        DAQopen = False

        SCF.Text = ""
        powmax = 0
        Lemion.Text = "OFF"
        savedat = False
        Lrpm2.Text = rpm2L
        ' CBForce is cleared before Fake is attached to CheckedChanged, so this assignment does
        ' not run the handler.
        CBForce.Checked = False
        ftime = 0

        ann = ""

        ' These picture boxes, including one on the pull form, are drawn by this form's own Paint
        ' methods, attached here by hand.
        AddHandler PictureBox2.Paint, AddressOf Me.PictureBox2_Paint
        AddHandler PBG1.Paint, AddressOf Me.PBG1_Paint
        AddHandler PBG2.Paint, AddressOf Me.PBG2_Paint
        AddHandler PBG3.Paint, AddressOf Me.PBG3_Paint
        AddHandler PBG4.Paint, AddressOf Me.PBG4_Paint
        AddHandler fpull.PBSpeedTarg.Paint, AddressOf Me.PbSpeedTarg_Paint


        AddHandler CBForce.CheckedChanged, AddressOf Fake
        serenab = True
        altxt = "ALARM"
        ' The interval is 10,000 ms, one tick every ten seconds.
        Timer2.Interval = 10000
        ' Add any initialization after the InitializeComponent() call.
        daqdispfirst = True
        ' Each gauge label is re-parented into its picture box so it draws on top of that box's
        ' painting, at 5,2 in the box's own coordinates.
        LG1.Parent = PBG1
        LG1.BringToFront()
        LG1.Location = New Drawing.Point(5, 2)
        LG2.Parent = PBG2
        LG2.BringToFront()
        LG2.Location = New Drawing.Point(5, 2)
        LG3.Parent = PBG3
        LG3.BringToFront()
        LG3.Location = New Drawing.Point(5, 2)
        LG4.Parent = PBG4
        LG4.BringToFront()
        LG4.Location = New Drawing.Point(5, 2)

        ' gage(n) indexes gtext, so it must stay within 0 to 20; values of 0 or 13 to 20 give an
        ' empty caption.
        LG1.Text = gtext(gage(1))
        LG2.Text = gtext(gage(2))
        LG3.Text = gtext(gage(3))
        LG4.Text = gtext(gage(4))
        bPause = False
        Bskip = False
        btime = 0
        btimetot = 0

    End Sub
    ''' <summary>
    ''' Two timers and five serial ports are created with the form; WithEvents lets Handles clauses
    ''' bind to them.
    ''' </summary>
    Friend WithEvents Timer1 As New Timer
    Friend WithEvents Timer2 As New Timer
    ''' <summary>
    ''' COMport is the only port the constructor configures and opens; the other four are just
    ''' created here.
    ''' </summary>
    Friend WithEvents COMport As New System.IO.Ports.SerialPort
    Friend WithEvents EMISport As New System.IO.Ports.SerialPort
    Friend WithEvents FSport As New System.IO.Ports.SerialPort
    Friend WithEvents DAQport As New System.IO.Ports.SerialPort
    Friend WithEvents OBDport As New System.IO.Ports.SerialPort

    Dim rs As New Resizer
    ''' <summary>
    ''' VB array bounds are inclusive, so each Dim x(n) has n + 1 slots starting at 0; most tables
    ''' here are filled from 1.
    ''' </summary>
    Dim ptrq(10) As Double
    Dim ppow(10) As Double
    Dim pm(10) As String
    Dim pi(10) As String
    ''' <summary>
    ''' Friend gives other code in the assembly access; the bounds are 0 to 5, 0 to 4 and 0 to 1000.
    ''' </summary>
    Friend pdat(5, 4, 1000) As Double
    Dim drivecmd(1000) As String
    Dim drivecmdT(1000) As Single
    Dim Fauto(2, 4000) As Double
    Dim ContCal(100) As Byte
    Dim analabel(4) As String
    Dim anafact(4) As Double
    Dim anaofs(4) As Double
    Dim anafilt(4) As Double
    Dim anamin(4) As Double
    Dim anamax(4) As Double
    Dim DAQval(80) As Double
    Dim prog(2000) As String
    Dim progloop(10) As Integer
    Dim proglcnt(10) As Integer
    Dim fwt(600, 2) As Single
    Dim emisdat(99) As Byte
    ''' <summary>
    ''' These are per-channel control tables with slots up to 80; the constructor fills channels 1
    ''' to 40.
    ''' </summary>
    Dim tb(80) As TextBox
    Dim tbd(80) As TextBox
    Dim tf(80) As TextBox
    Dim ta(80) As TextBox
    Dim tz(80) As TextBox
    Dim ts(80) As TextBox
    Dim lcd(80) As TextBox
    Dim acb(80) As CheckBox
    Dim Ld(80) As Label
    Dim pbg(4) As PictureBox
    Dim mtp(5) As Label
    Dim mpp(5) As Label
    Dim mtpr(5) As Label
    Dim mppr(5) As Label
    Dim DAQL(80) As Label
    Dim danalabel(80) As String
    Dim danafact(80) As Double
    Dim danaofs(80) As Double
    Dim danamin(80) As Double
    Dim danamax(80) As Double
    Dim danafilt(80) As Double
    Dim danaon(80) As Boolean
    Dim starts(10) As String
    ''' <summary>
    ''' gage(1) to gage(4) select the gtext caption shown by each of the four gauges.
    ''' </summary>
    Dim gage(5) As Integer
    Dim gtext(20) As String
    Dim gf(20) As Single
    Dim grb(20) As RadioButton
    Dim glab(5) As Label
    Dim gtb(5) As TextBox
    Dim OBDCmd(20) As Boolean
    Dim OBDBytes(20) As Integer
    Dim OBDStr(20) As String
    Dim OBDHex(20) As String
    Dim OBDCB(20) As CheckBox
    Dim OBDTB(20) As TextBox
    Dim OBDat(40) As Single
    Dim testb(100) As Integer
    ''' <summary>
    ''' Only slots 1 to 10 are filled, and the baud combo box is built from them.
    ''' </summary>
    Dim combaud(20) As Integer
    ''' <summary>
    ''' The buffer holds Bytes2Read + 1 bytes; BeginRead asks for at most Bytes2Read, starting at
    ''' offset 0.
    ''' </summary>
    Dim ReadBuf(Bytes2Read) As Byte
End Class
