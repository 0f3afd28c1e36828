''' <summary>
''' Compares up to sixteen dyno pulls on two charts: Chart1 draws torque and power against RPM for
''' each run, and Chart2 draws the analog column. Runs 1 to 4 are read from DynoMonitor.pdat. Runs 5
''' to 16 come from CSV files that the three load buttons pass to loadpulls, four runs per file,
''' into pcdat. Each time the form becomes visible it rebuilds all 48 series, sets their colours and
''' recomputes the peak labels for runs 1 to 4. After that, each checkbox adds or clears one run's
''' three series. The close button hides the form and unchecks every box, so no run is plotted when
''' the form is next shown.
''' </summary>
Public Class FComp
    ''' <summary>
    ''' Path of the most recently chosen CSV file. loadpulls reads from it, so it must be set before
    ''' each call.
    ''' </summary>
    Dim pullfile As String
    Dim trq(4), pwr(4) As String
    ''' <summary>
    ''' pcdat is indexed (slot, column, sample): slots 5 to 16, column 1 RPM, 2 torque, 3 power, 4
    ''' analog, samples 1 to 100, the same layout the handlers read from DynoMonitor.pdat for runs 1
    ''' to 4. Tmax and Pmax hold each slot's running peak. ldindx is the offset that the next load
    ''' adds to run numbers 1 to 4. i, j, k and r are loop counters shared by every handler.
    ''' </summary>
    Dim pcdat(64, 4, 500) As Double, Tmax(20), Pmax(20) As Double, ldindx As Integer, i As Integer, j As Integer, k As Integer, r As Integer
    ''' <summary>
    ''' Peak labels indexed by run number 1 to 16. They are filled on each showing, so loadpulls and
    ''' the peak scan can reach a run's labels by its number.
    ''' </summary>
    Dim TBM(20), PBM(20) As Label

    ''' <summary>
    ''' Fires on both showing and hiding; all of the work is skipped when the form is being hidden.
    ''' </summary>
    Public Sub MyForm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible Then
            ' Index n is run n, so slots 5 to 16 written by loadpulls reach LT5 to LT16 and LP5 to
            ' LP16.
            TBM(1) = LT1
            PBM(1) = LP1
            TBM(2) = LT2
            PBM(2) = LP2
            TBM(3) = LT3
            PBM(3) = LP3
            TBM(4) = LT4
            PBM(4) = LP4
            TBM(5) = LT5
            PBM(5) = LP5
            TBM(6) = LT6
            PBM(6) = LP6
            TBM(7) = LT7
            PBM(7) = LP7
            TBM(8) = LT8
            PBM(8) = LP8
            TBM(9) = LT9
            PBM(9) = LP9
            TBM(10) = LT10
            PBM(10) = LP10
            TBM(11) = LT11
            PBM(11) = LP11
            TBM(12) = LT12
            PBM(12) = LP12
            TBM(13) = LT13
            PBM(13) = LP13
            TBM(14) = LT14
            PBM(14) = LP14
            TBM(15) = LT15
            PBM(15) = LP15
            TBM(16) = LT16
            PBM(16) = LP16
            ' Clearing every series discards the points from the last showing, so a box must be
            ' ticked again to plot its run. The series indices used below depend on adding the
            ' series fresh in this fixed order.
            Chart1.Invalidate()
            Chart1.Series.Clear()
            Chart2.Invalidate()
            Chart2.Series.Clear()

            ' Starts at -1 because it is incremented before each use, which makes the first Chart1
            ' series index 0.
            i = -1
            ' Run n = (r - 1) * 4 + j covers runs 1 to 16. Chart2 gets one series per run at index
            ' n - 1. Chart1 gets two: torque at 2(n - 1) and power at 2(n - 1) + 1. For r = 2, j =
            ' 3, n is 7, giving Chart2 index 6 and Chart1 indices 12 and 13, which are the ones
            ' cb7's handler uses.
            For r = 1 To 4
                For j = 1 To 4
                    ' Str puts a leading space before positive numbers, so names come out like
                    ' "Analog 1- 1". They only need to be unique within the chart.
                    Chart2.Series.Add("Analog" & Str(r) & "-" & Str(j))
                    Chart2.Series.Item((r - 1) * 4 + j - 1).BorderWidth = 1
                    Chart2.Series.Item((r - 1) * 4 + j - 1).IsVisibleInLegend = False
                    ' The tooltip shows the point's Y with one decimal and its X with none.
                    Chart2.Series.Item((r - 1) * 4 + j - 1).ToolTip = "#VAL{0.0} at #VALX{0}"
                    Chart2.Series.Item((r - 1) * 4 + j - 1).ChartType = DataVisualization.Charting.SeriesChartType.Line

                    For k = 1 To 2
                        i = i + 1
                        Select Case k
                            Case 1
                                Chart1.Series.Add("Torque" & Str(r) & "-" & Str(j))
                                Chart1.Series.Item(i).BorderWidth = 1
                                Chart1.Series.Item(i).IsVisibleInLegend = False
                            Case 2
                                Chart1.Series.Add("Power" & Str(r) & "-" & Str(j))
                                ' Power is drawn four times thicker than torque and on the
                                ' secondary Y axis, whose minimum is held at 0 further down. Both
                                ' lines share the RPM axis but not a Y scale.
                                Chart1.Series.Item(i).BorderWidth = 4
                                Chart1.Series.Item(i).YAxisType = DataVisualization.Charting.AxisType.Secondary
                                Chart1.Series.Item(i).IsVisibleInLegend = False
                        End Select
                        ' Only the first run of each group of four is set to solid explicitly; the
                        ' others keep the style they were created with.
                        If j = 1 Then Chart1.Series.Item(i).BorderDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
                        Chart1.Series.Item(i).ToolTip = "#VAL{0.0} at #VALX{0}"
                        Chart1.Series.Item(i).ChartType = DataVisualization.Charting.SeriesChartType.Line

                    Next k
                Next j
            Next r

            ' A run's two Chart1 series and its Chart2 series share one colour. Runs 1 to 4 are
            ' black and blues, 5 to 8 reds, 9 to 12 greens and 13 to 16 golds, so each file of
            ' four runs reads as one hue family.
            Chart1.Series.Item(0).Color = Color.Black
            Chart1.Series.Item(1).Color = Color.Black
            Chart2.Series.Item(0).Color = Color.Black
            Chart1.Series.Item(2).Color = Color.DarkBlue
            Chart1.Series.Item(3).Color = Color.DarkBlue
            Chart2.Series.Item(1).Color = Color.DarkBlue
            Chart1.Series.Item(4).Color = Color.Blue
            Chart1.Series.Item(5).Color = Color.Blue
            Chart2.Series.Item(2).Color = Color.Blue
            Chart1.Series.Item(6).Color = Color.CornflowerBlue
            Chart1.Series.Item(7).Color = Color.CornflowerBlue
            Chart2.Series.Item(3).Color = Color.CornflowerBlue
            Chart1.Series.Item(8).Color = Color.Maroon
            Chart1.Series.Item(9).Color = Color.Maroon
            Chart2.Series.Item(4).Color = Color.Maroon
            Chart1.Series.Item(10).Color = Color.Firebrick
            Chart1.Series.Item(11).Color = Color.Firebrick
            Chart2.Series.Item(5).Color = Color.Firebrick
            Chart1.Series.Item(12).Color = Color.IndianRed
            Chart1.Series.Item(13).Color = Color.IndianRed
            Chart2.Series.Item(6).Color = Color.IndianRed
            Chart1.Series.Item(14).Color = Color.LightCoral
            Chart1.Series.Item(15).Color = Color.LightCoral
            Chart2.Series.Item(7).Color = Color.LightCoral
            Chart1.Series.Item(16).Color = Color.DarkGreen
            Chart1.Series.Item(17).Color = Color.DarkGreen
            Chart2.Series.Item(8).Color = Color.DarkGreen
            Chart1.Series.Item(18).Color = Color.Green
            Chart1.Series.Item(19).Color = Color.Green
            Chart2.Series.Item(9).Color = Color.Green
            Chart1.Series.Item(20).Color = Color.LimeGreen
            Chart1.Series.Item(21).Color = Color.LimeGreen
            Chart2.Series.Item(10).Color = Color.LimeGreen
            Chart1.Series.Item(22).Color = Color.LightGreen
            Chart1.Series.Item(23).Color = Color.LightGreen
            Chart2.Series.Item(11).Color = Color.LightGreen
            Chart1.Series.Item(24).Color = Color.DarkGoldenrod
            Chart1.Series.Item(25).Color = Color.DarkGoldenrod
            Chart2.Series.Item(12).Color = Color.DarkGoldenrod
            Chart1.Series.Item(26).Color = Color.Goldenrod
            Chart1.Series.Item(27).Color = Color.Goldenrod
            Chart2.Series.Item(13).Color = Color.Goldenrod
            Chart1.Series.Item(28).Color = Color.BurlyWood
            Chart1.Series.Item(29).Color = Color.BurlyWood
            Chart2.Series.Item(14).Color = Color.BurlyWood
            Chart1.Series.Item(30).Color = Color.Gold
            Chart1.Series.Item(31).Color = Color.Gold
            Chart2.Series.Item(15).Color = Color.Gold
            ' Only the four runs from DynoMonitor are rescanned here. Peaks for slots 5 to 16 were
            ' set by loadpulls and are left as they are.
            For i = 1 To 4
                Tmax(i) = 0
                Pmax(i) = 0
            Next i
            ' Keeps the highest torque (column 2) and power (column 3) of each run over samples 1
            ' to 100. A label is written only when a new peak is found, so a run whose values
            ' never exceed 0 keeps its previous label text.
            For i = 1 To 100
                For j = 1 To 4
                    If DynoMonitor.pdat(j, 2, i) > Tmax(j) Then
                        Tmax(j) = DynoMonitor.pdat(j, 2, i)
                        ' n1 formats with one decimal and group separators; DynoMonitor.puts is
                        ' appended as is.
                        TBM(j).Text = Tmax(j).ToString("n1") & DynoMonitor.puts
                    End If
                    If DynoMonitor.pdat(j, 3, i) > Pmax(j) Then
                        Pmax(j) = DynoMonitor.pdat(j, 3, i)
                        ' Power uses the n format, which has the culture's default number of
                        ' decimals, followed by DynoMonitor.pups.
                        PBM(j).Text = Pmax(j).ToString("n") & DynoMonitor.pups
                    End If
                Next j
            Next i
            ' NaN returns these limits to automatic, undoing any limits the checkbox handlers set
            ' during the last showing.
            Chart1.ChartAreas.Item(0).AxisY.Maximum = Double.NaN
            Chart1.ChartAreas.Item(0).AxisX.Maximum = Double.NaN
            Chart1.ChartAreas.Item(0).AxisY.Minimum = Double.NaN
            Chart1.ChartAreas.Item(0).AxisX.Minimum = Double.NaN
            Chart2.ChartAreas.Item(0).AxisX.Minimum = Double.NaN
            Chart2.ChartAreas.Item(0).AxisX.Maximum = Double.NaN
            ' Chart2's Y axis starts as the fixed band 14 to 15. The checkbox handlers only ever
            ' widen it, out to the whole numbers around any analog value that falls outside it.
            Chart2.ChartAreas.Item(0).AxisY.Minimum = 14
            Chart2.ChartAreas.Item(0).AxisY.Maximum = 15
            ' Anchors the power axis at 0, so power lines keep a zero baseline whatever torque's
            ' scale is.
            Chart1.ChartAreas.Item(0).AxisY2.Minimum = 0
        End If
    End Sub

    ''' <summary>
    ''' Hides the form first, then unchecks every box. Each box that was checked fires its
    ''' CheckedChanged handler, whose else branch clears that run's three series. Boxes that were
    ''' already unchecked fire nothing.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Hide()
        ' Checked is Boolean, so 0 is converted to False.
        CB1.Checked = 0
        CB2.Checked = 0
        CB3.Checked = 0
        CB4.Checked = 0
        cb5.Checked = 0
        cb6.Checked = 0
        cb7.Checked = 0
        cb8.Checked = 0
        cb9.Checked = 0
        cb10.Checked = 0
        cb11.Checked = 0
        cb12.Checked = 0
        cb13.Checked = 0
        cb14.Checked = 0
        cb15.Checked = 0
        cb16.Checked = 0
    End Sub

    ''' <summary>
    ''' The three load buttons differ only in ldindx and the button they relabel. Values 4, 8 and 12
    ''' place a file's four runs in slots 5 to 8, 9 to 12 and 13 to 16, which cb5 to cb16 plot.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ofile As New OpenFileDialog()
        With ofile
            ' pullfile is shared by all three file buttons, so each dialog opens on the last file
            ' chosen by any of them.
            .FileName = pullfile
            .DefaultExt = "CSV"
            .Filter = "CSV|*.csv"
            .Title = "Pull Data File"
        End With
        ' Cancelling leaves pullfile, the button text and pcdat untouched.
        If ofile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pullfile = ofile.FileName
            Button1.Text = pullfile
            ' loadpulls writes slots ldindx + 1 to ldindx + 4, so ldindx must be set before the
            ' call.
            ldindx = 4
            ' Runs already plotted from these slots are not redrawn; unticking and ticking their
            ' boxes re-reads pcdat.
            loadpulls()
        End If
    End Sub

    ''' <summary>
    ''' Same as the first load button, but ldindx 8 puts this file's runs in slots 9 to 12, plotted
    ''' by cb9 to cb12.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim ofile As New OpenFileDialog()
        With ofile
            .FileName = pullfile
            .DefaultExt = "CSV"
            .Filter = "CSV|*.csv"
            .Title = "Pull Data File"
        End With
        If ofile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pullfile = ofile.FileName
            Button2.Text = pullfile
            ldindx = 8
            loadpulls()
        End If
    End Sub

    ''' <summary>
    ''' Same again, with ldindx 12 putting this file's runs in slots 13 to 16, plotted by cb13 to
    ''' cb16.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ofile As New OpenFileDialog()
        With ofile
            .FileName = pullfile
            .DefaultExt = "CSV"
            .Filter = "CSV|*.csv"
            .Title = "Pull Data File"
        End With
        If ofile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pullfile = ofile.FileName
            Button3.Text = pullfile
            ldindx = 12
            loadpulls()
        End If
    End Sub
    ''' <summary>
    ''' Saves a picture of the screen area covered by the form as a JPEG file chosen by the user.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Dim g As Graphics = Nothing
        Dim fname As String, sshot As Bitmap
        Dim cpos As System.Drawing.Point
        sshot = New Bitmap(Me.Width, Me.Height)                  ' Make a Bitmap the same size as the form
        ' Screen coordinates of the form's top-left corner. The copy below starts 12 pixels right
        ' of it and 24 down, and spans the form's width and height.
        cpos = Me.Bounds.Location
        g = Graphics.FromImage(sshot)
        g.CopyFromScreen(cpos.X + 12, cpos.Y + 24, 0, 0, sshot.Size)    ' Copy the screen image to the Bitmap
        ' The capture is taken before the input box opens, so the prompt does not appear in the
        ' picture.
        fname = InputBox("Enter Filename for Screen Shot", , "C:\Focus\DM5.JPG") 'Get filename from user
        ' An empty reply, which is also what Cancel gives, skips saving.
        If fname <> "" Then
            Try
                sshot.Save(fname, System.Drawing.Imaging.ImageFormat.Jpeg) 'Save Bitmap as JPEG
            Catch ex As Exception
                ' A failed save is reported and not rethrown, so execution always reaches the
                ' disposal below.
                MsgBox("Could not save " & fname & ": " & ex.Message)
            End Try
        End If
        ' Frees the drawing objects whether or not a file name was given.
        g.Dispose() : sshot.Dispose()


    End Sub

    ''' <summary>
    ''' Plots run 1 from DynoMonitor.pdat into Chart1 series 0 and 1 and Chart2 series 0, or clears
    ''' them when unchecked. CB2 to CB4 repeat this for runs 2 to 4 at the next indices.
    ''' </summary>
    Private Sub CB1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB1.CheckedChanged
        If CB1.Checked Then
            For i = 1 To 100
                j = 1

                ' Sets both charts' X minimum from sample 2's RPM rounded down to a hundred; for
                ' example, 2347 becomes 2300. The value is the same on every pass, and whichever
                ' run was checked most recently decides it.
                Chart1.ChartAreas.Item(0).AxisX.Minimum = Int(DynoMonitor.pdat(j, 1, 2) / 100) * 100
                Chart2.ChartAreas.Item(0).AxisX.Minimum = Int(DynoMonitor.pdat(j, 1, 2) / 100) * 100

                ' Samples with RPM 0 are skipped whole, so empty samples add no points to any of
                ' the three series.
                If DynoMonitor.pdat(j, 1, i) <> 0 Then
                    Chart1.Series.Item(0).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 2, i))
                    Chart1.Series.Item(1).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 3, i))
                    Chart2.Series.Item(0).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 4, i))
                    ' Widens Chart2's Y range to whole numbers around the analog value: 13.6
                    ' lowers the minimum to 13, and 15.2 raises the maximum to 16. Unchecking does
                    ' not shrink it again.
                    If DynoMonitor.pdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(DynoMonitor.pdat(j, 4, i))
                    If DynoMonitor.pdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(DynoMonitor.pdat(j, 4, i) + 1)

                End If
            Next i
            ' Recalculates the charts' automatic axis values so they take in the new points.
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            ' Clearing points keeps the series themselves, so the indices stay valid for the next
            ' check.
            Chart1.Series.Item(0).Points.Clear()
            Chart1.Series.Item(1).Points.Clear()
            Chart2.Series.Item(0).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 2 uses Chart1 series 2 and 3 and Chart2 series 1.
    ''' </summary>
    Private Sub CB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB2.CheckedChanged
        If CB2.Checked Then
            For i = 1 To 100
                j = 2
                Chart1.ChartAreas.Item(0).AxisX.Minimum = Int(DynoMonitor.pdat(j, 1, 2) / 100) * 100
                Chart2.ChartAreas.Item(0).AxisX.Minimum = Int(DynoMonitor.pdat(j, 1, 2) / 100) * 100
                If DynoMonitor.pdat(j, 1, i) <> 0 Then
                    Chart1.Series.Item(2).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 2, i))
                    Chart1.Series.Item(3).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 3, i))
                    Chart2.Series.Item(1).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 4, i))
                    If DynoMonitor.pdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(DynoMonitor.pdat(j, 4, i))
                    If DynoMonitor.pdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(DynoMonitor.pdat(j, 4, i) + 1)
                End If
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(2).Points.Clear()
            Chart1.Series.Item(3).Points.Clear()
            Chart2.Series.Item(1).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 3 uses Chart1 series 4 and 5 and Chart2 series 2.
    ''' </summary>
    Private Sub CB3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB3.CheckedChanged
        If CB3.Checked Then
            For i = 1 To 100
                j = 3
                Chart1.ChartAreas.Item(0).AxisX.Minimum = Int(DynoMonitor.pdat(j, 1, 2) / 100) * 100
                Chart2.ChartAreas.Item(0).AxisX.Minimum = Int(DynoMonitor.pdat(j, 1, 2) / 100) * 100
                If DynoMonitor.pdat(j, 1, i) <> 0 Then
                    Chart1.Series.Item(4).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 2, i))
                    Chart1.Series.Item(5).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 3, i))
                    Chart2.Series.Item(2).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 4, i))
                    If DynoMonitor.pdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(DynoMonitor.pdat(j, 4, i))
                    If DynoMonitor.pdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(DynoMonitor.pdat(j, 4, i) + 1)
                End If
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(4).Points.Clear()
            Chart1.Series.Item(5).Points.Clear()
            Chart2.Series.Item(2).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 4 uses Chart1 series 6 and 7 and Chart2 series 3.
    ''' </summary>
    Private Sub CB4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB4.CheckedChanged
        If CB4.Checked Then
            For i = 1 To 100
                j = 4
                If DynoMonitor.pdat(j, 1, i) <> 0 Then
                    ' Unlike runs 1 to 3, the X minimum is set only when at least one sample has a
                    ' nonzero RPM.
                    Chart1.ChartAreas.Item(0).AxisX.Minimum = Int(DynoMonitor.pdat(j, 1, 2) / 100) * 100
                    Chart2.ChartAreas.Item(0).AxisX.Minimum = Int(DynoMonitor.pdat(j, 1, 2) / 100) * 100
                    Chart1.Series.Item(6).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 2, i))
                    Chart1.Series.Item(7).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 3, i))
                    Chart2.Series.Item(3).Points.AddXY(DynoMonitor.pdat(j, 1, i), DynoMonitor.pdat(j, 4, i))
                    If DynoMonitor.pdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(DynoMonitor.pdat(j, 4, i))
                    If DynoMonitor.pdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(DynoMonitor.pdat(j, 4, i) + 1)
                End If
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(6).Points.Clear()
            Chart1.Series.Item(7).Points.Clear()
            Chart2.Series.Item(3).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Plots run 5 from pcdat into Chart1 series 8 and 9 and Chart2 series 4. cb6 to cb16 do the
    ''' same for runs 6 to 16, each two Chart1 indices and one Chart2 index further on. These
    ''' handlers leave the X minimum alone.
    ''' </summary>
    Private Sub Cb5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb5.CheckedChanged
        If cb5.Checked Then
            For i = 1 To 100
                j = 5
                ' Each series is filtered on its own: a sample needs a nonzero RPM and a nonzero
                ' value for that series. A zero torque therefore drops only from the torque line,
                ' and a slot never loaded, still all zero, plots nothing.
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(8).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(9).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(4).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                ' The minimum test ignores zero analog values, so empty samples cannot pull the
                ' axis down to 0. The maximum needs no such test because it starts at 15 and only
                ' grows.
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(8).Points.Clear()
            Chart1.Series.Item(9).Points.Clear()
            Chart2.Series.Item(4).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 6 uses Chart1 series 10 and 11 and Chart2 series 5.
    ''' </summary>
    Private Sub Cb6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb6.CheckedChanged
        If cb6.Checked Then
            For i = 1 To 100
                j = 6
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(10).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(11).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(5).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(10).Points.Clear()
            Chart1.Series.Item(11).Points.Clear()
            Chart2.Series.Item(5).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 7 uses Chart1 series 12 and 13 and Chart2 series 6.
    ''' </summary>
    Private Sub Cb7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb7.CheckedChanged
        If cb7.Checked Then
            For i = 1 To 100
                j = 7
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(12).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(13).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(6).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(12).Points.Clear()
            Chart1.Series.Item(13).Points.Clear()
            Chart2.Series.Item(6).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 8, the last run of the first file, uses Chart1 series 14 and 15 and Chart2 series 7.
    ''' </summary>
    Private Sub Cb8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb8.CheckedChanged
        If cb8.Checked Then
            For i = 1 To 100
                j = 8
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(14).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(15).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(7).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(14).Points.Clear()
            Chart1.Series.Item(15).Points.Clear()
            Chart2.Series.Item(7).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 9, the first run of the second file, uses Chart1 series 16 and 17 and Chart2 series 8.
    ''' </summary>
    Private Sub Cb9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb9.CheckedChanged
        If cb9.Checked Then
            For i = 1 To 100
                j = 9
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(16).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(17).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(8).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(16).Points.Clear()
            Chart1.Series.Item(17).Points.Clear()
            Chart2.Series.Item(8).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 10 uses Chart1 series 18 and 19 and Chart2 series 9.
    ''' </summary>
    Private Sub Cb10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb10.CheckedChanged
        If cb10.Checked Then
            For i = 1 To 100
                j = 10
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(18).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(19).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(9).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(18).Points.Clear()
            Chart1.Series.Item(19).Points.Clear()
            Chart2.Series.Item(9).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 11 uses Chart1 series 20 and 21 and Chart2 series 10.
    ''' </summary>
    Private Sub Cb11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb11.CheckedChanged
        If cb11.Checked Then
            For i = 1 To 100
                j = 11
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(20).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(21).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(10).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(20).Points.Clear()
            Chart1.Series.Item(21).Points.Clear()
            Chart2.Series.Item(10).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 12 uses Chart1 series 22 and 23 and Chart2 series 11.
    ''' </summary>
    Private Sub Cb12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb12.CheckedChanged
        If cb12.Checked Then
            For i = 1 To 100
                j = 12
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(22).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(23).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(11).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(22).Points.Clear()
            Chart1.Series.Item(23).Points.Clear()
            Chart2.Series.Item(11).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 13, the first run of the third file, uses Chart1 series 24 and 25 and Chart2 series 12.
    ''' </summary>
    Private Sub Cb13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb13.CheckedChanged
        If cb13.Checked Then
            For i = 1 To 100
                j = 13
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(24).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(25).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(12).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(24).Points.Clear()
            Chart1.Series.Item(25).Points.Clear()
            Chart2.Series.Item(12).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 14 uses Chart1 series 26 and 27 and Chart2 series 13.
    ''' </summary>
    Private Sub Cb14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb14.CheckedChanged
        If cb14.Checked Then
            For i = 1 To 100
                j = 14
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(26).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(27).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(13).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(26).Points.Clear()
            Chart1.Series.Item(27).Points.Clear()
            Chart2.Series.Item(13).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 15 uses Chart1 series 28 and 29 and Chart2 series 14.
    ''' </summary>
    Private Sub Cb15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb15.CheckedChanged
        If cb15.Checked Then
            For i = 1 To 100
                j = 15
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(28).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(29).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(14).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(28).Points.Clear()
            Chart1.Series.Item(29).Points.Clear()
            Chart2.Series.Item(14).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Run 16 uses the last series, Chart1 30 and 31 and Chart2 15.
    ''' </summary>
    Private Sub Cb16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb16.CheckedChanged
        If cb16.Checked Then
            For i = 1 To 100
                j = 16
                If pcdat(j, 1, i) <> 0 And pcdat(j, 2, i) <> 0 Then Chart1.Series.Item(30).Points.AddXY(pcdat(j, 1, i), pcdat(j, 2, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 3, i) <> 0 Then Chart1.Series.Item(31).Points.AddXY(pcdat(j, 1, i), pcdat(j, 3, i))
                If pcdat(j, 1, i) <> 0 And pcdat(j, 4, i) <> 0 Then Chart2.Series.Item(15).Points.AddXY(pcdat(j, 1, i), pcdat(j, 4, i))
                If pcdat(j, 4, i) <> 0 And pcdat(j, 4, i) < Chart2.ChartAreas.Item(0).AxisY.Minimum Then Chart2.ChartAreas.Item(0).AxisY.Minimum = Int(pcdat(j, 4, i))
                If pcdat(j, 4, i) > Chart2.ChartAreas.Item(0).AxisY.Maximum Then Chart2.ChartAreas.Item(0).AxisY.Maximum = Int(pcdat(j, 4, i) + 1)
            Next i
            Chart1.ResetAutoValues()
            Chart2.ResetAutoValues()
        Else
            Chart1.Series.Item(30).Points.Clear()
            Chart1.Series.Item(31).Points.Clear()
            Chart2.Series.Item(15).Points.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Reads pullfile as DynoMonitor's pull save writes it: five header lines, then 100 rows of RPM,
    ''' torque, power and analog for runs 1 to 4, into pcdat slots ldindx + 1 to ldindx + 4, and
    ''' shows those runs' peaks.
    ''' </summary>
    Private Sub loadpulls()
        Dim f() As String
        ' Using closes the reader even when a file that is too short or has too few fields throws
        ' part way through. The exception then reaches the load button's handler, and rows already
        ' read stay in pcdat.
        Using sr As New System.IO.StreamReader(pullfile)
            ' The five header lines are skipped without being checked.
            For i = 1 To 5
                sr.ReadLine()
            Next i
            ' Resets the peaks of the four target slots, so peaks from an earlier file in the same
            ' slots do not hide the new ones. The labels are rewritten only when a positive value
            ' is found.
            For r = 1 To 4
                Tmax(ldindx + r) = 0
                Pmax(ldindx + r) = 0
            Next r
            ' Exactly 100 data rows are read. Each needs at least 16 comma-separated fields;
            ' further fields or rows are ignored.
            For i = 1 To 100
                f = Split(sr.ReadLine, ",")
                For r = 1 To 4
                    For k = 1 To 4
                        ' Field (r - 1) * 4 + k - 1 is run r's column k; for example, run 3's
                        ' torque (k = 2) is f(9). Val turns text with no leading number into 0,
                        ' which the checkbox handlers then skip.
                        pcdat(ldindx + r, k, i) = Val(f((r - 1) * 4 + k - 1))
                    Next k
                    j = ldindx + r
                    ' Peaks are updated row by row through the label arrays set up when the form
                    ' was shown, so the peak labels change without any checkbox being ticked.
                    If pcdat(j, 2, i) > Tmax(j) Then
                        Tmax(j) = pcdat(j, 2, i)
                        TBM(j).Text = Tmax(j).ToString("n1") & DynoMonitor.puts
                    End If
                    If pcdat(j, 3, i) > Pmax(j) Then
                        Pmax(j) = pcdat(j, 3, i)
                        PBM(j).Text = Pmax(j).ToString("n") & DynoMonitor.pups
                    End If
                Next r
            Next i
        End Using
    End Sub

End Class
