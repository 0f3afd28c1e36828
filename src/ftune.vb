' Drives a tuning grid with three tables over the same x and y bins: a target table, an actual
' table built up from live readings, and a correction table derived from the two. Showing the form
' loads settings, bins and all three tables from a comma-separated tune file, or from defaults,
' into the shared arrays and grids, and then sets Ready. AddReading is called from outside and
' does nothing until Ready is set; it picks the grid cell nearest the current x and y channel
' values, blends the z value into the actual table and recomputes the correction. The config form
' FtuneCal edits titles, channels and bin layout through BCfg_Click. Closing writes the arrays
' back to the tune file in the same line order the loader expects.
Imports System.IO
Public Class Ftune
  ''' <summary>
  ''' Raised after the save on close, when that save is cancelled, and on abort; what closing means
  ''' is left to the handler.
  ''' </summary>
  Public Event closeTune()
#Region "Variables"
  ''' <summary>
  ''' Declared WithEvents so that its closeTunecal and aborttunecal events reach TuneCalClose and
  ''' TuneCalAbort below.
  ''' </summary>
  WithEvents FtuneCal As New FtuneCal
  Dim ver As Integer
  ''' <summary>
  ''' These loop counters are fields shared by every method here, including AddReading, rather than
  ''' locals.
  ''' </summary>
  Dim i, j, k, xn, yn As Integer
  ''' <summary>
  ''' xind and yind hold the 1-based cell the latest reading fell in; OXI and OYI keep the previous
  ''' cell so its highlight can be cleared.
  ''' </summary>
  Dim xind, yind As Integer, OXI, OYI As Integer
  Dim title, xtit, ytit, ztit, dummy, s, tablefile As String
  Dim xch, ych, zch As String
  ''' <summary>
  ''' x, y and z hold the latest reading on each channel; avfact is the weight kept from the old
  ''' actual value when accumulating.
  ''' </summary>
  Dim x, y, z, avZ As Double, avfact As Double
  ''' <summary>
  ''' Arrays are used from index 1. The first index of t picks the table (1 target, 2 actual, 3
  ''' correction), followed by the column (x bin) and the row (y bin).
  ''' </summary>
  Dim xb(100), yb(100), t(3, 100, 100) As Double
  ''' <summary>
  ''' accum and fuel carry the loaded or default flags only until they are copied to the check
  ''' boxes; Ready gates AddReading.
  ''' </summary>
  Dim accum, Ready, fuel As Boolean
#End Region

  Private Sub ButClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButClose.Click
    ' With no tune file named yet, ask where to save one; cancelled, nothing is written.
    If DefineGlobals.TuneCal = "" Then
      Dim FileDialog1 As New SaveFileDialog
      With FileDialog1
        .DefaultExt = "CSV"
        .Filter = "CSV|*.CSV"
        .Title = "Save Tune Configuration File"
        If .ShowDialog() = DialogResult.OK Then DefineGlobals.TuneCal = .FileName
      End With
      If DefineGlobals.TuneCal = "" Then
        RaiseEvent closeTune()
        Exit Sub
      End If
    End If
    ' Lines are written in a fixed order and the loader checks no keys, so this order and the
    ' reader in MyForm_VisibleChanged must change together.
    Using sw As New System.IO.StreamWriter(DefineGlobals.TuneCal)
      ' Str puts a leading space before non-negative numbers; Val skips it on load.
      sw.WriteLine("Tune Boss Version," & Str(ver))
      sw.WriteLine("Title," & title)
      sw.WriteLine("X Title," & xtit)
      sw.WriteLine("Y Title," & ytit)
      sw.WriteLine("Z Title," & ztit)
      sw.WriteLine("X Channel," & xch)
      sw.WriteLine("Y Channel," & ych)
      sw.WriteLine("Z Channel," & zch)
      sw.WriteLine("Accumulation Factor," & Str(avfact))
      sw.WriteLine("Accumulate?," & Str(CBAccum.Checked))
      sw.WriteLine("Table X Cols," & Str(xn))
      sw.WriteLine("Table Y Rows," & Str(yn))

      sw.Write("X Bins")
      For i = 1 To xn
        sw.Write("," & xb(i).ToString(Globalization.CultureInfo.InvariantCulture))
      Next
      sw.WriteLine()
      sw.Write("Y Bins")
      For i = 1 To yn
        sw.Write("," & yb(i).ToString("F2", Globalization.CultureInfo.InvariantCulture))
      Next
      sw.WriteLine()
      ' Each table line is one y bin across all x bins: yn target lines, then yn actual lines,
      ' then yn correction lines.
      For j = 1 To yn
        sw.Write("Targ Row")
        For i = 1 To xn
          sw.Write("," & t(1, i, j).ToString("F2", Globalization.CultureInfo.InvariantCulture))
        Next
        sw.WriteLine()
      Next j
      For j = 1 To yn
        sw.Write("ACT Row")
        For i = 1 To xn
          sw.Write("," & t(2, i, j).ToString("F2", Globalization.CultureInfo.InvariantCulture))
        Next
        sw.WriteLine()
      Next j

      For j = 1 To yn
        sw.Write("CORR Row")
        For i = 1 To xn
          ' Corrections are written at full precision, while the other tables are rounded to two
          ' decimals; all with "." and no group separators, as the comma-split loader reads them.
          sw.Write("," & t(3, i, j).ToString(Globalization.CultureInfo.InvariantCulture))
        Next
        sw.WriteLine()
      Next j
      ' The five spare lines are written, but the loader stops reading after the Fuel line.
      sw.WriteLine("Fuel," & Str(CBFuel.Checked))
      sw.WriteLine("Spare,0")
      sw.WriteLine("Spare,0")
      sw.WriteLine("Spare,0")
      sw.WriteLine("Spare,0")
      sw.WriteLine("Spare,0")
      sw.Close()
      sw.Dispose()
    End Using
    ' Reached only after a successful write; the cancelled case raises the event earlier.
    RaiseEvent closeTune()

  End Sub
#Region "FTune form Configuration"
  Public Sub MyForm_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
    ' AddReading() does nothing while this is False, so live readings cannot touch the grids while they
    ' are rebuilt.
    Ready = False
    ' Only loading depends on visibility. The grid refill below also runs when the form is hidden,
    ' and Ready is set True again at the end either way.
    If Me.Visible Then
      '
      '
      'Changing of VISIBILITY Calls this
      '
      '
      'Call filedialog to get the file to get information out of
      If DefineGlobals.TFirst Then
        Dim FileDialog1 As New OpenFileDialog
        With FileDialog1
          .FileName = DefineGlobals.TuneCal
          .DefaultExt = "CSV"
          .Filter = "CSV|*.CSV"
          .Title = "Select Tune Configuration File"
          If .ShowDialog() = DialogResult.OK Then
            DefineGlobals.TuneCal = .FileName
            DefineGlobals.TFirst = False
          End If
        End With
      End If
      ' A missing or unnamed file falls through to the defaults.
      If System.IO.File.Exists(DefineGlobals.TuneCal) Then
        '
        '
        'File Exists
        '
        '
        Try
          'open file
          Using sr As New StreamReader(DefineGlobals.TuneCal)
            s = sr.ReadLine
            ' Each header line keeps everything after its first comma, so a title that contains
            ' commas reads back whole; ver and the flags rely on implicit conversion of that text.
            ver = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
            '
            '
            'New file format Ver 1
            '
            '
            s = sr.ReadLine
            title = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
            s = sr.ReadLine
            xtit = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
            s = sr.ReadLine
            ytit = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
            s = sr.ReadLine
            ztit = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
            s = sr.ReadLine
            xch = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
            s = sr.ReadLine
            ych = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
            s = sr.ReadLine
            zch = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
            s = sr.ReadLine
            avfact = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))
            s = sr.ReadLine
            ' Text that does not convert to Boolean throws and lands in the Catch.
            accum = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
            s = sr.ReadLine
            ' xn and yn decide how many values the following lines are read for, so they must
            ' match the counts the save wrote.
            xn = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))
            s = sr.ReadLine
            yn = Val(Mid(s, InStr(s, ",") + 1, Len(s) - 1))
            s = sr.ReadLine
            ' Each pass strips the line up to the next comma, and Val then reads only the leading
            ' number. Example: "X Bins,800,1600" gives 800 and then 1600. Once no comma is left,
            ' InStr returns 0 and Mid drops the last character, so further bins read the last value
            ' cut short: 1600, then 160, 16 and 1.
            For i = 1 To xn
              If Len(s) > 1 Then
                s = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
              End If
              xb(i) = Val(s)
            Next
            s = sr.ReadLine
            For i = 1 To yn
              If Len(s) > 1 Then
                s = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
              End If
              yb(i) = Val(s)
            Next
            'Table of Values
            For j = 1 To yn
              s = sr.ReadLine
              For i = 1 To xn
                If Len(s) > 1 Then
                  s = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
                End If
                t(1, i, j) = Val(s)
              Next
            Next j
            For j = 1 To yn
              s = sr.ReadLine
              For i = 1 To xn
                If Len(s) > 1 Then
                  s = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
                End If
                t(2, i, j) = Val(s)
              Next
            Next j

            For j = 1 To yn
              s = sr.ReadLine
              For i = 1 To xn
                If Len(s) > 1 Then
                  s = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
                End If
                t(3, i, j) = Val(s)
              Next
            Next j
            s = sr.ReadLine
            fuel = Mid(s, InStr(s, ",") + 1, Len(s) - 1)
            sr.Close()
            sr.Dispose()
          End Using
        Catch ex As Exception
          ' Whatever was read before the failing line stays in the fields; TFirst is cleared
          ' either way.
          MsgBox(DefineGlobals.TuneCal & " Is corrupt, or wrong version. Using Defaults.")
        End Try
        DefineGlobals.TFirst = False
      Else
        '
        '
        'File does not exist: Defaults
        '
        '
        MsgBox(DefineGlobals.TuneCal & " Does Not Exist. Using Defaults.")
        ' Defaults give a 10 by 10 grid with x bins from 800 to 8000 in steps of 800 and y bins
        ' from 10 to 100 in steps of 10, target 14.7, actual 13.5 and zero corrections.
        ver = 0  'Version number
        fuel = False
        xn = 10
        yn = 10
        title = "Tune Assist"
        xtit = "Dyno RPM"
        ytit = "Throttle"
        ztit = "Analog 1"
        xch = "RPM1"
        ych = "TPS"
        zch = "A1"
        avZ = 0
        avfact = 0.8
        accum = True
        DefineGlobals.TFirst = False
        For i = 1 To 10
          xb(i) = 800 * i
          yb(i) = 10 * i
          For j = 1 To 10
            t(1, i, j) = 14.7
            t(2, i, j) = 13.5
            t(3, i, j) = 0
          Next j
        Next i
      End If
    End If

    'fill tables and tboxes 
    CBFuel.Checked = fuel
    Ltit.Text = title
    Ly.Text = ytit
    Lx.Text = xtit
    TbAF.Text = Str(avfact)
    CBAccum.Checked = accum
    ' Columns are x bins and rows are y bins, so grid cell (i - 1, j - 1) shows t(n, i, j).
    Table1.ColumnCount = xn
    Table2.ColumnCount = xn
    Table3.ColumnCount = xn
    Table1.RowCount = yn
    Table2.RowCount = yn + 1
    Table3.RowCount = yn + 1
    Table1.AllowUserToAddRows = False
    Table2.AllowUserToAddRows = False
    Table3.AllowUserToAddRows = False
    Table1.AllowUserToDeleteRows = False
    Table2.AllowUserToDeleteRows = False
    Table3.AllowUserToDeleteRows = False

    For i = 1 To xn
      Table1.Columns(i - 1).HeaderText = Str(xb(i))
      Table2.Columns(i - 1).HeaderText = Str(xb(i))
      Table3.Columns(i - 1).HeaderText = Str(xb(i))
      Table1.Columns(i - 1).Width = 50
      Table2.Columns(i - 1).Width = 50
      Table3.Columns(i - 1).Width = 50
      For j = 1 To yn
        ' Row headers are set once per row, on the first column pass.
        If i = 1 Then
          Table1.Rows(j - 1).HeaderCell.Value = (Str(yb(j)))
          Table2.Rows(j - 1).HeaderCell.Value = (Str(yb(j)))
          Table3.Rows(j - 1).HeaderCell.Value = (Str(yb(j)))
        End If
        Table1(i - 1, j - 1).Value = t(1, i, j)
        Table2(i - 1, j - 1).Value = t(2, i, j)
        Table3(i - 1, j - 1).Value = t(3, i, j)
        ' Only the actual and correction grids are formatted to two decimals; target cells show
        ' raw values.
        Table2.Rows(j - 1).Cells(i - 1).Style.Format = "N2"
        Table3.Rows(j - 1).Cells(i - 1).Style.Format = "N2"
      Next j
    Next i
    Ready = True
  End Sub
  Public Sub AddReading()
    'Call setting the buttons to find the right data and fill arrives with incomeing data
    If Ready Then
      ' A channel is chosen by its first letter, so the Y names "Throttle" and "Load" set by
      ' BCfg_Click match "T" and "L". For an analog channel such as "A3", the second character is
      ' the index into DefineGlobals.analog.
      Select Case Mid(xch, 1, 1)
        Case "R"
          If xch = "RPM1" Then
            x = DefineGlobals.Speed1
          Else
            x = DefineGlobals.speed2
          End If
        Case "A"

          x = DefineGlobals.analog(Val(Mid(xch, 2, 1)))
      End Select
      Select Case Mid(ych, 1, 1)
        Case "T"

          y = DefineGlobals.throttle / 10.0!
        Case "L"

          y = DefineGlobals.Dynoload
        Case "A"

          y = DefineGlobals.analog(Val(Mid(ych, 2, 1)))
      End Select
      ' z reads only analog channels; any other name leaves z at its last value.
      Select Case Mid(zch, 1, 1)
        Case "A"

          z = DefineGlobals.analog(Val(Mid(zch, 2, 1)))
      End Select
      TBxax.Text = x.ToString("N0")
      TBYax.Text = y.ToString("N0")
      ' xind and yind are 0 before the first reading, and BCfg_Click may shrink the grid, so the
      ' old cell is clamped into range before its highlight is cleared.
      OXI = xind
      OYI = yind
      'Fix because of scale change 1 -> 0, and of a smaller grid
      If OXI < 1 Then OXI = 1
      If OYI < 1 Then OYI = 1
      If OXI > xn Then OXI = xn
      If OYI > yn Then OYI = yn
      ' Each cell covers the range from the midpoint with the previous bin to the midpoint with
      ' the next. With the default x bins, x = 2500 lies between 2000 and 2800 and gives column 3.
      ' x = 7300 passes the xb(9) test, but the loop then finds 6800 <= x < 7600 and sets 9. Only
      ' x >= 7600 keeps column 10, and anything under 1200 keeps 1.
      xind = 1
      yind = 1
      'find closest table col and row
      If x > xb(xn - 1) Then xind = xn
      If y > yb(yn - 1) Then yind = yn
      For i = 2 To xn - 1
        If x >= (xb(i - 1) + xb(i)) / 2 And x < (xb(i) + xb(i + 1)) / 2 Then xind = i
      Next i
      For j = 2 To yn - 1
        If y >= (yb(j) + yb(j - 1)) / 2 And y < (yb(j) + yb(j + 1)) / 2 Then yind = j
      Next j
      'accumulate values for ACTUAL table while Accumulate is ticked
      If CBAccum.Checked Then t(2, xind, yind) = t(2, xind, yind) * avfact + (1 - avfact) * z
      ' The correction is actual minus target (13.3 - 14.7 = -1.4) unless Fuel is ticked, when it
      ' is actual divided by target; a zero target leaves the old correction in place.
      If CBFuel.Checked = False Then
        t(3, xind, yind) = t(2, xind, yind) - t(1, xind, yind)
      Else
        If t(1, xind, yind) <> 0 Then
          t(3, xind, yind) = t(2, xind, yind) / t(1, xind, yind)
        End If
      End If

      '
      'check realtime display
      '
      Table2.Rows(OYI - 1).Cells(OXI - 1).Style.BackColor = Color.White
      Table2.Rows(yind - 1).Cells(xind - 1).Style.BackColor = Color.LightBlue
      Table3.Rows(OYI - 1).Cells(OXI - 1).Style.BackColor = Color.White
      Table3.Rows(yind - 1).Cells(xind - 1).Style.BackColor = Color.LightBlue
      'Update Tuning Screen
      TBTarg.Text = t(1, xind, yind).ToString("N2")
      TBCurr.Text = z.ToString("N2")
      TBCorr.Text = t(3, xind, yind).ToString("N2")

      '
      '
      'Success
      '
      '
      If xind > 0 And xind <= xn And yind > 0 And yind <= yn Then
        Table2(xind - 1, yind - 1).Value = t(2, xind, yind)
        Table3(xind - 1, yind - 1).Value = t(3, xind, yind)
      End If
      If TabCntl.SelectedTab.Name = "TabPage3" Then
      End If
    End If
  End Sub

  Private Sub Butset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSet.Click
    ' Val turns non-numeric text into 0, so such text sets every target to 0.
    If (TBSet.Text = "") = False Then
      For i = 1 To xn
        For j = 1 To yn
          Table1(i - 1, j - 1).Value = Val(TBSet.Text)
          t(1, i, j) = Val(TBSet.Text)
        Next j
      Next i
    End If
  End Sub

  Private Sub BCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCfg.Click
    ' Acts as a toggle: if the config form is open, hide it and apply its values here; otherwise
    ' fill it from the current settings and show it.
    If FtuneCal.Visible Then
      FtuneCal.Hide()
      title = FtuneCal.Titbox.Text
      xtit = FtuneCal.titboxx.Text
      ytit = FtuneCal.titboxy.Text
      ztit = FtuneCal.titboxz.Text
      If FtuneCal.RBX1.Checked Then xch = "RPM1"
      If FtuneCal.RBX2.Checked Then xch = "RPM2"
      If FtuneCal.RBX3.Checked Then xch = "A1"
      If FtuneCal.RBX4.Checked Then xch = "A2"
      If FtuneCal.RBX5.Checked Then xch = "A3"
      If FtuneCal.RBX6.Checked Then xch = "A4"
      If FtuneCal.RBY1.Checked Then ych = "Throttle"
      If FtuneCal.RBY2.Checked Then ych = "Load"
      If FtuneCal.RBY3.Checked Then ych = "A1"
      If FtuneCal.RBY4.Checked Then ych = "A2"
      If FtuneCal.RBY5.Checked Then ych = "A3"
      If FtuneCal.RBY6.Checked Then ych = "A4"
      If FtuneCal.RBZ1.Checked Then zch = "A1"
      If FtuneCal.RBZ2.Checked Then zch = "A2"
      If FtuneCal.RBZ3.Checked Then zch = "A3"
      If FtuneCal.RBZ4.Checked Then zch = "A4"
      Ltit.Text = title
      Ly.Text = ytit
      Lx.Text = xtit
      ' Counts are read with Val. x is clamped to 20 at most, and values below 1 become 10; y is
      ' clamped to the range 1..20.
      xn = Val(FtuneCal.TBXn.Text)
      yn = Val(FtuneCal.TBYn.Text)
      If xn < 1 Then xn = 10
      If xn > 20 Then xn = 20
      If yn < 1 Then yn = 1
      If yn > 20 Then yn = 20
      ' Bins are even multiples of the step; for example, step 500 with xn 4 gives 500, 1000, 1500
      ' and 2000. Table values stay at their indexes, so resizing or re-spacing does not move data
      ' to matching bins.
      For i = 1 To xn
        xb(i) = i * Val(FtuneCal.Tbxs.Text)
      Next
      For i = 1 To yn
        yb(i) = i * Val(FtuneCal.tbys.Text)
      Next
      Table1.ColumnCount = xn
      Table2.ColumnCount = xn
      Table3.ColumnCount = xn
      Table1.RowCount = yn
      Table2.RowCount = yn
      Table3.RowCount = yn
      For i = 1 To xn
        Table1.Columns(i - 1).HeaderText = Str(xb(i))
        Table2.Columns(i - 1).HeaderText = Str(xb(i))
        Table3.Columns(i - 1).HeaderText = Str(xb(i))
        Table1.Columns(i - 1).Width = 50
        Table2.Columns(i - 1).Width = 50
        Table3.Columns(i - 1).Width = 50
        For j = 1 To yn
          If i = 1 Then Table1.Rows(j - 1).HeaderCell.Value = (Str(yb(j)))
          If i = 1 Then Table2.Rows(j - 1).HeaderCell.Value = (Str(yb(j)))
          If i = 1 Then Table3.Rows(j - 1).HeaderCell.Value = (Str(yb(j)))
          Table1(i - 1, j - 1).Value = t(1, i, j)
          Table2(i - 1, j - 1).Value = t(2, i, j)
          Table3(i - 1, j - 1).Value = t(3, i, j)
          Table2.Rows(j - 1).Cells(i - 1).Style.Format = "N2"
          Table3.Rows(j - 1).Cells(i - 1).Style.Format = "N2"
        Next j
      Next i

    Else
      'recall data to Tune Boss Config Form
      FtuneCal.TBXn.Text = Str(xn)
      FtuneCal.TBYn.Text = Str(yn)
      FtuneCal.Tbxs.Text = Str(xb(1))
      FtuneCal.tbys.Text = Str(yb(1))
      FtuneCal.Titbox.Text = title
      FtuneCal.titboxx.Text = xtit
      FtuneCal.titboxy.Text = ytit
      FtuneCal.titboxz.Text = ztit
      Select Case Mid(xch, 1, 1)
        Case "R"

          If xch = "RPM1" Then
            FtuneCal.RBX1.Checked = True
          Else
            FtuneCal.RBX2.Checked = True
          End If
        Case "A"

          ' The digit string is compared to a number through implicit conversion, so "A2" checks
          ' RBX4.
          If Mid(xch, 2, 1) = 1 Then FtuneCal.RBX3.Checked = True
          If Mid(xch, 2, 1) = 2 Then FtuneCal.RBX4.Checked = True
          If Mid(xch, 2, 1) = 3 Then FtuneCal.RBX5.Checked = True
          If Mid(xch, 2, 1) = 4 Then FtuneCal.RBX6.Checked = True
      End Select
      Select Case Mid(ych, 1, 1)
        Case "T"

          FtuneCal.RBY1.Checked = True
        Case "L"

          FtuneCal.RBY2.Checked = True
        Case "A"

          If Mid(ych, 2, 1) = 1 Then FtuneCal.RBY3.Checked = True
          If Mid(ych, 2, 1) = 2 Then FtuneCal.RBY4.Checked = True
          If Mid(ych, 2, 1) = 3 Then FtuneCal.RBY5.Checked = True
          If Mid(ych, 2, 1) = 4 Then FtuneCal.RBY6.Checked = True
      End Select
      Select Case Mid(zch, 1, 1)
        Case "A"

          If Mid(zch, 2, 1) = 1 Then FtuneCal.RBZ1.Checked = True
          If Mid(zch, 2, 1) = 2 Then FtuneCal.RBZ2.Checked = True
          If Mid(zch, 2, 1) = 3 Then FtuneCal.RBZ3.Checked = True
          If Mid(zch, 2, 1) = 4 Then FtuneCal.RBZ4.Checked = True
      End Select
      FtuneCal.Show()
    End If
  End Sub

  Private Sub TuneCalClose() Handles FtuneCal.closeTunecal
    ' Because the config form is still visible, clicking BCfg takes the apply branch, which copies
    ' the values and hides the form.
    BCfg.PerformClick()
  End Sub
  Private Sub TuneCalAbort() Handles FtuneCal.aborttunecal
    ' Hides the form without copying anything back, so edits made there are dropped.
    FtuneCal.Hide()
  End Sub
