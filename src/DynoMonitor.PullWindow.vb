' Opens and closes the full-pull chart window and keeps its settings between openings in
' form-level fields. Each click sends "M0" through COMout and then toggles the window. Closing
' reads the radio buttons, load factors, rpm range and chosen analog channel back into fields.
' Opening restores those fields, resets the four per-pull result readouts, rebuilds every chart
' series and axis from the torque and rpm maxima typed on the main form, and then shows the
' window.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form

    '---- popup full chart
    Private Sub ButPull_Click(sender As Object, ByVal e As EventArgs) Handles ButPull.Click
        ' The click toggles the window: if it is showing, the settings are saved and it is hidden;
        ' otherwise it is rebuilt and shown.
        If fpull.Visible = True Then
            ' The mode codes 1, 4 and 5 are the values that the Select Case on plm maps back to
            ' the same radio buttons when the window reopens. If no button is checked, plm keeps
            ' its old value.
            If fpull.RBRoad.Checked = True Then plm = 1
            If fpull.RBAcell.Checked = True Then plm = 4
            If fpull.RB2L.Checked = True Then plm = 5
            ' The same "M0" command is sent on both branches, so it goes out on every open and on
            ' every close.
            COMout("M0")
            fpull.Hide()
            '--- save params
            Peng2 = fpull.CBrpm2.Checked
            ' Val reads only a leading number, so blank or non-numeric text is stored as 0.
            ' Reopening then shows it as "0.0".
            pload1 = Val(fpull.TBLoad1.Text)
            pload2 = Val(fpull.tbLoad2.Text)
            prf = Val(fpull.TBRfact.Text)
            paf = Val(fpull.TBAfact.Text)
            ' Index 0 of the list is "NONE", so a stored 0 means no analog channel, and -1 means
            ' nothing was selected.
            pgrafanach = fpull.ListBox1.SelectedIndex
            prpm1 = Val(fpull.TBStart.Text)
            prpm2 = Val(fpull.TBStop.Text)
        Else
            COMout("M0")
            fpull.CBrpm2.Checked = Peng2
            ' Both chart scales come from the main form's text boxes each time the window opens,
            ' and they drive every axis setting below.
            tgrafX = Val(TBRpmMax.Text)  'max RPM for FP graf
            tgrafY = Val(TBTorqMax.Text)  'max TORQ for FP graf
            If pgrafanach <> -1 Then fpull.ListBox1.SelectedItem = pgrafanach
            fpull.PBSpeedTarg.Visible = False
            ' Slots 1 to 4 hold the four pulls. Each opening clears their torque and power peaks
            ' and sets their readouts back to pending.
            For i = 1 To 4 'restore show values
                ptrq(i) = 0
                ppow(i) = 0
                mtp(i).Text = "Pend"
                mtpr(i).Text = "-"
                mpp(i).Text = "Pend"
                mppr(i).Text = "-"
            Next i
            '--- se e' un cambiamento di scala azzero tutte le serie
            If tgxo <> tgrafX Then
                ' The rpm range is reset only when the X scale differs from the last one seen. The
                ' start and stop then default to 20% and 80% of the maximum, for example 6000
                ' gives 1200 and 4800, shown truncated by Int.
                tgxo = tgrafX
                pmxr = tgrafX
                pmxt = tgrafY
                prpm1 = tgrafX * 0.2
                prpm2 = tgrafX * 0.8
                fpull.TBStart.Text = Int(prpm1)
                fpull.TBStop.Text = Int(prpm2)
                'inizializzo analogiche nella lista selezionabile
                fpull.ListBox1.Items.Clear()
                ' "NONE" at index 0 shifts the channels so that list index i matches analabel(i).
                ' This is why the analog setup further down uses pgrafanach directly as an index
                ' and only when it is above 0.
                fpull.ListBox1.Items.Add("NONE")
                For i = 1 To 4
                    fpull.ListBox1.Items.Add(analabel(i))
                Next
            Else
                '---- carico il valore delle ARGs
                pmxr = tgrafX
                ' With an unchanged scale, the start and stop saved when the window last closed
                ' are reused.
                pmxt = tgrafY
                fpull.TBStart.Text = Int(prpm1)
                fpull.TBStop.Text = Int(prpm2)
            End If
            fpull.TBEF.Text = prpmfact
            fpull.Chart1.Invalidate()
            fpull.Chart2.Invalidate()
            ' Both charts are emptied first, so the Adds below get indices from 0. Every later
            ' line addresses series by that position, so the order of the Adds must not change.
            fpull.Chart1.Series.Clear()
            fpull.Chart2.Series.Clear()
            '--- set SERIES -- TORQUE & POWER
            fpull.Chart1.Series.Add("Torque1") 'series(0)
            ' In Chart1, pull n puts torque at index 2(n-1) and power at the next index. Each
            ' power series is plotted against the secondary Y axis.
            fpull.Chart1.Series(0).Color = Color.DarkBlue
            fpull.Chart1.Series.Add("Power1") 'series(1)
            fpull.Chart1.Series(1).Color = Color.DarkRed
            fpull.Chart1.Series(1).YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
            '--- set SERIE analog
            fpull.Chart2.Series.Add("Analog1") 'series(0)
            fpull.Chart2.Series(0).Color = Color.Orange
            '--- PH x SERIES hint values
            fpull.Chart1.Series(0).ToolTip = "#VAL{0.0} at #VALX{0}"
            fpull.Chart1.Series(1).ToolTip = "#VAL{0.0} at #VALX{0}"
            '-- PUSH2 -TQ b 3
            fpull.Chart1.Series.Add("Torque2") 'series(2)
            ' Pulls 2 and 4 reuse the colours of pulls 1 and 3 and are told apart only by the
            ' thicker line width of 3.
            fpull.Chart1.Series(2).Color = Color.DarkBlue
            fpull.Chart1.Series(2).BorderWidth = 3
            '-- PUSH2 - PW r 3
            fpull.Chart1.Series.Add("Power2") 'series(3)
            fpull.Chart1.Series(3).Color = Color.DarkRed
            fpull.Chart1.Series(3).BorderWidth = 3
            fpull.Chart1.Series(3).YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
            fpull.Chart2.Series.Add("Analog2") 'series(1)
            fpull.Chart2.Series(1).Color = Color.Orange
            fpull.Chart2.Series(1).BorderWidth = 3
            '--- PH x SERIES hint values
            fpull.Chart1.Series(2).ToolTip = "#VAL{0.0} at #VALX{0}"
            fpull.Chart1.Series(3).ToolTip = "#VAL{0.0} at #VALX{0}"
            '-- PUSH3 -TQ b 1
            fpull.Chart1.Series.Add("Torque3") 'series(4)
            fpull.Chart1.Series(4).Color = Color.Black
            '-- PUSH3 - PW r 1
            fpull.Chart1.Series.Add("Power3") 'series(5)
            fpull.Chart1.Series(5).Color = Color.Purple
            fpull.Chart1.Series(5).YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
            fpull.Chart2.Series.Add("Analog3") 'series(2)
            fpull.Chart2.Series(2).Color = Color.DarkGoldenrod
            '--- PH x SERIES hint values
            fpull.Chart1.Series(4).ToolTip = "#VAL{0.0} at #VALX{0}"
            fpull.Chart1.Series(5).ToolTip = "#VAL{0.0} at #VALX{0}"
            '-- PUSH4 -TQ b 3
            fpull.Chart1.Series.Add("Torque4") 'series(6)
            fpull.Chart1.Series(6).Color = Color.Black
            fpull.Chart1.Series(6).BorderWidth = 3
            '-- PUSH4 - PW r 3
            fpull.Chart1.Series.Add("Power4") 'series(7)
            fpull.Chart1.Series(7).Color = Color.Purple
            fpull.Chart1.Series(7).BorderWidth = 3
            fpull.Chart1.Series(7).YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
            fpull.Chart2.Series.Add("Analog4") 'series(3)
            fpull.Chart2.Series(3).Color = Color.DarkGoldenrod
            fpull.Chart2.Series(3).BorderWidth = 3
            '--- PH x SERIES hint values - TQ / PW
            fpull.Chart1.Series(6).ToolTip = "#VAL{0.0} at #VALX{0}"
            fpull.Chart1.Series(7).ToolTip = "#VAL{0.0} at #VALX{0}"
            '--- add invisible series to display AF hint if pointer on graf area
            fpull.Chart1.Series.Add("") 'series(8)
            ' Series 8 has no legend entry and later gets a single point at (0,0), so the chart
            ' always holds at least one point for the pointer hint.
            fpull.Chart1.Series(8).IsVisibleInLegend = False
            fpull.Chart2.Series.Add("") 'series(4)
            ' Chart2 series 4 to 6 are reference lines. They receive points only when the analog
            ' channel is labelled "AFR", and otherwise they stay empty.
            fpull.Chart2.Series(4).Color = Color.Red
            fpull.Chart2.Series(4).BorderWidth = 1
            fpull.Chart2.Series.Add("") 'series(5)
            fpull.Chart2.Series(5).Color = Color.Green
            fpull.Chart2.Series(5).BorderWidth = 2
            fpull.Chart2.Series.Add("") 'series(6)
            fpull.Chart2.Series(6).Color = Color.Red
            fpull.Chart2.Series(6).BorderWidth = 1
            '--- set CHARTAREA background color
            fpull.Chart1.ChartAreas(0).BackColor = Color.DarkGray
            fpull.Chart2.ChartAreas(0).BackColor = Color.DarkGray
            '--- set chart type fast line
            fpull.Chart1.Series(0).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart1.Series(1).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart1.Series(2).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart1.Series(3).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart1.Series(4).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart1.Series(5).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart1.Series(6).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart1.Series(7).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart1.Series(8).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine

            fpull.Chart2.Series(0).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart2.Series(1).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart2.Series(2).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart2.Series(3).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart2.Series(4).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart2.Series(5).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            fpull.Chart2.Series(6).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            '--- hide unused arrows legenda
            fpull.Chart2.Series(4).IsVisibleInLegend = False
            fpull.Chart2.Series(5).IsVisibleInLegend = False
            fpull.Chart2.Series(6).IsVisibleInLegend = False
            '--- ASSE Y TQ / HP da settare in origine
            fpull.Chart1.ChartAreas(0).AxisY.Minimum = 0
            ' The torque axis gets about ten steps. For example, 100 gives an interval of 10.
            ' Below 10, Int gives 0, so a finer step is used instead: 5 gives Int(50)/100 = 0.5.
            If Int(tgrafY / 10) > 0 Then
                fpull.Chart1.ChartAreas(0).AxisY.Interval = Int(tgrafY / 10)
            Else
                fpull.Chart1.ChartAreas(0).AxisY.Interval = Int(tgrafY * 10) / 100
            End If
            fpull.Chart1.ChartAreas(0).AxisY.Maximum = tgrafY
            fpull.Chart1.ChartAreas(0).AxisY.Crossing = 0
            '--- ASSE X RPM & Hours 
            fpull.Chart1.ChartAreas(0).AxisX.Minimum = 0
            fpull.Chart2.ChartAreas(0).AxisX.Minimum = 0
            ' With either rpm-conversion box checked, the X maximum is scaled by prpmfact. In both
            ' cases the minimum is then raised from 0 to the saved start rpm prpm1.
            If fpull.CBRPM.Checked = True Or fpull.CBrpm2.Checked = True Then '---- se RPM conversion on
                fpull.Chart1.ChartAreas(0).AxisX.Maximum = tgrafX * prpmfact
                fpull.Chart1.ChartAreas(0).AxisX.Minimum = prpm1
                ' For example, tgrafX=6000 with prpmfact=1 gives a maximum of 6000 and an interval
                ' of Int(60)*10 = 600. The wider step below applies only from 10000 upward, where
                ' 20000 gives Int(20)*100 = 2000.
                fpull.Chart1.ChartAreas(0).AxisX.Interval = Int(tgrafX * prpmfact / 100) * 10
                fpull.Chart2.ChartAreas(0).AxisX.Maximum = tgrafX * prpmfact
                fpull.Chart2.ChartAreas(0).AxisX.Minimum = prpm1
                fpull.Chart2.ChartAreas(0).AxisX.Interval = Int(tgrafX * prpmfact / 100) * 10
                If Int(tgrafX * prpmfact / 10000) > 0 Then
                    fpull.Chart1.ChartAreas(0).AxisX.Interval = Int(tgrafX * prpmfact / 1000) * 100
                    fpull.Chart2.ChartAreas(0).AxisX.Interval = Int(tgrafX * prpmfact / 1000) * 100
                End If
            Else ' ---- se RPM conversione off
                fpull.Chart1.ChartAreas(0).AxisX.Maximum = tgrafX
                fpull.Chart1.ChartAreas(0).AxisX.Minimum = prpm1
                ' For example, 6000 first gets 600, and the Int rule below then gives the same
                ' 600. Under 100, the plain tenth is kept, so 50 gives 5.
                fpull.Chart1.ChartAreas(0).AxisX.Interval = tgrafX / 10
                fpull.Chart2.ChartAreas(0).AxisX.Maximum = tgrafX
                fpull.Chart2.ChartAreas(0).AxisX.Minimum = prpm1
                fpull.Chart2.ChartAreas(0).AxisX.Interval = tgrafX / 10
                If Int(tgrafX / 100) > 0 Then
                    fpull.Chart1.ChartAreas(0).AxisX.Interval = Int(tgrafX / 100) * 10
                    fpull.Chart2.ChartAreas(0).AxisX.Interval = Int(tgrafX / 100) * 10
                End If
            End If
            fpull.Chart1.ChartAreas(0).AxisX.Enabled = AxisEnabled.True
            fpull.Chart1.ChartAreas(0).AxisY.Enabled = AxisEnabled.True
            fpull.Chart2.ChartAreas(0).AxisX.Enabled = AxisEnabled.True
            fpull.Chart2.ChartAreas(0).AxisY.Enabled = AxisEnabled.True
            '--- asse Y2 torque x hp
            fpull.Chart1.ChartAreas(0).AxisY2.Enabled = AxisEnabled.True
            fpull.Chart1.ChartAreas(0).AxisY2.MajorGrid.Enabled = False
            fpull.Chart1.ChartAreas(0).AxisY2.Minimum = 0
            '-- hp unic 500 - 200 / 2000 - 600 / 5000 - 1200 /10'000 - 2000...
            If Int(10000 * tgrafX * tgrafY * 6.28 / 60000) > 0 Then
                ' The maximum is the X maximum times the Y maximum times 6.28/60000, truncated to
                ' 4 decimals, or to 2 when the 4-decimal value rounds to 0. For example, 6000 and
                ' 100 give Int(628000)/10000 = 62.8.
                fpull.Chart1.ChartAreas(0).AxisY2.Maximum = Int(10000 * tgrafX * tgrafY * 6.28 / 60000) / 10000  '4 decimals
            Else
                fpull.Chart1.ChartAreas(0).AxisY2.Maximum = Int(100 * tgrafX * tgrafY * 6.28 / 60000) / 100  '2 decimals
            End If
            fpull.Chart1.ChartAreas(0).AxisY2.LabelStyle.Format = "#.##"
            If fpull.CBRPM.Checked = True Or fpull.CBrpm2.Checked = True Then
                ' The crossing is set to the X maximum, so the secondary axis sits at the right
                ' edge, with the conversion factor applied exactly as on the X axis.
                fpull.Chart1.ChartAreas(0).AxisY2.Crossing = tgrafX * prpmfact
            Else
                fpull.Chart1.ChartAreas(0).AxisY2.Crossing = tgrafX
            End If
            ' The window is shown only after all series and axes are built.
            fpull.Show() 'pulldown chart window
            fpull.Chart1.Show()
            '--- add INVISIBLE seria to allow HINT on AF
            fpull.Chart1.Series(8).Points.AddXY(0, 0) 'invisibile series for display pointer AF hint
            fpull.Chart2.Show()
            '--- analog multiseries setting
            If pgrafanach > 0 Then
                fpull.LA.Text = analabel(pgrafanach)
                ' The analog Y range comes from the selected channel's min and max tables,
                ' truncated to whole numbers.
                fpull.Chart2.ChartAreas(0).AxisY.Maximum = Int(anamax(pgrafanach))
                fpull.Chart2.ChartAreas(0).AxisY.Minimum = Int(anamin(pgrafanach))
                '--- verify if initial AF
                If fpull.LA.Text = "AFR" Then
                    ' Each line runs from X 0 to 99999, so it spans any rpm range the axis can
                    ' show.
                    With fpull.Chart2.Series(4) '--hline for AF = 14.7 assumed lambda=1
                        .Points.AddXY(0, 14.7)
                        .Points.AddXY(99999, 14.7)
                    End With
                    With fpull.Chart2.Series(5) '--hline for AF = 12.7 assumed lambda=0.9
                        .Points.AddXY(0, 12.7)
                        .Points.AddXY(99999, 12.7)
                    End With
                    With fpull.Chart2.Series(6) '--hline for AF = 10.7 assumed lambda=0.8
                        .Points.AddXY(0, 10.7)
                        .Points.AddXY(99999, 10.7)
                    End With
                End If
            End If
            '--- add invisible serie to allow hint time on grafX
            fpull.Chart2.Series(2).Points.AddXY(0, 0)
            ' The validity label starts at "PENDING" on each opening.
            fpull.Lvalid.Text = "PENDING"
            ' The saved factors are written back with one decimal, so a value such as 1.25 shows
            ' as 1.3.
            fpull.TBLoad1.Text = pload1.ToString("N1")
            fpull.tbLoad2.Text = pload2.ToString("N1")
            fpull.TBRfact.Text = prf.ToString("N1")
            fpull.TBAfact.Text = paf.ToString("N1")
            ' Setting SelectedIndex here leaves the list matching the stored channel, including -1
            ' for no selection.
            fpull.ListBox1.SelectedIndex = pgrafanach
            ' The prun, pal, pam and load-estimate flags are reset on each opening, so every
            ' session starts with the same run state.
            prun = 1
            Select Case plm
                Case 1
                    fpull.RBRoad.Checked = True
                Case 4
                    fpull.RBAcell.Checked = True
                Case 5
                    fpull.RB2L.Checked = True
            End Select
            pal = False
            pam = 0
            ' The unit boxes are only switched on to match the current unit strings and are never
            ' unchecked here.
            If pups = " Hp" Then fpull.CBUnits.Checked = True
            If puts = " ft#" Then fpull.cbunitrq.Checked = True
            ploadestcc = False
            ploadesthp = False
        End If

    End Sub

End Class
