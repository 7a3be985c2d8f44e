' Edits calibration curves for a device on a serial port: one input curve of nine points and an
' array of output curves whose point count depends on the indicator scale. connect finds the
' device by a handshake on each serial port, then reads the input curve, the system info and the
' output curves. Buttons, arrow keys and mouse drags change the in-memory arrays and send each
' changed output point straight to the device. DrawGraph renders the current tab's curve, and the
' mouse handlers invert its scaling using the xoffset, yoffset and factor it leaves behind.
' SaveAll writes the input curve and asks the device to store, and SaveAndClose disconnects before
' the form is disposed.
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Math

Public Class Main

    ''' <summary>
    ''' Eleven entries, 0 to 10. Output tab N edits entry N-1, while the device read and write loops
    ''' cover only 0 to 9. Corar and Callar are reallocated by AdjustIndicatorScale and
    ''' ReadOutputCurve, so the sizes set in New do not last.
    ''' </summary>
    Public OutCtar(10) As ControleStruct               'struct containing output connection-data(possition, calibration data etc.)
    ''' <summary>
    ''' Nine points, 0 to 8: Plaar holds each point's angle and Corar its value in 0..65535. Points
    ''' 0 and 8 are the fixed 0 and 65535 ends, which are never drawn or selected, and point 4 is
    ''' the centre.
    ''' </summary>
    Public InCtar As ControleStruct                    'struct containing input connection-data(axis, possition, calibration data etc.)
    Public ReportInfo As ReportStruct
    ''' <summary>
    ''' Degrees labelled at each end of an output graph's x axis, chosen by AdjustIndicatorScale;
    ''' the adjustment buttons divide by it to turn degrees into counts.
    ''' </summary>
    Public GraphindicatorScale As Integer
    ''' <summary>
    ''' Index 0 to 6, read from and written to the device; any other value leaves
    ''' GraphindicatorScale as it was.
    ''' </summary>
    Public indicatorScale As Integer
    Public InputType As Integer
    Public OutputType As Integer
    ''' <summary>
    ''' Blocks the UI thread; the serial exchanges rely on these pauses to let the device answer
    ''' before ReadExisting collects whatever has arrived.
    ''' </summary>
    Shared Sub Sleep(ByVal dwMilliseconds As Long)
        System.Threading.Thread.Sleep(dwMilliseconds)
    End Sub

    ''' <summary>
    ''' End angles of the port and STBD sides of the input curve; Bmax_update rebuilds the other
    ''' Plaar entries from them, and ReadInputCurve reloads them from Plaar(1) and Plaar(7).
    ''' </summary>
    Public MaxPort As Integer
    Public MaxSTBD As Integer
    Public FilmwareVersion As Integer
    Public FilmwareFirstTime As Integer
    Private systemInited As Boolean = False            ' set if the system has been inited
    ''' <summary>
    ''' Index into OutCtar for the selected output tab; it keeps its last value while the input tab
    ''' (index 0) is shown.
    ''' </summary>
    Private OutChannel As Integer                      ' output indicator

    ''' <summary>
    ''' INPUT and OUTPUT are the values of ControleStruct.type; DrawGraph uses them to choose
    ''' between the two-sided angle layout and the evenly spaced layout.
    ''' </summary>
    Const INPUT As Integer = 0

    Const OUTPUT As Integer = 1
    'Graf parameters
    Private xoffset As Integer
    ''' <summary>
    ''' xoffset, yoffset and factor are written by every DrawGraph call, and the mouse handlers
    ''' reuse them to turn pixels back into points and values, so they are only meaningful once the
    ''' graph has been drawn.
    ''' </summary>
    Private yoffset As Integer
    Private factor As Double
    'brush/pen/bitmap
    Private myPen As Pen = New Pen(Color.Black, 2)

    Private myFont As Font = New Font("Arial", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Private myFontbold As Font = New Font("Arial", 9.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))


    ''' <summary>
    ''' Set only by a successful handshake in connect and cleared by SaveAndClose; the device helper
    ''' methods do nothing while it is false, and Main_Closing uses it to decide whether closing
    ''' goes ahead.
    ''' </summary>
    Private Connected As Boolean = False

    ''' <summary>
    ''' Reconfigured and reopened by connect for each candidate port.
    ''' </summary>
    Private WithEvents devComm As SerialPort = New SerialPort       ' defining pc comm port


    ''' <summary>
    ''' Fills in defaults before InitializeComponent: end angles 33 on each side with outer points
    ''' at 35, and eight-value output arrays. The output arrays are then replaced by
    ''' AdjustIndicatorScale, which gives seven points per channel while indicatorScale is still 0.
    ''' </summary>
    Public Sub New()
        InCtar.type = INPUT
        InCtar.Corar = New Integer(8) {}
        InCtar.Plaar = New Integer(8) {}
        InCtar.Callar = New Integer(8) {}
        InCtar.Plaar(0) = 35
        InCtar.Plaar(1) = 33
        InCtar.Plaar(2) = 20
        InCtar.Plaar(3) = 10
        InCtar.Plaar(4) = 0
        InCtar.Plaar(5) = 10
        InCtar.Plaar(6) = 20
        InCtar.Plaar(7) = 33
        InCtar.Plaar(8) = 35

        OutCtar(0).type = OUTPUT
        OutCtar(1).type = OUTPUT
        OutCtar(2).type = OUTPUT
        OutCtar(3).type = OUTPUT
        OutCtar(4).type = OUTPUT
        OutCtar(5).type = OUTPUT
        OutCtar(6).type = OUTPUT
        OutCtar(7).type = OUTPUT
        OutCtar(8).type = OUTPUT
        OutCtar(9).type = OUTPUT
        OutCtar(10).type = OUTPUT
        OutCtar(0).Corar = New Integer(7) {}
        OutCtar(1).Corar = New Integer(7) {}
        OutCtar(2).Corar = New Integer(7) {}
        OutCtar(3).Corar = New Integer(7) {}
        OutCtar(4).Corar = New Integer(7) {}
        OutCtar(5).Corar = New Integer(7) {}
        OutCtar(6).Corar = New Integer(7) {}
        OutCtar(7).Corar = New Integer(7) {}
        OutCtar(8).Corar = New Integer(7) {}
        OutCtar(9).Corar = New Integer(7) {}
        OutCtar(10).Corar = New Integer(7) {}
        OutCtar(0).Callar = New Integer(7) {}
        OutCtar(1).Callar = New Integer(7) {}
        OutCtar(2).Callar = New Integer(7) {}
        OutCtar(3).Callar = New Integer(7) {}
        OutCtar(4).Callar = New Integer(7) {}
        OutCtar(5).Callar = New Integer(7) {}
        OutCtar(6).Callar = New Integer(7) {}
        OutCtar(7).Callar = New Integer(7) {}
        OutCtar(8).Callar = New Integer(7) {}
        OutCtar(9).Callar = New Integer(7) {}
        OutCtar(10).Callar = New Integer(7) {}

        InitializeComponent()

        ' Must follow InitializeComponent, because Bmax_update ends in NextDraw, which touches the
        ' tab control and panel. With 33 on both sides, Bmax_update gives Plaar(2)=20, Plaar(3)=10
        ' and Plaar(0)=45 (Ceiling(33/5)*5+10), replacing the default 35.
        MaxPort = InCtar.Plaar(1)
        MaxSTBD = InCtar.Plaar(7)
        StartUp.Show(Me)

        'init controle struct input
        Bmax_update()
        ' AdjustIndicatorScale sizes and resets every output curve, then InputReset fills the
        ' input values from the Plaar just computed. Tracker 1 selects the leftmost point that can
        ' be selected.
        AdjustIndicatorScale()
        InputReset()
        InCtar.Tracker = 1

        Dim ToolTip1 As New System.Windows.Forms.ToolTip()

        ' The four tooltips give the angle change per click; the click handlers convert 0.05° and
        ' 0.5° into counts using GraphindicatorScale.
        ToolTip1.SetToolTip(B_OUT_CCW_step, "+0.05°")
        ToolTip1.SetToolTip(B_OUT_CCW_tab, "+0.5°")
        ToolTip1.SetToolTip(B_OUT_CW_step, "-0.05°")
        ToolTip1.SetToolTip(B_OUT_CW_tab, "-0.5°")

    End Sub

    ''' <summary>
    ''' Runs the same save and disconnect dialogue as the exit button before the form closes.
    ''' </summary>
    Private Sub Main_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'make suer there is no further programm activaty if the program is closed.
        Settings.Dispose()
        SaveAndClose()
        ' Cancel on a prompt leaves the SCB connected and the window open.
        e.Cancel = Connected
    End Sub

    ''' <summary>
    ''' Reads the live device value into the selected input point and marks it as set. It only
    ''' warns, and does not undo, when the value is below its left neighbour; SaveAll later refuses
    ''' to write such a curve. Tracker is at least 1, so Tracker-1 stays in range.
    ''' </summary>
    Private Sub B_input_correct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_input_correct.Click
        Me.Cursor = Cursors.WaitCursor
        ReadInputPoint()
        InCtar.Callar(InCtar.Tracker) = 1
        If InCtar.Corar(InCtar.Tracker) < InCtar.Corar(InCtar.Tracker - 1) Then
            MsgBox("Warning the curve can not be saved if any point is lower than the one left of it.", 48, "Warning")
        End If
        NextDraw()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub B_IN_reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_IN_reset.Click
        ' The empty branch does nothing on No; the only other answer from this Yes/No box is Yes,
        ' which resets the curve.
        If MsgBox("Are you sure you want to reset the curve?", MsgBoxStyle.YesNo, "Reset curve") = vbNo Then
        Else
            InputReset()
            NextDraw()
        End If
    End Sub

    ''' <summary>
    ''' Values are 32767.5 minus or plus 28398.5 scaled by angle over end angle, so 0° gives 32767.5
    ''' (stored as 32768 by round-to-even) and the end angle gives 4369 or 61166. Example:
    ''' Plaar(2)=20 and Plaar(1)=33 give 32767.5-860.56*20, about 15556. The two loops overlap at 5,
    ''' so point 5 keeps the STBD formula and point 4 the port formula.
    ''' </summary>
    Sub InputReset()
        Dim Counter1 As Integer

        'init the four end point of the input curve.
        For Counter1 = 0 To 5
            ' Plaar(1) and Plaar(7) must be non-zero: dividing by zero gives an infinite or NaN
            ' Double, and converting that to Integer throws OverflowException.
            InCtar.Corar(Counter1) = 32767.5 - (28398.5) / InCtar.Plaar(1) * InCtar.Plaar(Counter1)
            InCtar.Callar(Counter1) = 0
        Next

        For Counter1 = 5 To 8
            InCtar.Corar(Counter1) = (28398.5) / InCtar.Plaar(7) * InCtar.Plaar(Counter1) + 32767.5
            InCtar.Callar(Counter1) = 0
        Next

        ' The outer points are forced to the full range after the loops, overriding the formula
        ' values computed for indices 0 and 8.
        InCtar.Corar(0) = 0                             'set minimal analog value
        InCtar.Corar(8) = 65535                         'set maximal analog value
    End Sub

    Private Sub B_IN_resetPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_IN_resetPoint.Click
        ' Uses the same split as InputReset: indices below 5 take the port formula and the rest
        ' the STBD formula, so a reset point returns exactly to its InputReset value.
        InCtar.Callar(InCtar.Tracker) = 0
        If InCtar.Tracker < 5 Then
            InCtar.Corar(InCtar.Tracker) = 32767.5 - (28398.5) / InCtar.Plaar(1) * InCtar.Plaar(InCtar.Tracker)
        Else
            InCtar.Corar(InCtar.Tracker) = (28398.5) / InCtar.Plaar(7) * InCtar.Plaar(InCtar.Tracker) + 32767.5
        End If
        NextDraw()
    End Sub

    Private Sub CBInCall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBInCall.CheckedChanged
        ' Only the flag changes; GenerateReport prints it.
        InCtar.Calibrated = CBInCall.Checked
    End Sub

    ''' <summary>
    ''' On each side, the inner points go to about two-thirds and one-third of the end angle,
    ''' rounded to multiples of 5; Math.Round sends halves to the even neighbour. The outer point is
    ''' the end angle rounded up to a multiple of 5, plus 10, or plus 20 above 65. Example
    ''' MaxPort=70: 70/3*2/5=9.33 gives 45, 70/3/5=4.67 gives 25, and Ceiling(14)*5+20 gives 90.
    ''' Corar is left untouched.
    ''' </summary>
    Sub Bmax_update()
        'init input maximum rotations
        InCtar.Plaar(1) = MaxPort
        'port analog output
        InCtar.Plaar(2) = System.Math.Round((MaxPort / 3 * 2 / 5), 0) * 5
        InCtar.Plaar(3) = System.Math.Round((MaxPort / 3 / 5), 0) * 5
        If MaxPort <= 65 Then
            InCtar.Plaar(0) = System.Math.Ceiling(MaxPort / 5) * 5 + 10
        Else
            InCtar.Plaar(0) = System.Math.Ceiling(MaxPort / 5) * 5 + 20
        End If

        'init input maximum rotations
        InCtar.Plaar(7) = MaxSTBD
        'STBD analog output
        InCtar.Plaar(6) = System.Math.Round((MaxSTBD / 3 * 2 / 5), 0) * 5
        InCtar.Plaar(5) = System.Math.Round((MaxSTBD / 3 / 5), 0) * 5
        If MaxSTBD <= 65 Then
            InCtar.Plaar(8) = System.Math.Ceiling(MaxSTBD / 5) * 5 + 10
        Else
            InCtar.Plaar(8) = System.Math.Ceiling(MaxSTBD / 5) * 5 + 20
        End If
        NextDraw()
    End Sub

    Private Sub B_OUT_reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_OUT_reset.Click
        ' Same Yes/No pattern as the input reset: only Yes reaches the reset.
        If MsgBox("Are you sure you want to reset the curve?", MsgBoxStyle.YesNo, "Reset curve") = vbNo Then
        Else
            ' Resets the selected channel, sends the whole curve, then calls curveAdjust(0). On an
            ' enabled channel that marks the selected point as set, re-sends it and its midpoint
            ' neighbours, and reselects it on the device.
            ResetOutput(OutChannel)
            WriteOutputCurve(OutChannel)
            curveAdjust(0)
            NextDraw()
        End If

    End Sub

    ''' <summary>
    ''' Builds a straight line from 4369 to 61166 (4369+56797), evenly spaced, and clears every
    ''' mark. With 7 points the step is 9466.17, giving 4369, 13835, 23301, 32768, 42235, 51700,
    ''' 61166. The curve needs at least two points, or the division by Length-1 yields NaN and the
    ''' Integer conversion throws.
    ''' </summary>
    Private Sub ResetOutput(ByVal channel As Integer)
        Dim curve As Integer
        For curve = 0 To OutCtar(channel).Corar.Length - 1
            OutCtar(channel).Callar(curve) = 0
            OutCtar(channel).Corar(curve) = 56797 / (OutCtar(channel).Corar.Length - 1) * curve + 4369
        Next
    End Sub

    Private Sub B_OUT_resetPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_OUT_resetPoint.Click
        ' Only the selected point returns to its straight-line value; the whole curve is then
        ' re-sent so the device matches the arrays.
        OutCtar(OutChannel).Callar(OutCtar(OutChannel).Tracker) = 0
        OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) = 56797 / (OutCtar(OutChannel).Corar.Length - 1) * OutCtar(OutChannel).Tracker + 4369
        WriteOutputCurve(OutChannel)
        curveAdjust(0)
        NextDraw()
    End Sub

    ''' <summary>
    ''' Maps indices 0 to 6 to 30, 35, 45, 60, 70, 75 and 90 degrees. Scales of 35 and 70 get 15
    ''' points (bound 14), the others 7. Reallocating discards every channel's curve data and
    ''' tracker, so connect calls this after ReadSystemInfo has set indicatorScale and before
    ''' ReadOutputCurves fills the new arrays.
    ''' </summary>
    Sub AdjustIndicatorScale()
        Select Case (indicatorScale)
            Case 0
                GraphindicatorScale = 30
            Case 1
                GraphindicatorScale = 35
            Case 2
                GraphindicatorScale = 45
            Case 3
                GraphindicatorScale = 60
            Case 4
                GraphindicatorScale = 70
            Case 5
                GraphindicatorScale = 75
            Case 6
                GraphindicatorScale = 90
        End Select

        Dim counter As Integer
        Dim pointAmount As Integer

        If GraphindicatorScale = 35 Or GraphindicatorScale = 70 Then
            pointAmount = 14
        Else
            pointAmount = 6
        End If

        ' Covers all eleven entries, including index 10, which no device loop reads or writes.
        For counter = 0 To 10
            OutCtar(counter).Tracker = 0
            OutCtar(counter).Corar = New Integer(pointAmount) {}
            OutCtar(counter).Callar = New Integer(pointAmount) {}
            ResetOutput(counter)
        Next
    End Sub


    Private Sub CBOutCall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOutCall.CheckedChanged
        OutCtar(OutChannel).Calibrated = CBOutCall.Checked
    End Sub

    Private Sub B_OUT_CCW_step_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_OUT_CCW_step.Click
        'Kleine CW         
        curveAdjust(CInt((28398.5) / GraphindicatorScale * 0.05))

        NextDraw()
    End Sub

    Private Sub B_OUT_CW_step_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_OUT_CW_step.Click
        'Kleine CCW
        curveAdjust(CInt(-(28398.5) / GraphindicatorScale * 0.05))

        NextDraw()
    End Sub

    Private Sub B_OUT_CCW_tab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_OUT_CCW_tab.Click
        'Grote CW
        curveAdjust(CInt((28398.5) / GraphindicatorScale * 0.5))
        NextDraw()
    End Sub

    Private Sub B_OUT_CW_tab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_OUT_CW_tab.Click
        'Grote CCW
        curveAdjust(CInt(-(28398.5) / GraphindicatorScale * 0.5))
        NextDraw()
    End Sub

    ''' <summary>
    ''' Does nothing on a disabled channel. Otherwise it marks the selected point, moves it if the
    ''' move keeps the curve strictly increasing, refreshes the interpolated neighbours on long
    ''' curves, sends the changed values and reselects the point on the device.
    ''' </summary>
    Private Sub curveAdjust(ByVal value As Integer)
        'functie voor aanpassing value van current curve point

        Dim smooting As Integer

        If OutCtar(OutChannel).Enabled Then
            OutCtar(OutChannel).Callar(OutCtar(OutChannel).Tracker) = 1
            smooting = OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) + value
            ' An inner point must stay strictly between its neighbours, the last point between its
            ' left neighbour and 65534, and point 0 between 0 and its right neighbour. A refused
            ' move leaves the value unchanged without any message. Example: neighbours 13835 and
            ' 32768, current 23301 plus 473 gives 23774, which is accepted.
            If OutCtar(OutChannel).Tracker <> OutCtar(OutChannel).Corar.Length - 1 And OutCtar(OutChannel).Tracker <> 0 Then
                If smooting > OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 1) And smooting < OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 1) Then 'check for illigal crossing
                    OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) = smooting
                End If
            ElseIf OutCtar(OutChannel).Tracker = OutCtar(OutChannel).Corar.Length - 1 Then
                If smooting > OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 1) And smooting < 65534 Then 'last possition of scb
                    OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) = smooting
                End If
            Else
                If smooting > 0 And smooting < OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 1) Then 'check for illigal crossing
                    OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) = smooting
                End If
            End If
            ' Only curves longer than 7 are handled here, which in AdjustIndicatorScale means 15
            ' points. Selection there lands on 0, the odd indices and 14, and the even points
            ' between are rewritten as midpoints. Example: Corar(5)=25000 and Corar(3)=20000 make
            ' Corar(4)=22500. This runs even after a refused move, and the neighbours are sent
            ' before the selected point.
            If OutCtar(OutChannel).Tracker > 1 And OutCtar(OutChannel).Tracker < OutCtar(OutChannel).Corar.Length - 2 And OutCtar(OutChannel).Corar.Length > 7 Then
                OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 1) = (OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) + OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 2)) / 2
                OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 1) = (OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) + OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 2)) / 2
                WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker - 1)
                WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker + 1)
                WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
            ElseIf OutCtar(OutChannel).Tracker = 1 And OutCtar(OutChannel).Corar.Length > 7 Then
                OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 1) = (OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) + OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 2)) / 2
                WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker + 1)
                WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
            ElseIf OutCtar(OutChannel).Tracker = OutCtar(OutChannel).Corar.Length - 2 And OutCtar(OutChannel).Corar.Length > 7 Then
                OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 1) = (OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) + OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 2)) / 2
                WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker - 1)
                WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
            Else
                WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
            End If

            ' Reselects the point on the device after every adjustment, including refused moves.
            ShowOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
        End If

    End Sub

   
    Private Sub TabContr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabContr.SelectedIndexChanged
        ' Tab 0 is the input curve, and tab N is output channel N-1. On the input tab, OutChannel
        ' is kept, so the final ShowOutputPoint still addresses the last output channel.
        If TabContr.SelectedIndex > 0 Then
            OutChannel = TabContr.SelectedIndex - 1
            ShowOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
        End If
        NextDraw()
        ' Invalidate makes the form repaint; the panel's Paint handler then redraws the graph
        ' again.
        Invalidate()
        ShowOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)


    End Sub

    ''' <summary>
    ''' Draws into an off-screen Bitmap and copies it to the panel through CreateGraphics, so
    ''' nothing is retained and every Paint must redraw. Values map to y = yoffset + graphheight -
    ''' value/factor, with factor = 65535/graphheight. Example: a 300-pixel panel gives graphheight
    ''' 240 and factor 273.06, so 32768 lands near y=150.
    ''' </summary>
    Private Sub DrawGraph(ByVal struct As ControleStruct)

        Dim PeakAmount As Integer
        Dim Counter As Integer
        Dim Canvas As New Bitmap(PGraph.Width, PGraph.Height)
        Dim g As Graphics = Graphics.FromImage(Canvas)


        ' Number of segments, one less than the number of points; output x positions are
        ' graphwidth/PeakAmount per point.
        PeakAmount = struct.Corar.Length - 1    'Amount of peaks in the output
        xoffset = 30
        yoffset = 30
        Dim graphwidth As Integer = PGraph.Width - xoffset * 2
        Dim graphheight As Integer = PGraph.Height - yoffset * 2
        If xoffset < 6 Then
            xoffset = 6
        End If
        If yoffset < 6 Then
            yoffset = 6
        End If
        factor = 65535 / graphheight

        g.Clear(Color.White)

        g.DrawString("Degrees(°)", myFont, Brushes.Black, PGraph.Width / 2, PGraph.Height - myFont.Height - 8)
        If struct.type = OUTPUT Then
            g.DrawString(-GraphindicatorScale, myFont, Brushes.Black, xoffset, PGraph.Height - myFont.Height - 8)
            g.DrawString(GraphindicatorScale, myFont, Brushes.Black, graphwidth + xoffset, PGraph.Height - myFont.Height - 8)
            ' Degree label of the selected output point: scale*2/PeakAmount*Tracker - scale.
            ' Example, scale 30 with 6 segments and Tracker 2: 60/6*2-30 = -10, and the middle
            ' point 3 gives 0.
            g.DrawString(CType((GraphindicatorScale * 2 / PeakAmount * struct.Tracker - GraphindicatorScale), Integer), myFont, Brushes.Black, (graphwidth / PeakAmount * struct.Tracker) + xoffset + 2, CInt(yoffset + graphheight - 4369 / factor))
        ElseIf struct.type = INPUT Then
            ' Input x-axis ends are labelled -Plaar(1) and Plaar(7), so port angles read as
            ' negative.
            g.DrawString(0 - struct.Plaar(1), myFont, Brushes.Black, xoffset, PGraph.Height - myFont.Height - 8)
            g.DrawString((struct.Plaar(7)), myFont, Brushes.Black, graphwidth + xoffset, PGraph.Height - myFont.Height - 8)
            ' Indices below 4 are placed from the left edge using Plaar(1), and 4 and above from
            ' the centre using Plaar(7).
            If struct.Tracker < 4 Then
                g.DrawString(0 - struct.Plaar(struct.Tracker), myFont, Brushes.Black, ((graphwidth / 2) / struct.Plaar(1) * (struct.Plaar(1) - struct.Plaar(struct.Tracker))) + xoffset + 2, CInt(yoffset + graphheight - 4369 / factor))
            Else
                g.DrawString((struct.Plaar(struct.Tracker)), myFont, Brushes.Black, ((graphwidth / 2) / struct.Plaar(7) * struct.Plaar(struct.Tracker)) + (graphwidth / 2) + xoffset + 2, CInt(yoffset + graphheight - 4369 / factor))
            End If
        End If
        ' Percentage of the selected value relative to the reset range: (value-4369)/56797*100, so
        ' 4369 shows 0 and 61166 shows 100. Example: 32768 gives 28399/56797, which shows as 50.
        ' Values below 4369 show as negative.
        g.DrawString(Math.Round(((struct.Corar(struct.Tracker) - 4369) / 56797 * 100), 2), myFont, Brushes.Black, xoffset + 5, graphheight - (struct.Corar(struct.Tracker) / factor) + myFont.Height)

        ' Rotating by -90 lets the vertical axis text run upward; in the rotated frame, x is minus
        ' the distance down the panel, hence the negative positions. The transform is undone
        ' before the rest is drawn.
        g.RotateTransform(-90)
        g.DrawString("Percentage(%)", myFont, Brushes.Black, -(PGraph.Height) / 2 - 40, 8)
        g.DrawString(0, myFont, Brushes.Black, -graphheight, 8)
        g.DrawString(100, myFont, Brushes.Black, -yoffset, 8)
        g.RotateTransform(90)
        g.DrawString("STBD", myFontbold, Brushes.Black, PGraph.Width - 70, 5)
        g.DrawString("PORT", myFontbold, Brushes.Black, 45, 5)
        myPen.Width = 2
        myPen.Color = Color.Gray
        g.DrawLine(myPen, xoffset, yoffset - 5, xoffset, yoffset + graphheight + 5)
        ' The grey horizontal axis sits at value 4369, the bottom of the reset curve, not at value
        ' 0.
        g.DrawLine(myPen, xoffset - 5, CInt(yoffset + graphheight - 4369 / factor), xoffset + graphwidth + 5, CInt(yoffset + graphheight - 4369 / factor))
        myPen.Width = 1
        myPen.Color = Color.Red
        ' Red dashed crosshair through the selected point. Because myPen is shared, each section
        ' sets its own width, colour and dash style.
        myPen.DashStyle = Drawing2D.DashStyle.Dash
        If struct.type = OUTPUT Then
            g.DrawLine(myPen, CInt((graphwidth / PeakAmount) * struct.Tracker + xoffset), yoffset, CInt((graphwidth / PeakAmount) * struct.Tracker + xoffset), (yoffset + graphheight))
            g.DrawLine(myPen, xoffset, CInt((graphheight + yoffset) - struct.Corar(struct.Tracker) / factor), xoffset + graphwidth, CInt((graphheight + yoffset) - struct.Corar(struct.Tracker) / factor))
        ElseIf struct.type = INPUT Then
            If struct.Tracker < 4 Then
                g.DrawLine(myPen, CInt((graphwidth / 2) / struct.Plaar(1) * (struct.Plaar(1) - struct.Plaar(struct.Tracker))) + xoffset, yoffset, CInt((graphwidth / 2) / struct.Plaar(1) * (struct.Plaar(1) - struct.Plaar(struct.Tracker))) + xoffset, yoffset + graphheight)
                g.DrawLine(myPen, xoffset, CInt((graphheight + yoffset) - struct.Corar(struct.Tracker) / factor), xoffset + graphwidth, CInt((graphheight + yoffset) - struct.Corar(struct.Tracker) / factor))
            Else
                g.DrawLine(myPen, CInt((graphwidth / 2) / struct.Plaar(7) * struct.Plaar(struct.Tracker) + (graphwidth / 2) + xoffset), yoffset, CInt((graphwidth / 2) / struct.Plaar(7) * struct.Plaar(struct.Tracker) + (graphwidth / 2) + xoffset), yoffset + graphheight)
                g.DrawLine(myPen, xoffset, CInt((graphheight + yoffset) - struct.Corar(struct.Tracker) / factor), xoffset + graphwidth, CInt((graphheight + yoffset) - struct.Corar(struct.Tracker) / factor))
            End If
        End If

        myPen.Width = 1
        myPen.Color = Color.Blue
        myPen.DashStyle = Drawing2D.DashStyle.Solid
        If struct.type = OUTPUT Then
            For Counter = 0 To PeakAmount - 1
                ' On curves longer than 10, lines from index 1 up to PeakAmount-3 jump two points,
                ' and Counter is bumped inside the loop. The lines therefore join 0,1,3,...,13,14
                ' and skip the interpolated even points.
                If Counter > 0 And Counter < PeakAmount - 2 And struct.Corar.Length > 10 Then
                    g.DrawLine(myPen, CInt((graphwidth / PeakAmount) * Counter + xoffset), CInt((graphheight + yoffset) - (struct.Corar(Counter) / factor)), CInt((graphwidth / PeakAmount) * (Counter + 2) + xoffset), CInt((graphheight + yoffset) - (struct.Corar(Counter + 2) / factor)))
                    Counter = Counter + 1
                Else
                    g.DrawLine(myPen, CInt((graphwidth / PeakAmount) * Counter + xoffset), CInt((graphheight + yoffset) - (struct.Corar(Counter) / factor)), CInt((graphwidth / PeakAmount) * (Counter + 1) + xoffset), CInt((graphheight + yoffset) - (struct.Corar(Counter + 1) / factor)))
                End If
            Next

        ElseIf struct.type = INPUT Then
            ' Input lines run from point 1 to point 4 on the port side and from point 4 to point 7
            ' on the STBD side; the fixed ends 0 and 8 are left out. Example: Plaar(1)=33,
            ' Plaar(2)=20 and graphwidth 600 put point 2 at 300/33*13, about 118 px right of
            ' xoffset.
            For Counter = 1 To 3
                g.DrawLine(myPen, CInt((graphwidth / 2) / struct.Plaar(1) * (struct.Plaar(1) - struct.Plaar(Counter)) + xoffset), CInt((graphheight + yoffset) - struct.Corar(Counter) / factor), CInt((graphwidth / 2) / struct.Plaar(1) * (struct.Plaar(1) - struct.Plaar((Counter + 1))) + xoffset), CInt((graphheight + yoffset) - struct.Corar((Counter + 1)) / factor))
            Next
            For Counter = 4 To 6
                g.DrawLine(myPen, CInt((graphwidth / 2) / struct.Plaar(7) * struct.Plaar(Counter) + (graphwidth / 2) + xoffset), CInt((graphheight + yoffset) - struct.Corar(Counter) / factor), CInt((graphwidth / 2) / struct.Plaar(7) * struct.Plaar((Counter + 1)) + (graphwidth / 2) + xoffset), CInt((graphheight + yoffset) - struct.Corar((Counter + 1)) / factor))
            Next
        End If
        If struct.type = OUTPUT Then
            For Counter = 0 To PeakAmount
                ' Each point is a 10-px black ring with an 8-px fill: black when selected, lime
                ' green when Callar is 1, and blue otherwise.
                g.FillEllipse(Brushes.Black, CSng((graphwidth / PeakAmount) * Counter + xoffset - 5), CSng((graphheight + yoffset) - (struct.Corar(Counter) / factor) - 5), 10, 10)
                If Counter = struct.Tracker Then
                    g.FillEllipse(Brushes.Black, CSng((graphwidth / PeakAmount) * Counter + xoffset - 4), CSng((graphheight + yoffset) - (struct.Corar(Counter) / factor) - 4), 8, 8)
                ElseIf struct.Callar(Counter) = 1 Then
                    g.FillEllipse(Brushes.LimeGreen, CSng((graphwidth / PeakAmount) * Counter + xoffset - 4), CSng((graphheight + yoffset) - (struct.Corar(Counter) / factor) - 4), 8, 8)
                Else
                    g.FillEllipse(Brushes.Blue, CSng((graphwidth / PeakAmount) * Counter + xoffset - 4), CSng((graphheight + yoffset) - (struct.Corar(Counter) / factor) - 4), 8, 8)
                End If
                ' The same bump as in the line loop, so the interpolated even points of long
                ' curves get no dot and cannot be clicked.
                If Counter > 0 And Counter < PeakAmount - 2 And struct.Corar.Length > 10 Then
                    Counter = Counter + 1
                End If
            Next

        ElseIf struct.type = INPUT Then
            ' Point 4 is drawn by both loops; when Plaar(4) is 0, both formulas put it at the
            ' centre.
            For Counter = 1 To 4
                g.FillEllipse(Brushes.Black, CSng((graphwidth / 2) / struct.Plaar(1) * (struct.Plaar(1) - struct.Plaar(Counter)) + xoffset - 5), CSng((graphheight + yoffset) - struct.Corar(Counter) / factor - 5), 10, 10)
                If Counter = struct.Tracker Then
                    g.FillEllipse(Brushes.Black, CSng((graphwidth / 2) / struct.Plaar(1) * (struct.Plaar(1) - struct.Plaar(Counter)) + xoffset - 4), CSng((graphheight + yoffset) - struct.Corar(Counter) / factor - 4), 8, 8)
                ElseIf struct.Callar(Counter) = 1 Then
                    g.FillEllipse(Brushes.LimeGreen, CSng((graphwidth / 2) / struct.Plaar(1) * (struct.Plaar(1) - struct.Plaar(Counter)) + xoffset - 4), CSng((graphheight + yoffset) - struct.Corar(Counter) / factor - 4), 8, 8)
                Else
                    g.FillEllipse(Brushes.Blue, CSng((graphwidth / 2) / struct.Plaar(1) * (struct.Plaar(1) - struct.Plaar(Counter)) + xoffset - 4), CSng((graphheight + yoffset) - struct.Corar(Counter) / factor - 4), 8, 8)
                End If
            Next

            For Counter = 4 To 7
                g.FillEllipse(Brushes.Black, CSng((graphwidth / 2) / struct.Plaar(7) * struct.Plaar(Counter) + xoffset + graphwidth / 2 - 5), CSng((graphheight + yoffset) - struct.Corar(Counter) / factor - 5), 10, 10)
                If Counter = struct.Tracker Then
                    g.FillEllipse(Brushes.Black, CSng((graphwidth / 2) / struct.Plaar(7) * struct.Plaar(Counter) + xoffset + graphwidth / 2 - 4), CSng((graphheight + yoffset) - struct.Corar(Counter) / factor - 4), 8, 8)
                ElseIf struct.Callar(Counter) = 1 Then
                    g.FillEllipse(Brushes.LimeGreen, CSng((graphwidth / 2) / struct.Plaar(7) * struct.Plaar(Counter) + xoffset + graphwidth / 2 - 4), CSng((graphheight + yoffset) - struct.Corar(Counter) / factor - 4), 8, 8)
                Else
                    g.FillEllipse(Brushes.Blue, CSng((graphwidth / 2) / struct.Plaar(7) * struct.Plaar(Counter) + xoffset + graphwidth / 2 - 4), CSng((graphheight + yoffset) - struct.Corar(Counter) / factor - 4), 8, 8)
                End If
            Next
        End If

        g.Flush()

        ' Paints onto the panel directly instead of through a Paint event's Graphics; both the
        ' bitmap and its Graphics are disposed once copied.
        Using panel As Graphics = PGraph.CreateGraphics
            panel.DrawImageUnscaled(Canvas, 0, 0)
        End Using

        Canvas.Dispose()
        g.Dispose()
    End Sub
    ''' <summary>
    ''' One set of output controls is shared by every output tab and moved into the selected tab
    ''' page. Setting CBOutCall.Checked raises CheckedChanged only when the value changes, and that
    ''' handler writes the same value back.
    ''' </summary>
    Private Sub NextDraw()

        If TabContr.SelectedIndex > 0 Then
            GB_outputControle.Parent = TabContr.TabPages(TabContr.SelectedIndex)    'place the gb_outputcontrole in the right window
            GB_Out_info.Parent = TabContr.TabPages(TabContr.SelectedIndex)    'place the gb_out_info in the right window
            CBOutCall.Checked = OutCtar(OutChannel).Calibrated
            If OutCtar(OutChannel).Enabled Then
                L_OutInfo.Text = OutCtar(OutChannel).Name
                GB_outputControle.Enabled = True
                GB_Out_info.Enabled = True
            Else
                L_OutInfo.Text = "Disabled"
                GB_outputControle.Enabled = False
                GB_Out_info.Enabled = False
            End If
            DrawGraph(OutCtar(OutChannel))
        Else
            DrawGraph(InCtar)
        End If
    End Sub

    ''' <summary>
    ''' Repaints call NextDraw because DrawGraph draws through CreateGraphics, which the system does
    ''' not keep.
    ''' </summary>
    Private Sub Graph_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PGraph.Paint
        NextDraw()
    End Sub

    Private Sub PGraph_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PGraph.MouseDown
        Dim curve As Integer
        Dim Counter1 As Integer
        Dim Counter2 As Integer

        If TabContr.SelectedIndex > 0 Then                      'Out put select
            ' Long curves split the width into 2n-1 half-slots and count them up to the click. The
            ' count is lowered by 2; below 2 it selects point 0 and above 28 it selects 14.
            ' Otherwise, after one more decrement, blocks of four counts map to the odd points 1,
            ' 3, ..., 13. Setting Counter1 to 30 ends the For, and every count from 1 to 27 meets
            ' a threshold.
            If OutCtar(OutChannel).Corar.Length > 7 Then
                curve = 1
                While (e.X - xoffset) + ((PGraph.Width - xoffset * 2) / OutCtar(OutChannel).Corar.Length * 2) / 2 > ((PGraph.Width - xoffset * 2) / (OutCtar(OutChannel).Corar.Length * 2 - 1)) * curve
                    curve = curve + 1
                End While
                curve = curve - 2
                If curve < 2 Then
                    OutCtar(OutChannel).Tracker = 0
                ElseIf curve > 28 Then
                    OutCtar(OutChannel).Tracker = 14
                Else
                    curve = curve - 1
                    Counter2 = 1
                    For Counter1 = 5 To 30 - 1 Step 4
                        If curve < Counter1 Then
                            OutCtar(OutChannel).Tracker = Counter2  'Curveknopen berekenen
                            Counter1 = 30                           'Stop counting
                        End If
                        Counter2 = Counter2 + 2
                    Next
                End If

            Else
                curve = 1
                ' Short curves select roughly the nearest point. Example: graphwidth 600 with 7
                ' points adds 600/7/2, about 42.9, to the click offset and compares the sum with
                ' multiples of 100. A click 140 px in selects point 1; one 160 px in selects point
                ' 2.
                While (e.X - xoffset) + ((PGraph.Width - xoffset * 2) / OutCtar(OutChannel).Corar.Length) / 2 > ((PGraph.Width - xoffset * 2) / (OutCtar(OutChannel).Corar.Length - 1)) * curve
                    curve = curve + 1
                End While
                OutCtar(OutChannel).Tracker = curve - 1
            End If
            NextDraw()
            ShowOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
            ' The drag handlers are attached on each press and removed on MouseUp, so dragging
            ' edits only after a press on an output tab; the input tab never attaches them.
            AddHandler PGraph.MouseMove, AddressOf PGraph_MouseMove
            AddHandler PGraph.MouseUp, AddressOf PGraph_MouseUp
        Else                                                                    'Input select
            For Counter1 = 1 To 8
                If Counter1 < 4 Then
                    ' Converts the click into degrees from the left edge and compares it with each
                    ' port point plus half the gap to the next point. Example: graphwidth 600 and
                    ' Plaar(1)=33 give 9.09 px per degree. A click 100 px in is 11°, which misses
                    ' point 1 (limit 6.5) and selects point 2 (limit 13+5=18). Setting Counter1 to
                    ' 10 ends the loop.
                    If ((e.X - xoffset) / ((PGraph.Width - xoffset * 2) / 2 / InCtar.Plaar(1))) < 0 - InCtar.Plaar(Counter1) + InCtar.Plaar(1) + ((InCtar.Plaar(Counter1) - InCtar.Plaar(Counter1 + 1)) / 2) Then
                        InCtar.Tracker = Counter1
                        Counter1 = 10
                    End If
                Else
                    If Counter1 < 8 Then
                        ' STBD points measure degrees from the centre, and each point reaches
                        ' halfway to the next one.
                        If ((e.X - xoffset - ((PGraph.Width - xoffset * 2) / 2)) / ((PGraph.Width - xoffset * 2) / 2 / InCtar.Plaar(7))) < InCtar.Plaar(Counter1) + ((InCtar.Plaar(Counter1 + 1) - InCtar.Plaar(Counter1)) / 2) Then
                            InCtar.Tracker = Counter1
                            Counter1 = 10
                        End If
                    Else 'in the last point or after
                        ' Reached only when no earlier point matched, so clicks at or beyond the
                        ' last STBD midpoint select point 7.
                        InCtar.Tracker = 7
                    End If
                End If
            Next
            NextDraw()
        End If
        
    End Sub

    Private Sub PGraph_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim smooting As Integer
        Dim amountPoints As Integer
        amountPoints = OutCtar(OutChannel).Corar.Length - 1
        ' Inverts DrawGraph's mapping: value = (panel height - yoffset - y) * factor. Example: a
        ' 300-px panel, yoffset 30 and y=150 give 120*273.06, which becomes 32768.
        smooting = CInt((e.Y - PGraph.Height + yoffset) * -factor)
        ' Same ordering rules as curveAdjust, except that the last point may go up to 65535.
        If OutCtar(OutChannel).Tracker <> OutCtar(OutChannel).Corar.Length - 1 And OutCtar(OutChannel).Tracker <> 0 Then
            If smooting > OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 1) And smooting < OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 1) Then 'check for illigal crossing
                OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) = smooting
            End If
        ElseIf OutCtar(OutChannel).Tracker = OutCtar(OutChannel).Corar.Length - 1 Then
            If smooting > OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 1) And smooting < 65535 Then 'last possition of scb
                OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) = smooting
            End If
        Else
            If smooting > 0 And smooting < OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 1) Then 'check for illigal crossing
                OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) = smooting
            End If
        End If
        ' amountPoints-1 equals Length-2, so these branches match curveAdjust's midpoint refresh
        ' of the even neighbours on long curves.
        If OutCtar(OutChannel).Tracker > 1 And OutCtar(OutChannel).Tracker < amountPoints - 1 And OutCtar(OutChannel).Corar.Length > 7 Then
            OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 1) = (OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) + OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 2)) / 2
            OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 1) = (OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) + OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 2)) / 2
            WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker - 1)
            WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker + 1)
            WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
        ElseIf OutCtar(OutChannel).Tracker = 1 And OutCtar(OutChannel).Corar.Length > 7 Then
            OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 1) = (OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) + OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker + 2)) / 2
            WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker + 1)
            WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
        ElseIf OutCtar(OutChannel).Tracker = amountPoints - 1 And OutCtar(OutChannel).Corar.Length > 7 Then
            OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 1) = (OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker) + OutCtar(OutChannel).Corar(OutCtar(OutChannel).Tracker - 2)) / 2
            WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker - 1)
            WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)

        Else
            WriteOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
        End If
        ShowOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
        ' Redraws on every move, so the curve follows the pointer while the button is held.
        NextDraw()
    End Sub

    Private Sub PGraph_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        RemoveHandler PGraph.MouseMove, AddressOf PGraph_MouseMove
        RemoveHandler PGraph.MouseUp, AddressOf PGraph_MouseUp
    End Sub

    ''' <summary>
    ''' Returns 0 when a device answered and its data was loaded, and 1 after showing a failure
    ''' message. Any open port is closed first so that it can be reconfigured.
    ''' </summary>
    Public Function connect() As Integer
        Me.Cursor = Cursors.WaitCursor
        Dim err As Integer = 0
        Dim buffer As String
        Dim Comm As String
        devComm.Close()
        devComm.BaudRate = 115200
        devComm.DataBits = 8
        devComm.Parity = Parity.None
        devComm.StopBits = StopBits.One
        devComm.ReadBufferSize = 200
        devComm.WriteBufferSize = 200
        devComm.ReadTimeout = 100
        devComm.Encoding = System.Text.Encoding.GetEncoding(28591)

        ' Ports that fail to open are flagged through err and skipped. An open port receives "&"
        ' and then "#", 100 ms apart, and is kept only if the whole reply is exactly "!$";
        ' otherwise it is closed and the next name is tried. err is cleared for each port.
        For Each Comm In My.Computer.Ports.SerialPortNames
            Try
                devComm.PortName = Comm                                            ' connect to COMx
                devComm.Open()
            Catch
                err = 1
            End Try
            If err = 0 Then
                devComm.Write("&")
                Sleep(100)
                devComm.Write("#")
                Sleep(100)
                buffer = devComm.ReadExisting()
                If (buffer = "!" & "$") Then 'device found 
                    Connected = True
                    Exit For
                Else
                    devComm.Close()
                End If
            End If
            err = 0
        Next
        ' The order matters. ReadSystemInfo sets indicatorScale, AdjustIndicatorScale then sizes
        ' and resets all output arrays, and ReadOutputCurves overwrites them with device data;
        ' reversing the last two would wipe the curves just read.
        If devComm.IsOpen Then
            ReadInputCurve()
            ReadSystemInfo()
            AdjustIndicatorScale()
            ReadOutputCurves()
            systemInited = True
            Me.Cursor = Cursors.Arrow
            Return 0
        Else
            Me.Cursor = Cursors.Arrow
            MsgBox("Failed to connect")
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Leads to the same prompts as closing the window; a completed SaveAndClose disposes the form.
    ''' </summary>
    Private Sub B_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_exit.Click    'end the programm
        SaveAndClose()
    End Sub

    ''' <summary>
    ''' Sends "~&lt;" and then comma-terminated fields: output type, scale index, input type, 10
    ''' names, 10 enabled flags as "1" or "0", and five report strings. Strings are padded to at
    ''' least 20 characters with "ÿ", which ReadSystemInfo strips. PadRight does not truncate, and a
    ''' comma inside a string would shift every later field. Every string must be non-Nothing, since
    ''' PadRight is called on it.
    ''' </summary>
    Sub WriteSystemInfo()
        Dim counter As Integer
        Dim buffer As String
        If Connected Then
            devComm.Write("~")
            devComm.Write("<")
            devComm.Write(OutputType)
            devComm.Write(",")
            devComm.Write(indicatorScale)
            devComm.Write(",")
            devComm.Write(InputType)
            devComm.Write(",")
            For counter = 0 To 9
                buffer = OutCtar(counter).Name
                buffer = buffer.PadRight(20, "ÿ")
                devComm.Write(buffer)
                devComm.Write(",")
            Next
            For counter = 0 To 9
                If OutCtar(counter).Enabled Then
                    devComm.Write("1")
                Else
                    devComm.Write("0")
                End If
                devComm.Write(",")
            Next

            buffer = ReportInfo.Technichian
            buffer = buffer.PadRight(20, "ÿ")
            devComm.Write(buffer)
            devComm.Write(",")

            buffer = ReportInfo.ConctructionNo
            buffer = buffer.PadRight(20, "ÿ")
            devComm.Write(buffer)
            devComm.Write(",")

            buffer = ReportInfo.FilDate
            buffer = buffer.PadRight(20, "ÿ")
            devComm.Write(buffer)
            devComm.Write(",")

            buffer = ReportInfo.Company
            buffer = buffer.PadRight(20, "ÿ")
            devComm.Write(buffer)
            devComm.Write(",")

            buffer = ReportInfo.ShipYard
            buffer = buffer.PadRight(20, "ÿ")
            devComm.Write(buffer)
            devComm.Write(",")

        End If

    End Sub

    ''' <summary>
    ''' Asks with "~&gt;" and waits 800 ms for the whole reply before parsing. Fields come in
    ''' WriteSystemInfo's order, followed by two numbers stored in FilmwareVersion and
    ''' FilmwareFirstTime. Val gives 0 for non-numeric text, and any non-zero flag enables a
    ''' channel. A reply with fewer commas than fields makes IndexOf return -1 and Substring throw.
    ''' </summary>
    Private Sub ReadSystemInfo()
        If Connected Then
            Dim buffer As String
            Dim seperated As String
            Dim counter As Integer

            devComm.DiscardInBuffer()
            devComm.Write("~")
            devComm.Write(">")
            Sleep(400)
            Sleep(400)
            buffer = devComm.ReadExisting
            seperated = buffer.Substring(0, buffer.IndexOf(","))
            buffer = buffer.Substring(buffer.IndexOf(",") + 1)
            OutputType = Val(seperated)
            seperated = buffer.Substring(0, buffer.IndexOf(","))
            buffer = buffer.Substring(buffer.IndexOf(",") + 1)
            indicatorScale = Val(seperated)
            seperated = buffer.Substring(0, buffer.IndexOf(","))
            buffer = buffer.Substring(buffer.IndexOf(",") + 1)
            InputType = Val(seperated)
            'outputs
            counter = 0
            For counter = 0 To 9
                seperated = buffer.Substring(0, buffer.IndexOf(","))
                buffer = buffer.Substring(buffer.IndexOf(",") + 1)
                OutCtar(counter).Name = seperated.Replace("ÿ", "")
            Next
            For counter = 0 To 9
                seperated = buffer.Substring(0, buffer.IndexOf(","))
                buffer = buffer.Substring(buffer.IndexOf(",") + 1)
                OutCtar(counter).Enabled = Not (Val(seperated) = 0)
            Next

            seperated = buffer.Substring(0, buffer.IndexOf(","))
            buffer = buffer.Substring(buffer.IndexOf(",") + 1)
            ReportInfo.Technichian = seperated.Replace("ÿ", "")

            seperated = buffer.Substring(0, buffer.IndexOf(","))
            buffer = buffer.Substring(buffer.IndexOf(",") + 1)
            ReportInfo.ConctructionNo = seperated.Replace("ÿ", "")

            seperated = buffer.Substring(0, buffer.IndexOf(","))
            buffer = buffer.Substring(buffer.IndexOf(",") + 1)
            ReportInfo.FilDate = seperated.Replace("ÿ", "")

            seperated = buffer.Substring(0, buffer.IndexOf(","))
            buffer = buffer.Substring(buffer.IndexOf(",") + 1)
            ReportInfo.Company = seperated.Replace("ÿ", "")

            seperated = buffer.Substring(0, buffer.IndexOf(","))
            buffer = buffer.Substring(buffer.IndexOf(",") + 1)
            ReportInfo.ShipYard = seperated.Replace("ÿ", "")

            seperated = buffer.Substring(0, buffer.IndexOf(","))
            buffer = buffer.Substring(buffer.IndexOf(",") + 1)
            FilmwareVersion = Val(seperated)

            seperated = buffer.Substring(0, buffer.IndexOf(","))
            buffer = buffer.Substring(buffer.IndexOf(",") + 1)
            FilmwareFirstTime = Val(seperated)

        End If
    End Sub

    ''' <summary>
    ''' Sends "&amp;&lt;", then the nine angles and the nine values, each ended by a comma, then
    ''' "!". There is a 10 ms pause after each write. Ordering is checked by SaveAll, not here.
    ''' </summary>
    Sub WriteInputCurve()
        If Connected Then
            Dim pointnumber As Integer

            devComm.Write("&")
            devComm.Write("<")
            Sleep(10)
           
            For pointnumber = 0 To 8
                devComm.Write(InCtar.Plaar(pointnumber) & ",")
                Sleep(10)
            Next
            For pointnumber = 0 To 8
                devComm.Write(InCtar.Corar(pointnumber) & ",")
                Sleep(10)
            Next
            devComm.Write("!")
            Sleep(10)

        End If
    End Sub

    ''' <summary>
    ''' Sends "^", the channel as decimal text, "&lt;", the point count, every value
    ''' comma-terminated, and then "!". The device receives the length first, so curves of any size
    ''' can be written.
    ''' </summary>
    Private Sub WriteOutputCurve(ByVal curve As Integer)
        If Connected Then
            Dim pointnumber As Integer
            devComm.Write("^")
            devComm.Write(curve)
            devComm.Write("<")
            devComm.Write(OutCtar(curve).Corar.Length & ",")
            Sleep(10)
            For pointnumber = 0 To OutCtar(curve).Corar.Length - 1
                devComm.Write(OutCtar(curve).Corar(pointnumber) & ",")
                Sleep(10)
            Next
            devComm.Write("!")
            Sleep(10)
        End If
    End Sub
    ''' <summary>
    ''' Sends only channels 0 to 9.
    ''' </summary>
    Sub WriteOutputCurves()
        Dim curve As Integer

        For curve = 0 To 9
            WriteOutputCurve(curve)
        Next
    End Sub

    ''' <summary>
    ''' Reselects a point on the device: "?", channel, "^", point and a comma. Nothing is read back.
    ''' </summary>
    Private Sub ShowOutputPoint(ByVal curve As Integer, ByVal point As Integer)

        If Connected Then
            devComm.Write("?")
            devComm.Write(curve)
            devComm.Write("^")
            devComm.Write(point & ",")
        End If
    End Sub

    ''' <summary>
    ''' Sends one value: "?", channel, "&lt;", point, value, and "!" to end it. curveAdjust and the
    ''' drag handler call it for every changed point.
    ''' </summary>
    Private Sub WriteOutputPoint(ByVal curve As Integer, ByVal point As Integer)
        If Connected Then
            devComm.Write("?")
            devComm.Write(curve)
            devComm.Write("<")
            devComm.Write(point & ",")
            devComm.Write(OutCtar(curve).Corar(point) & ",")
            devComm.Write("!")
        End If
    End Sub

    ''' <summary>
    ''' Asks with "?0&gt;" for the live input reading. Val takes the leading number of the reply, so
    ''' an empty reply after the 100 ms wait stores 0 in the selected point.
    ''' </summary>
    Private Sub ReadInputPoint()
        If Connected Then
            Dim buffer As String
            devComm.DiscardInBuffer()
            devComm.Write("?")
            devComm.Write(0)
            devComm.Write(">")

            Sleep(100)
            buffer = devComm.ReadExisting
            InCtar.Corar(InCtar.Tracker) = Val(buffer)

        End If
    End Sub
    ''' <summary>
    ''' The reply is fixed five-character fields: nine angles and then nine values, 90 characters in
    ''' all; a shorter reply makes Substring throw. MaxPort and MaxSTBD are reloaded from the angles
    ''' even when not connected.
    ''' </summary>
    Private Sub ReadInputCurve()
        If Connected Then
            Dim counter As Integer
            Dim buffer As String
            Dim sort_buffer As String
            devComm.DiscardInBuffer()
            devComm.Write("&")
            devComm.Write(">")
            Sleep(100)
            buffer = devComm.ReadExisting()
            For counter = 0 To 8
                sort_buffer = (buffer.Substring(0, 5))
                buffer = buffer.Remove(0, 5)
                InCtar.Plaar(counter) = Val(sort_buffer)
            Next
            For counter = 0 To 8
                sort_buffer = (buffer.Substring(0, 5))
                buffer = buffer.Remove(0, 5)
                InCtar.Corar(counter) = Val(sort_buffer)
            Next

        End If

        MaxPort = InCtar.Plaar(1)
        MaxSTBD = InCtar.Plaar(7)
    End Sub

    ''' <summary>
    ''' The reply holds a five-character count N followed by N five-character values. N starts at 0,
    ''' so the loop first reads only the count, allocates N-element arrays (bound N-1) and extends
    ''' the loop to N more fields. Example: "00007" plus seven fields, 40 characters. The new Callar
    ''' array is all zero, and Tracker is not changed.
    ''' </summary>
    Private Sub ReadOutputCurve(ByVal curve As Integer)
        If Connected Then
            Dim counter As Integer
            Dim buffer As String
            Dim sort_buffer As String
            Dim N As Integer

            devComm.DiscardInBuffer()
            devComm.Write("^")
            devComm.Write(curve)
            devComm.Write(">")

            Sleep(100)
            buffer = devComm.ReadExisting()
            counter = 0
            While counter < N + 1
                sort_buffer = (buffer.Substring(0, 5))
                buffer = buffer.Remove(0, 5)
                If counter = 0 Then
                    OutCtar(curve).Corar = New Integer(Val(sort_buffer - 1)) {}
                    OutCtar(curve).Callar = New Integer(Val(sort_buffer - 1)) {}
                    N = Val(sort_buffer)
                Else
                    OutCtar(curve).Corar(counter - 1) = Val(sort_buffer)
                End If
                counter = counter + 1
            End While
        End If

    End Sub
    ''' <summary>
    ''' Reads channels 0 to 9; entry 10 keeps whatever AdjustIndicatorScale gave it.
    ''' </summary>
    Private Sub ReadOutputCurves()
        Dim curve As Integer

        For curve = 0 To 9
            ReadOutputCurve(curve)
        Next
    End Sub

    ''' <summary>
    ''' Sends "*" followed directly by the channel and the tracker as decimal text; channel 1 and
    ''' point 3 give "*13".
    ''' </summary>
    Private Sub WriteCurrentPosition()
        If Connected Then
            devComm.Write("*")
            devComm.Write(OutChannel)
            devComm.Write((OutCtar(OutChannel).Tracker))
        End If
    End Sub

    ''' <summary>
    ''' Yes saves and then offers a report, and Cancel on that report prompt returns without
    ''' disconnecting. No skips saving. Cancel on the first prompt returns at once. Every path that
    ''' continues sends "@", clears Connected, closes the port and disposes the form.
    ''' </summary>
    Private Sub SaveAndClose()
        'Now asks to save
        Select Case MsgBox("Do you want to save the settings?", MsgBoxStyle.YesNoCancel, "Save")
            Case MsgBoxResult.Yes
                SaveAll()
                Select Case MsgBox("Do you want to generate a report file?", MsgBoxStyle.YesNoCancel, "Report")
                    Case MsgBoxResult.Yes
                        GenerateReport()
                    Case MsgBoxResult.Cancel
                        Return
                End Select
            Case MsgBoxResult.Cancel
                Return
        End Select
        devComm.Write("@")
        Connected = False
        devComm.Close()
        MsgBox("You can now safely disconnect the SCB", , "Disconnect")
        Dispose()
    End Sub

    ''' <summary>
    ''' Handled keys return True, so the focused control never sees them.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        'shortcuts
        Select Case keyData
            ' Up and Down move the selected output point by 10 counts through curveAdjust. On the
            ' input tab nothing changes, but the key is still consumed.
            Case Keys.Up
                If TabContr.SelectedIndex > 0 Then
                    curveAdjust(10)
                    NextDraw()
                    Sleep(10)
                End If
                Return True
            Case Keys.Down
                If TabContr.SelectedIndex > 0 Then
                    curveAdjust(-10)
                    NextDraw()
                    Sleep(10)
                End If
                Return True
            Case Keys.Left
                If TabContr.SelectedIndex > 0 Then
                    If OutCtar(OutChannel).Tracker > 0 Then
                        ' On long curves, stepping left from an odd inner point skips the
                        ' interpolated point before it. From 14 the tracker goes to 13, then 11,
                        ' ..., 1, then 0, the same points a mouse click can select.
                        If OutCtar(OutChannel).Corar.Length > 7 And OutCtar(OutChannel).Tracker > 1 And OutCtar(OutChannel).Tracker < OutCtar(OutChannel).Corar.Length - 1 Then
                            OutCtar(OutChannel).Tracker -= 2
                        Else
                            OutCtar(OutChannel).Tracker -= 1
                        End If
                        ShowOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
                    End If
                Else
                    If InCtar.Tracker > 1 Then
                        InCtar.Tracker -= 1
                    End If
                End If
                NextDraw()
                Return True
            Case Keys.Right
                If TabContr.SelectedIndex > 0 Then
                    If OutCtar(OutChannel).Tracker < OutCtar(OutChannel).Corar.Length - 1 Then
                        ' The mirror of the Left rule: 0 goes to 1, then 3, ..., 13, then 14.
                        If OutCtar(OutChannel).Corar.Length > 7 And OutCtar(OutChannel).Tracker > 0 And OutCtar(OutChannel).Tracker < OutCtar(OutChannel).Corar.Length - 2 Then
                            OutCtar(OutChannel).Tracker += 2
                        Else
                            OutCtar(OutChannel).Tracker += 1
                        End If
                        ShowOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
                    End If
                Else
                    ' Input selection stays between 1 and Length-2 (7), so the fixed ends 0 and 8
                    ' are never selected.
                    If InCtar.Tracker < InCtar.Corar.Length - 2 Then
                        InCtar.Tracker += 1
                    End If
                End If
                NextDraw()
                Return True
            Case Keys.F1
                Dim ps As New Process

                Try
                    ps.StartInfo.FileName = "SCB manual.pdf"
                    OpenDocument(ps)
                Catch ex As Exception
                    MsgBox("Manual not found")
                End Try
                Return True
            ' Other keys reach the end without a Return, so the function yields False, the Boolean
            ' default, and the base ProcessCmdKey is never called.
            Case Else
                'handel other cases
        End Select
    End Function

   
    Private Sub B_settingsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_settings.Click
        ' Opened modally with this form as owner.
        Settings.ShowDialog(Me)
    End Sub

    Private Sub B_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Save.Click
        SaveAll()
        ' Reselects the current output point on the device after the save exchange.
        ShowOutputPoint(OutChannel, OutCtar(OutChannel).Tracker)
    End Sub

    Private Sub B_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_help.Click
        Dim ps As New Process
        Try
            ps.StartInfo.FileName = "561144162.HAN (15-01-10).pdf"
            OpenDocument(ps)
        Catch ex As Exception
            MsgBox("Manual not found")
        End Try
    End Sub

    ' Mono off Windows hands no document to a viewer: xdg-open gets it, and is not waited for;
    ' a missing document fails as Process.Start does.
    Private Shared Sub OpenDocument(ByVal ps As Process)
        ' Quoting keeps a file name with spaces as one xdg-open argument. UseShellExecute must be
        ' False to run xdg-open directly.
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then
            If Not IO.File.Exists(ps.StartInfo.FileName) Then Throw New System.ComponentModel.Win32Exception(2)
            ps.StartInfo.Arguments = """" & ps.StartInfo.FileName & """"
            ps.StartInfo.FileName = "xdg-open"
            ps.StartInfo.UseShellExecute = False
        End If
        ps.Start()
    End Sub

    Private Sub SaveAll()
        Dim count As Integer
        Dim buffer As String

        Me.Cursor = Cursors.WaitCursor
        ' The input curve must not decrease from left to right; otherwise it is not sent, but the
        ' store request and handshake below still run.
        If (InCtar.Corar(1) < InCtar.Corar(0)) _
            Or (InCtar.Corar(2) < InCtar.Corar(1)) _
            Or (InCtar.Corar(3) < InCtar.Corar(2)) _
            Or (InCtar.Corar(4) < InCtar.Corar(3)) _
            Or (InCtar.Corar(5) < InCtar.Corar(4)) _
            Or (InCtar.Corar(6) < InCtar.Corar(5)) _
            Or (InCtar.Corar(7) < InCtar.Corar(6)) _
            Or (InCtar.Corar(8) < InCtar.Corar(7)) Then
            MsgBox("There is a error in the input curve, this curve will not be saved")
        Else
            WriteInputCurve()
        End If

        devComm.DiscardInBuffer()
        ' After "%", the loop repeats the connect handshake until the device answers "!$". That
        ' allows up to 100 tries of about 200 ms, roughly 20 seconds, before reporting failure;
        ' count starts at 0.
        devComm.Write("%")

        While count < 100
            devComm.Write("&")
            Sleep(100)
            devComm.Write("#")
            Sleep(100)
            buffer = devComm.ReadExisting()
            If (buffer = "!" & "$") Then
                MsgBox("Save successful", MsgBoxStyle.Information, "Save")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            count = count + 1
        End While
        MsgBox("Save failed", MsgBoxStyle.Exclamation, "Save")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub B_saveReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_saveReport.Click
        GenerateReport()
    End Sub

    ''' <summary>
    ''' Writes a plain-text summary to a file chosen in a dialog, defaulting to today's date in
    ''' dd-MM-yyyy. An existing file is overwritten. Nothing is written if the dialog is not
    ''' confirmed.
    ''' </summary>
    Private Sub GenerateReport()
        SaveFileDialog1.DefaultExt = ".txt"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = "SCB report " & Today.ToString("dd-MM-yyyy") & ".txt"
        SaveFileDialog1.Filter = "(*.txt)|*.txt"
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            Dim filewriter As IO.StreamWriter = New System.IO.StreamWriter(SaveFileDialog1.FileName)

            filewriter.WriteLine("SCB calibration report")
            filewriter.WriteLine("=============================================")
            filewriter.Write("Technician         :   ")
            filewriter.WriteLine(ReportInfo.Technichian)
            filewriter.Write("Company            :   ")
            filewriter.WriteLine(ReportInfo.Company)
            filewriter.Write("Ship Yard          :   ")
            filewriter.WriteLine(ReportInfo.ShipYard)
            filewriter.Write("Construction no.   :   ")
            filewriter.WriteLine(ReportInfo.ConctructionNo)
            filewriter.Write("Date               :   ")
            filewriter.WriteLine(ReportInfo.FilDate)
            filewriter.WriteLine("=============================================")
            filewriter.Write("Rudder system type :   ")
            ' These three lines print the string fields of ReportInfo, not the Integer fields of
            ' the same names that ReadSystemInfo fills.
            filewriter.WriteLine(ReportInfo.indicatorScale)
            filewriter.Write("Input type         :   ")
            filewriter.WriteLine(ReportInfo.InputType)
            filewriter.Write("Output type        :   ")
            filewriter.WriteLine(ReportInfo.OutputType)
            filewriter.WriteLine("=============================================")

            filewriter.WriteLine("Input")
            ' The input is always listed as enabled; only its calibrated flag varies.
            filewriter.WriteLine("- Enabled")
            If InCtar.Calibrated Then
                filewriter.WriteLine("- Calibrated")
            End If
            filewriter.WriteLine()
            For i As Integer = 0 To 9
                ' Channels 0 to 9 are printed as outputs 1 to 10.
                filewriter.WriteLine(OutCtar(i).Name & " (Output " & i + 1 & ")")
                If OutCtar(i).Enabled Then
                    filewriter.WriteLine("- Enabled")
                Else
                    filewriter.WriteLine("- Disabled")
                End If
                If OutCtar(i).Calibrated Then
                    filewriter.WriteLine("- Calibrated")
                End If
                filewriter.WriteLine()
            Next
            filewriter.WriteLine("=============================================")
            filewriter.Close()
            filewriter.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Reloads system info and output curves without calling AdjustIndicatorScale; ReadOutputCurve
    ''' sizes each array from the count the device sends.
    ''' </summary>
    Private Sub R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        ReadSystemInfo()
        ReadOutputCurves()
        Me.Cursor = Cursors.Default
        NextDraw()
    End Sub

    ''' <summary>
    ''' A value type: OutCtar(i).x and InCtar.x change the stored entry in place, while a copy, such
    ''' as DrawGraph's ByVal parameter, shares only the arrays.
    ''' </summary>
    Public Structure ControleStruct
        ''' <summary>
        ''' Point values in 0..65535; on the graph, 4369 reads as 0% and 61166 as 100%.
        ''' </summary>
        Public Corar() As Integer        'Tabel voor pot waarden 
        ''' <summary>
        ''' Angle of each point in degrees, used only by the input curve for placement, labels and
        ''' click tests.
        ''' </summary>
        Public Plaar() As Integer            'Tabel voor Cix velden 
        ''' <summary>
        ''' 1 marks a point set by the user, drawn lime green; resets put 0 back.
        ''' </summary>
        Public Callar() As Integer          'Tabel voor pot calibrations status
        ''' <summary>
        ''' Index of the selected point: 1 to 7 for the input, 0 to Length-1 for outputs.
        ''' </summary>
        Public Tracker As Integer  'Tabel voor opslagen gegevens select punt 0 = LL 1 = L 2=C 3 = R 4 = RR  
        Public Name As String
        Public Enabled As Boolean
        Public Calibrated As Boolean
        Public type As Integer
    End Structure

    ''' <summary>
    ''' Strings sent to and read from the device as padded fields and printed by GenerateReport.
    ''' </summary>
    Public Structure ReportStruct
        Public Technichian As String
        Public Company As String
        Public ShipYard As String
        Public ConctructionNo As String
        Public FilDate As String
        Public InputType As String
        Public OutputType As String
        Public indicatorScale As String

    End Structure

End Class