#End Region


  'zero out error table
  Private Sub ButZeroErr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButZeroErr.Click
    ' Clears the corrections in both the array and the grid; the target and actual tables are
    ' untouched.
    For i = 1 To xn
      For j = 1 To yn
        Table3(i - 1, j - 1).Value = 0
        t(3, i, j) = 0
      Next j
    Next i
  End Sub

  Private Sub ButAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAcc.Click
    ' Clamping to 0..1 keeps the blend in AddReading a weighted average. A new factor takes effect
    ' only on this click, not when TbAF is edited.
    If Val(TbAF.Text) < 0 Then TbAF.Text = "0"
    If Val(TbAF.Text) > 1 Then TbAF.Text = "1"
    avfact = Val(TbAF.Text)
  End Sub

  Private Sub ButAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAbort.Click
    RaiseEvent closeTune()
  End Sub

  Private Sub ButExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExp.Click
    Dim FileDialog1 As New SaveFileDialog
    With FileDialog1
      .FileName = tablefile
      .DefaultExt = "CSV"
      .Filter = "CSV|*.CSV"
      .Title = "Select file to save Actual and Correction Tables"
      If .ShowDialog() = DialogResult.OK Then
        tablefile = .FileName
        ' Each table is laid out as a grid, with the x bins across its first line, each y bin
        ' starting its row and a blank line between tables; this is not the layout the loader
        ' reads.
        Using sw As New StreamWriter(tablefile)
          sw.WriteLine("Tune Boss Version," & Str(ver))
          sw.WriteLine("Title," & title)
          sw.WriteLine("X Title," & xtit)
          sw.WriteLine("Y Title," & ytit)
          sw.WriteLine("Z Title," & ztit)
          sw.Write("Actual")
          For i = 1 To xn
            sw.Write("," & xb(i).ToString(Globalization.CultureInfo.InvariantCulture))
          Next
          sw.WriteLine()
          For j = 1 To yn
            sw.Write(yb(j).ToString(Globalization.CultureInfo.InvariantCulture))
            For i = 1 To xn
              sw.Write("," & t(2, i, j).ToString("F2", Globalization.CultureInfo.InvariantCulture))
            Next
            sw.WriteLine()
          Next j
          sw.WriteLine()
          sw.Write("Correction")
          For i = 1 To xn
            sw.Write("," & xb(i).ToString(Globalization.CultureInfo.InvariantCulture))
          Next
          sw.WriteLine()
          For j = 1 To yn
            sw.Write(yb(j).ToString(Globalization.CultureInfo.InvariantCulture))
            For i = 1 To xn
              ' Corrections are exported at full precision and actual values at two decimals.
              sw.Write("," & t(3, i, j).ToString(Globalization.CultureInfo.InvariantCulture))
            Next
            sw.WriteLine()
          Next j
          sw.Close()
          sw.Dispose()
        End Using
      End If
    End With
  End Sub

End Class
