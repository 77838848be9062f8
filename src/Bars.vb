Imports System.Math
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class Bars
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' 0 selects front-bar mode and any other value selects rear-bar mode. Button1 toggles it, and
	''' the next Calculate uses the new mode.
	''' </summary>
	Dim frontorrear As Double
#Region "Upgrade Support "
    ''' <summary>
    ''' The shared default instance, reachable through DefInstance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Bars
    ''' <summary>
    ''' Set only while DefInstance builds a form, so the constructor stores that form as the
    ''' default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Entry point. The form created here becomes the default instance, because the entry point is
    ''' declared on Bars.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.Run(New Bars())
    End Sub
    Public Sub New()
        MyBase.New()
        ' Only the first qualifying instance becomes the default, and later forms never replace
        ' it.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint is Nothing when the assembly has no entry point. The empty Catch lets
                ' construction continue in that case.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Creates a new form whenever none exists or the stored one has been disposed, so callers
    ''' always get a live form.
    ''' </summary>
    Public Shared Property DefInstance() As Bars
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Bars()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Bars)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    
    ''' <summary>
    ''' Fills the charts with a fixed sample shape before any calculation, so the series layout is
    ''' visible on start-up.
    ''' </summary>
    Private Sub Bars_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'This proc. contains info on how the X-axis corresponds to the Original, Final, and Trajectory graph.

        Dim DArray2(,) As Object
        Dim DArray1(8, 6) As Object
        ReDim DArray2(8, 6)

        ' Names sit on even columns because each XY series takes an x column and a y column.
        DArray2(0, 0) = "Original"
        DArray2(0, 2) = "Final"
        DArray2(0, 4) = "Trajectory"
        ' These rows follow the same H, G, E, K, H, K, J, T point order that Calculate later
        ' writes into FourbarMotion.
        DArray2(1, 0) = 0
        DArray2(1, 1) = 0
        DArray2(2, 0) = 5
        DArray2(2, 1) = 0
        DArray2(3, 0) = 5.56
        DArray2(3, 1) = 0.83
        DArray2(4, 0) = 1.58
        DArray2(4, 1) = 1.23
        DArray2(5, 0) = 0
        DArray2(5, 1) = 0
        DArray2(6, 0) = 1.58
        DArray2(6, 1) = 1.23
        DArray2(7, 0) = -1.41
        DArray2(7, 1) = 1.53
        DArray2(8, 0) = -2.19
        DArray2(8, 1) = 0.9
        With Chart1
            .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
            .RowCount = 2
            .ColumnCount = 8
            .ChartData = VB6.CopyArray(DArray2)
            .Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeTopLeft
        End With
        'I realize that this would have been far easier if I had just made a graph for the data.

        With Chart2
            .chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine
            .RowCount = 2
            ' DArray1 holds no values, so the torque chart starts empty.
            .ChartData = VB6.CopyArray(DArray1)
            .Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeTopLeft
        End With

    End Sub
	
	''' <summary>
	''' Reads all inputs, sweeps the linkage twice (first to find the peak, then to resample up to
	''' it), and fills both charts. Each input box must hold a number, because the String-to-Double
	''' conversions throw otherwise. It runs on the UI thread, so the form does not respond until it
	''' finishes.
	''' </summary>
	Private Sub Calculate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Calculate.Click
        MsgBox("Calculating may take a moment.  Lowering the number of steps can increase speed, but will decrease the accuracy of the resulting graphs.  Press OK to continue", MsgBoxStyle.Exclamation)
        'Theres an infinite (or at least equal to how ever many data points you choose to take) number of possible
        'solutions in a 4-bar linkage's motion.  That is, with the lengths of all the bars fixed, there is '1' degree
        'of freedom.  Specifying any 1 of the bar's angles to the robot base specifies the whole system's motion.  However,
        'all the analysis here is done based on the angle between the drive bar and the robot base.  In the case of the
        '4-bar linkage which is a bar suspended from the front wheels of a robot, the wheels will drive down at an angle.
        'Therefore, this program is designed to allow the user to specify this angle at which the drive wheels go down.
        'The program then uses the law of cosines and various other tidbits of trig to arrive at the robot's motion.

        Dim StartAngle, endangle, FinalAngle As Double
        ' Holds the final angle in degrees for display, not a torque.
        Dim finalDegrees As Short
        Dim PreviousAngle, ge, Geg, theta3 As Double
        ' pastPeak stays 0 while the height is still rising and is set to 1 at the first step that
        ' does not rise.
        Dim pastPeak As Short = 0
        'this section calculates all the angles and distances using the law of cosines and other stuff.

        'calculates the torque necessary at the start angle.  The part at the and converts from degrees yo radians.
        StartAngle = inA.Text
        ' Keeps the degree value for the start label after StartAngle is converted.
        Dim OriginalStartAngle As Double = StartAngle
        Dim weight As Double
        Dim Gangle, kneeangle, angle4, Heg, intervals, lengthE, BaseLength, lengthF, lengthH, lengthG As Double
        ' E is the horizontal distance between the pins.
        lengthH = inH.Text
        lengthE = inE.Text
        lengthF = inF.Text
        lengthG = inG.Text
        Dim heightvar As Double
        Dim i As Object
        Dim diagonal As Double
        Dim MaxVal As Short
        Dim lengthJ As Double = inJ.Text
        Dim lengthK As Double = inK.Text
        Dim angleL As Double = inL.Text
        weight = inBot.Text
        Dim Angleeg As Double
        Dim hAxis(,), gAxis(,) As Double
        ' The step count is rounded into a Short, so it must lie between 8 and 32767. "400" gives
        ' 400 steps.
        Dim inter As Short = CDbl(iterations.Text)
        Dim eAxis(,) As Double
        Dim PI As Double
        Dim FourbarMotion(,) As Object
        Dim kAxis(,), jAxis(,) As Double
        Dim tAxis(,), aAxis(,) As Double
        Dim heightTorque(,) As Object
        Dim f As Double
        PI = 3.14159265
        ' Degrees to radians: 38 / 360 * 2 * PI, about 0.6632.
        StartAngle = StartAngle / 360 * 2 * PI
        angleL = angleL / 360 * 2 * PI
        ' Angle L is replaced by its supplement. 135 degrees becomes 2.356 rad, and PI minus that
        ' is 0.785 rad.
        angleL = PI - angleL 'Angle from robot call to link
        PreviousAngle = StartAngle
        'this next set of redoms isn't needed once all the little kinks are worked out.
        ReDim heightTorque(inter, 1)
        ReDim FourbarMotion(inter, 6)
        ReDim hAxis(inter, 2)
        ReDim gAxis(inter, 2)
        ReDim kAxis(inter, 2)
        ReDim aAxis(inter, 2)
        ReDim jAxis(inter, 2)
        ReDim tAxis(inter, 2)
        ReDim eAxis(inter, 2)
        heightvar = inHeightVar.Text
        If heightvar > 0 Then
            'special cases where length g is oriented to the sky allow it to move greater angles.
            Angleeg = Atan(heightvar / lengthE) 'angle that eg needs to be in order to be a tangent to the circle of radius f
            BaseLength = (lengthE ^ 2 + heightvar ^ 2) ^ 0.5 'Length eg when it is tangent to the circle of rdius f

        Else
            'all other special cases keep length g horiztal (obviously, since the ends of g have to be able to reach the ground)
            Angleeg = 0
            ' For negative heights BaseLength also stays lengthE, and Angleeg is recomputed inside
            ' each loop from -heightvar.
            BaseLength = lengthE
        End If
        Dim swungTooFar As Double = 0
        'This is the major step.  This section of the code actually chooses an angle between the start and end angles, calculates the 
        'positions of pivot points J, K, G, H, and rear wheel vertically, and stores the data in the arrays.
        'These statements figure out on the interval when to calculate the locations.  based on the fact that they have to stay between
        'the start and end angles.
        endangle = 2 * PI / 3
        'One of the star/end angles can be changed with 2PI/3 being a good angle.  The other is figured out based on the number of iterations
        '(divisions into which the number of degrees (based on the start/end), gets divided into).
        intervals = (endangle - StartAngle) / inter
        ' frontorrear 0 runs the front-bar geometry, and any other value runs the rear-bar branch
        ' below.
        If frontorrear = 0 Then
            'If loop(i) height is > (i-1) height, then the bar is still rising.  Once it stops rising, the highest point
            'has been found and the loop stops calculating.
            For i = 1 To inter
                ' Once swungTooFar is set to 1, the remaining iterations still run but do nothing.
                If swungTooFar = 0 Then
                    If heightvar > 0 Then
                        'these kinds of loops just take all the necessary information and stick it into arrays, so that it can be used later.
                        'In the end, the groups of statements state certain handy (if complex) formulas and then stick
                        'groups of these calculations into arrays to allow the screen to be drawn later.
                        diagonal = Sqrt(lengthH ^ 2 + BaseLength ^ 2 - 2 * lengthH * BaseLength * Cos(StartAngle - Angleeg))
                        ' The diagonal must fit between the bars joined at the far end. It must be
                        ' no longer than F+G (here 5) and no shorter than G-F (here 3), or the
                        ' Acos arguments below fall outside -1..1 and Math.Acos returns NaN.
                        If lengthF + lengthG < diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " F+G too short", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        If lengthG - lengthF > diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " G-F too Long", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        ' In the triangle of diagonal, F and G, angle4 lies between the diagonal
                        ' and F and theta3 between the diagonal and G. Kneeangle lies between the
                        ' diagonal and the base line, opposite bar H.
                        angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                        kneeangle = Acos((diagonal ^ 2 + BaseLength ^ 2 - lengthH ^ 2) / (2 * diagonal * BaseLength))
                        theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                        If angle4 = 100 Then Exit Sub
                        If kneeangle = 100 Then Exit Sub
                        If angle4 = 100 Then Exit Sub
                        If theta3 = 100 Then Exit Sub

                        Geg = PI - StartAngle - kneeangle
                        Heg = PI - theta3 - angle4
                        Gangle = kneeangle + angle4 - Angleeg
                        ge = Geg + theta3
                        f = PI - StartAngle - ge - Angleeg
                        'this array contains the robot location data.
                        hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                        hAxis(i, 1) = 0
                        gAxis(i, 0) = lengthE
                        gAxis(i, 1) = heightvar

                        eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                        eAxis(i, 1) = heightvar + lengthF * Sin(Gangle)
                        kAxis(i, 0) = Cos(StartAngle) * lengthH
                        kAxis(i, 1) = Sin(StartAngle) * lengthH
                        jAxis(i, 0) = kAxis(i, 0) - lengthJ * Cos(f)
                        jAxis(i, 1) = kAxis(i, 1) + lengthJ * Sin(f)
                        'finds last point on the yz plane.
                        tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f)
                        tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f)
                    End If

                    If heightvar = 0 Then
                        'this section is the same, but the length eg stays horizontal, instead of tangent to the circle of radius f.
                        diagonal = Sqrt(lengthH ^ 2 + lengthE ^ 2 - 2 * lengthH * lengthE * Cos(StartAngle))
                        If lengthF + lengthG < diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " F+G too short", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        If lengthG - lengthF > diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " G-F too Long", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                        kneeangle = Acos((diagonal ^ 2 + lengthE ^ 2 - lengthH ^ 2) / (2 * diagonal * lengthE))
                        theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                        If angle4 = 100 Then Exit Sub
                        If kneeangle = 100 Then Exit Sub
                        If angle4 = 100 Then Exit Sub
                        If theta3 = 100 Then Exit Sub

                        Geg = PI - StartAngle - kneeangle
                        Heg = PI - theta3 - angle4
                        Gangle = kneeangle + angle4
                        ge = Geg + theta3
                        f = PI - StartAngle - ge

                        hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                        hAxis(i, 1) = 0
                        gAxis(i, 0) = lengthE
                        gAxis(i, 1) = heightvar

                        eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                        eAxis(i, 1) = heightvar + lengthF * Sin(Gangle)
                        kAxis(i, 0) = Cos(StartAngle) * lengthH
                        kAxis(i, 1) = Sin(StartAngle) * lengthH
                        jAxis(i, 0) = kAxis(i, 0) - lengthJ * Cos(f)
                        jAxis(i, 1) = kAxis(i, 1) + lengthJ * Sin(f)
                        tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f)
                        tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f)
                    End If

                    ' Negative height raises the H pivot instead. Its y becomes -heightvar, G's
                    ' pivot stays on y = 0, and K is lifted by the same amount.
                    If heightvar < 0 Then
                        Angleeg = Atan(-heightvar / lengthE)
                        diagonal = Sqrt(lengthH ^ 2 + BaseLength ^ 2 - 2 * lengthH * BaseLength * Cos(StartAngle + Angleeg))
                        If lengthF + lengthG < diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " F+G too short", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        If lengthG - lengthF > diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " G-F too Long", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                        kneeangle = Acos((diagonal ^ 2 + BaseLength ^ 2 - lengthH ^ 2) / (2 * diagonal * BaseLength))
                        theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                        If angle4 = 100 Then Exit Sub
                        If kneeangle = 100 Then Exit Sub
                        If angle4 = 100 Then Exit Sub
                        If theta3 = 100 Then Exit Sub

                        Geg = PI - StartAngle - kneeangle
                        Heg = PI - theta3 - angle4
                        Gangle = kneeangle + angle4 + Angleeg
                        ge = Geg + theta3
                        f = PI - StartAngle - ge + Angleeg

                        'this array contains the robot location data.
                        hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                        hAxis(i, 1) = 0 - heightvar
                        gAxis(i, 0) = lengthE
                        gAxis(i, 1) = 0

                        eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                        eAxis(i, 1) = heightvar + lengthF * Sin(Gangle) - heightvar
                        kAxis(i, 0) = Cos(StartAngle) * lengthH
                        kAxis(i, 1) = Sin(StartAngle) * lengthH - heightvar
                        jAxis(i, 0) = kAxis(i, 0) - lengthJ * Cos(f)
                        jAxis(i, 1) = kAxis(i, 1) + lengthJ * Sin(f)

                        'finds last point on the yz plane.
                        tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f)
                        tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f)
                    End If
                    'From the first step on, and as long as the bar keeps rising, the highest point, its angle, and the torque are recorded.
                    If pastPeak < 1 Then
                        If i = 1 OrElse tAxis(i, 1) > tAxis(i - 1, 1) Then
                            FinalAngle = StartAngle
                            MaxVal = i
                            heightTorque(i, 0) = tAxis(i, 1)
                            ' Torque equals the height change per radian times the Weight box. For
                            ' example, a rise of 0.01 over a 0.003578 rad step with Weight 30
                            ' gives 0.01 * 30 / 0.003578, about 83.8.
                            heightTorque(i, 1) = (tAxis(i, 1) - tAxis(i - 1, 1)) * weight / (StartAngle - PreviousAngle)
                        Else
                            pastPeak = 1
                        End If
                    End If
                    'once the bar swings too far, nothing more is calculated in this loop.
                    If Heg > 2.9 Then swungTooFar = 1
                    PreviousAngle = StartAngle
                    StartAngle = StartAngle + intervals
                End If
            Next i
            pastPeak = 0
            'this section basically resets some of the original data, updates the distance between angle locations, and then
            'runs the main loop calculations again, to find the second set of information for the final angle.
            StartAngle = CDbl(inA.Text)
            StartAngle = StartAngle / 360 * 2 * PI
            intervals = (StartAngle - FinalAngle) / inter
            lengthH = CDbl(inH.Text)
            lengthE = CDbl(inE.Text)
            lengthF = CDbl(inF.Text)
            lengthG = CDbl(inG.Text)
            lengthJ = CDbl(inJ.Text)
            lengthK = CDbl(inK.Text)
            angleL = CDbl(inL.Text)
            weight = CDbl(inBot.Text)
            angleL = angleL / 360 * 2 * PI
            angleL = PI - angleL
            ' From here on MaxVal is always inter, so the Final series and both chart column
            ' counts use the last sample of this pass.
            MaxVal = inter
            For i = 1 To MaxVal
                If heightvar > 0 Then
                    'given angle knowns and triangle came up with other angles and lengths.
                    diagonal = Sqrt(lengthH ^ 2 + BaseLength ^ 2 - 2 * lengthH * BaseLength * Cos(StartAngle - Angleeg))
                    angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                    kneeangle = Acos((diagonal ^ 2 + BaseLength ^ 2 - lengthH ^ 2) / (2 * diagonal * BaseLength))
                    theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                    Geg = PI - StartAngle - kneeangle
                    Heg = PI - theta3 - angle4
                    Gangle = kneeangle + angle4 - Angleeg
                    ge = Geg + theta3
                    f = PI - StartAngle - ge - Angleeg
                    hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                    hAxis(i, 1) = 0
                    gAxis(i, 0) = lengthE
                    gAxis(i, 1) = heightvar
                    eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                    eAxis(i, 1) = heightvar + lengthF * Sin(Gangle)
                    kAxis(i, 0) = Cos(StartAngle) * lengthH
                    kAxis(i, 1) = Sin(StartAngle) * lengthH
                    jAxis(i, 0) = kAxis(i, 0) - lengthJ * Cos(f)
                    jAxis(i, 1) = kAxis(i, 1) + lengthJ * Sin(f)
                    tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f)
                    tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f)
                End If

                If heightvar = 0 Then
                    'given angle knowns and triangle came up with other angles and lengths.
                    diagonal = Sqrt(lengthH ^ 2 + lengthE ^ 2 - 2 * lengthH * lengthE * Cos(StartAngle))
                    angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                    kneeangle = Acos((diagonal ^ 2 + lengthE ^ 2 - lengthH ^ 2) / (2 * diagonal * lengthE))
                    theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                    Geg = PI - StartAngle - kneeangle
                    Heg = PI - theta3 - angle4
                    Gangle = kneeangle + angle4
                    ge = Geg + theta3
                    f = PI - StartAngle - ge
                    hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                    hAxis(i, 1) = 0
                    gAxis(i, 0) = lengthE
                    gAxis(i, 1) = heightvar

                    eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                    eAxis(i, 1) = heightvar + lengthF * Sin(Gangle)
                    kAxis(i, 0) = Cos(StartAngle) * lengthH
                    kAxis(i, 1) = Sin(StartAngle) * lengthH
                    jAxis(i, 0) = kAxis(i, 0) - lengthJ * Cos(f)
                    jAxis(i, 1) = kAxis(i, 1) + lengthJ * Sin(f)
                    tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f)
                    tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f)
                End If

                If heightvar < 0 Then
                    Angleeg = Atan(-heightvar / lengthE)
                    'given angle knowns and triangle came up with other angles and lengths.
                    diagonal = Sqrt(lengthH ^ 2 + BaseLength ^ 2 - 2 * lengthH * BaseLength * Cos(StartAngle + Angleeg))
                    angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                    kneeangle = Acos((diagonal ^ 2 + BaseLength ^ 2 - lengthH ^ 2) / (2 * diagonal * BaseLength))
                    theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                    Geg = PI - StartAngle - kneeangle
                    Heg = PI - theta3 - angle4
                    Gangle = kneeangle + angle4 + Angleeg
                    ge = Geg + theta3
                    f = PI - StartAngle - ge + Angleeg
                    hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                    hAxis(i, 1) = 0 - heightvar
                    gAxis(i, 0) = lengthE
                    gAxis(i, 1) = 0
                    eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                    eAxis(i, 1) = heightvar + lengthF * Sin(Gangle) - heightvar
                    kAxis(i, 0) = Cos(StartAngle) * lengthH
                    kAxis(i, 1) = Sin(StartAngle) * lengthH - heightvar
                    jAxis(i, 0) = kAxis(i, 0) - lengthJ * Cos(f)
                    jAxis(i, 1) = kAxis(i, 1) + lengthJ * Sin(f)
                    tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f)
                    tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f)
                End If

                PreviousAngle = StartAngle
                StartAngle = StartAngle - intervals
                heightTorque(i, 0) = tAxis(i, 1)
                heightTorque(i, 1) = (tAxis(i, 1) - tAxis(i - 1, 1)) * weight / (StartAngle - PreviousAngle)
            Next i
        Else
            ' you can optionally ignore this cramped looking if/else sequence as they are essentially the same, just with a different value of
            ' gamma, which now changes depending on whether you are looking at height of back or height of pivot G.
            endangle = 0
            intervals = (StartAngle - endangle) / inter
            For i = 1 To inter
                If swungTooFar = 0 Then
                    If heightvar > 0 Then
                        ' Angleeg has the opposite sign from the front branch, because here the H
                        ' pivot is the raised one (hAxis y = heightvar) and gAxis sits at y = 0.
                        diagonal = Sqrt(lengthH ^ 2 + BaseLength ^ 2 - 2 * lengthH * BaseLength * Cos(StartAngle + Angleeg))
                        If lengthF + lengthG < diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " F+G too short", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        If lengthG - lengthF > diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " G-F too Long", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                        kneeangle = Acos((diagonal ^ 2 + BaseLength ^ 2 - lengthH ^ 2) / (2 * diagonal * BaseLength))
                        theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                        If angle4 = 100 Then Exit Sub
                        If kneeangle = 100 Then Exit Sub
                        If angle4 = 100 Then Exit Sub
                        If theta3 = 100 Then Exit Sub

                        Geg = PI - StartAngle - kneeangle
                        Heg = PI - theta3 - angle4
                        Gangle = kneeangle + angle4 + Angleeg
                        ge = Geg + theta3
                        f = PI - StartAngle - ge + Angleeg

                        hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                        hAxis(i, 1) = heightvar
                        gAxis(i, 0) = lengthE
                        gAxis(i, 1) = 0
                        eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                        eAxis(i, 1) = lengthF * Sin(Gangle)
                        kAxis(i, 0) = Cos(StartAngle) * lengthH
                        kAxis(i, 1) = hAxis(i, 1) + Sin(StartAngle) * lengthH
                        ' In rear mode the J point is offset by J+G in the direction opposite f,
                        ' and the tip is turned a further PI/2.
                        jAxis(i, 0) = kAxis(i, 0) - (lengthJ + lengthG) * Cos(f + PI)
                        jAxis(i, 1) = kAxis(i, 1) + (lengthJ + lengthG) * Sin(f + PI)

                        'finds last point on the yz plane.
                        tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f + PI / 2)
                        tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f + PI / 2)
                    End If
                    If heightvar = 0 Then
                        diagonal = Sqrt(lengthH ^ 2 + lengthE ^ 2 - 2 * lengthH * lengthE * Cos(StartAngle))
                        If lengthF + lengthG < diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " F+G too short", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        If lengthG - lengthF > diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " G-F too Long", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                        kneeangle = Acos((diagonal ^ 2 + lengthE ^ 2 - lengthH ^ 2) / (2 * diagonal * lengthE))
                        theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                        If angle4 = 100 Then Exit Sub
                        If kneeangle = 100 Then Exit Sub
                        If angle4 = 100 Then Exit Sub
                        If theta3 = 100 Then Exit Sub

                        Geg = PI - StartAngle - kneeangle
                        Heg = PI - theta3 - angle4
                        Gangle = kneeangle + angle4
                        ge = Geg + theta3
                        f = PI - StartAngle - ge 'this is correct
                        hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                        hAxis(i, 1) = heightvar
                        gAxis(i, 0) = lengthE
                        gAxis(i, 1) = 0

                        eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                        eAxis(i, 1) = lengthF * Sin(Gangle)
                        kAxis(i, 0) = Cos(StartAngle) * lengthH
                        kAxis(i, 1) = hAxis(i, 1) + Sin(StartAngle) * lengthH
                        jAxis(i, 0) = kAxis(i, 0) - (lengthJ + lengthG) * Cos(f + PI)
                        jAxis(i, 1) = kAxis(i, 1) + (lengthJ + lengthG) * Sin(f + PI)
                        tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f + PI / 2)
                        tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f + PI / 2)
                    End If

                    If heightvar < 0 Then
                        Angleeg = Atan(-heightvar / lengthE)
                        diagonal = Sqrt(lengthH ^ 2 + BaseLength ^ 2 - 2 * lengthH * BaseLength * Cos(StartAngle - Angleeg))
                        If lengthF + lengthG < diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " F+G too short", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        If lengthG - lengthF > diagonal Then
                            MsgBox("Invalid Bar Position, please adjust bar lengths and/or angle A, ->" & " G-F too Long", MsgBoxStyle.Exclamation)
                            Exit Sub
                        End If
                        angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                        kneeangle = Acos((diagonal ^ 2 + BaseLength ^ 2 - lengthH ^ 2) / (2 * diagonal * BaseLength))
                        theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                        If angle4 = 100 Then Exit Sub
                        If kneeangle = 100 Then Exit Sub
                        If angle4 = 100 Then Exit Sub
                        If theta3 = 100 Then Exit Sub

                        Geg = PI - StartAngle - kneeangle
                        Heg = PI - theta3 - angle4
                        Gangle = kneeangle + angle4 - Angleeg
                        ge = Geg + theta3
                        f = PI - StartAngle - ge - Angleeg

                        hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                        hAxis(i, 1) = 0
                        gAxis(i, 0) = lengthE
                        gAxis(i, 1) = 0 - heightvar

                        eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                        eAxis(i, 1) = lengthF * Sin(Gangle) - heightvar
                        kAxis(i, 0) = Cos(StartAngle) * lengthH
                        kAxis(i, 1) = hAxis(i, 1) + Sin(StartAngle) * lengthH
                        jAxis(i, 0) = kAxis(i, 0) - (lengthJ + lengthG) * Cos(f + PI)
                        jAxis(i, 1) = kAxis(i, 1) + (lengthJ + lengthG) * Sin(f + PI)
                        tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f + PI / 2)
                        tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f + PI / 2)
                    End If
                    If pastPeak < 1 Then
                        If i = 1 OrElse tAxis(i, 1) > tAxis(i - 1, 1) Then
                            FinalAngle = StartAngle
                            MaxVal = i
                            heightTorque(i, 0) = tAxis(i, 1)
                            heightTorque(i, 1) = (tAxis(i, 1) - tAxis(i - 1, 1)) * weight / (StartAngle - PreviousAngle)
                        Else
                            pastPeak = 1
                        End If
                    End If
                    If Heg > 2.9 Then swungTooFar = 1
                    PreviousAngle = StartAngle
                    StartAngle = StartAngle - intervals
                End If
            Next i
            pastPeak = 0
            StartAngle = CDbl(inA.Text)
            StartAngle = StartAngle / 360 * 2 * PI
            intervals = (StartAngle - FinalAngle) / inter
            lengthH = CDbl(inH.Text)
            lengthE = CDbl(inE.Text)
            lengthF = CDbl(inF.Text)
            lengthG = CDbl(inG.Text)
            lengthJ = CDbl(inJ.Text)
            lengthK = CDbl(inK.Text)
            angleL = CDbl(inL.Text)
            weight = CDbl(inBot.Text)
            angleL = angleL / 360 * 2 * PI
            angleL = PI - angleL
            MaxVal = inter
            For i = 1 To MaxVal
                If heightvar > 0 Then
                    'given angle knowns and triangle came up with other angles and lengths.
                    diagonal = Sqrt(lengthH ^ 2 + BaseLength ^ 2 - 2 * lengthH * BaseLength * Cos(StartAngle + Angleeg))
                    angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                    kneeangle = Acos((diagonal ^ 2 + BaseLength ^ 2 - lengthH ^ 2) / (2 * diagonal * BaseLength))
                    theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                    Geg = PI - StartAngle - kneeangle
                    Heg = PI - theta3 - angle4
                    Gangle = kneeangle + angle4 + Angleeg
                    ge = Geg + theta3
                    f = PI - StartAngle - ge + Angleeg
                    hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                    hAxis(i, 1) = heightvar
                    gAxis(i, 0) = lengthE
                    gAxis(i, 1) = 0
                    eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                    eAxis(i, 1) = lengthF * Sin(Gangle)
                    kAxis(i, 0) = Cos(StartAngle) * lengthH
                    kAxis(i, 1) = hAxis(i, 1) + Sin(StartAngle) * lengthH
                    jAxis(i, 0) = kAxis(i, 0) - (lengthJ + lengthG) * Cos(f + PI)
                    jAxis(i, 1) = kAxis(i, 1) + (lengthJ + lengthG) * Sin(f + PI)
                    tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f + PI / 2)
                    tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f + PI / 2)
                End If
                If heightvar = 0 Then
                    'given angle knowns and triangle came up with other angles and lengths.
                    diagonal = Sqrt(lengthH ^ 2 + lengthE ^ 2 - 2 * lengthH * BaseLength * Cos(StartAngle))
                    angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                    kneeangle = Acos((diagonal ^ 2 + lengthE ^ 2 - lengthH ^ 2) / (2 * diagonal * lengthE))
                    theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                    Geg = PI - StartAngle - kneeangle
                    Heg = PI - theta3 - angle4
                    Gangle = kneeangle + angle4
                    ge = Geg + theta3
                    f = PI - StartAngle - ge
                    hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                    hAxis(i, 1) = heightvar
                    gAxis(i, 0) = lengthE
                    gAxis(i, 1) = 0

                    eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                    eAxis(i, 1) = lengthF * Sin(Gangle)
                    kAxis(i, 0) = Cos(StartAngle) * lengthH
                    kAxis(i, 1) = hAxis(i, 1) + Sin(StartAngle) * lengthH
                    jAxis(i, 0) = kAxis(i, 0) - (lengthJ + lengthG) * Cos(f + PI)
                    jAxis(i, 1) = kAxis(i, 1) + (lengthJ + lengthG) * Sin(f + PI)
                    tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f + PI / 2)
                    tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f + PI / 2)
                End If

                If heightvar < 0 Then
                    Angleeg = Atan(-heightvar / lengthE)
                    'given angle knowns and triangle came up with other angles and lengths.
                    diagonal = Sqrt(lengthH ^ 2 + BaseLength ^ 2 - 2 * lengthH * BaseLength * Cos(StartAngle - Angleeg))
                    angle4 = Acos((diagonal ^ 2 + lengthF ^ 2 - lengthG ^ 2) / (2 * diagonal * lengthF))
                    kneeangle = Acos((diagonal ^ 2 + BaseLength ^ 2 - lengthH ^ 2) / (2 * diagonal * BaseLength))
                    theta3 = Acos((diagonal ^ 2 + lengthG ^ 2 - lengthF ^ 2) / (2 * diagonal * lengthG))
                    Geg = PI - StartAngle - kneeangle
                    Heg = PI - theta3 - angle4
                    Gangle = kneeangle + angle4 - Angleeg
                    ge = Geg + theta3
                    f = PI - StartAngle - ge - Angleeg

                    hAxis(i, 0) = 0 'eh length 0 when laid against the axes.
                    hAxis(i, 1) = 0
                    gAxis(i, 0) = lengthE
                    gAxis(i, 1) = 0 - heightvar

                    eAxis(i, 0) = gAxis(i, 0) - lengthF * Cos(Gangle)
                    eAxis(i, 1) = lengthF * Sin(Gangle) - heightvar
                    kAxis(i, 0) = Cos(StartAngle) * lengthH
                    kAxis(i, 1) = hAxis(i, 1) + Sin(StartAngle) * lengthH
                    jAxis(i, 0) = kAxis(i, 0) - (lengthJ + lengthG) * Cos(f + PI)
                    jAxis(i, 1) = kAxis(i, 1) + (lengthJ + lengthG) * Sin(f + PI)
                    tAxis(i, 0) = jAxis(i, 0) - lengthK * Cos(angleL - f + PI / 2)
                    tAxis(i, 1) = jAxis(i, 1) - lengthK * Sin(angleL - f + PI / 2)
                End If
                PreviousAngle = StartAngle
                StartAngle = StartAngle - intervals
                heightTorque(i, 0) = tAxis(i, 1)
                ' In rear mode the angle step is negative. The sign is flipped so that rising
                ' height still plots as positive torque.
                heightTorque(i, 1) = -((tAxis(i, 1) - tAxis(i - 1, 1)) * weight) / (StartAngle - PreviousAngle)
            Next i
        End If

        'Sorts the point arrays into the FourbarMotion array so that the original position, the final position, and the
        'trajectory of the last point can be displayed on one chart.
        FourbarMotion(1, 0) = hAxis(1, 0)
        FourbarMotion(1, 1) = hAxis(1, 1)
        FourbarMotion(2, 0) = gAxis(1, 0)
        FourbarMotion(2, 1) = gAxis(1, 1)
        FourbarMotion(3, 0) = eAxis(1, 0)
        FourbarMotion(3, 1) = eAxis(1, 1)
        FourbarMotion(4, 0) = kAxis(1, 0)
        FourbarMotion(4, 1) = kAxis(1, 1)
        FourbarMotion(5, 0) = hAxis(1, 0)
        FourbarMotion(5, 1) = hAxis(1, 1)
        FourbarMotion(6, 0) = kAxis(1, 0)
        FourbarMotion(6, 1) = kAxis(1, 1)
        FourbarMotion(7, 0) = jAxis(1, 0)
        FourbarMotion(7, 1) = jAxis(1, 1)
        FourbarMotion(8, 0) = tAxis(1, 0)
        FourbarMotion(8, 1) = tAxis(1, 1)
        FourbarMotion(1, 2) = hAxis(MaxVal, 0)
        FourbarMotion(1, 3) = hAxis(MaxVal, 1)
        FourbarMotion(2, 2) = gAxis(MaxVal, 0)
        FourbarMotion(2, 3) = gAxis(MaxVal, 1)
        FourbarMotion(3, 2) = eAxis(MaxVal, 0)
        FourbarMotion(3, 3) = eAxis(MaxVal, 1)
        FourbarMotion(4, 2) = kAxis(MaxVal, 0)
        FourbarMotion(4, 3) = kAxis(MaxVal, 1)
        FourbarMotion(5, 2) = hAxis(MaxVal, 0)
        FourbarMotion(5, 3) = hAxis(MaxVal, 1)
        FourbarMotion(6, 2) = kAxis(MaxVal, 0)
        FourbarMotion(6, 3) = kAxis(MaxVal, 1)
        FourbarMotion(7, 2) = jAxis(MaxVal, 0)
        FourbarMotion(7, 3) = jAxis(MaxVal, 1)
        FourbarMotion(8, 2) = tAxis(MaxVal, 0)
        FourbarMotion(8, 3) = tAxis(MaxVal, 1)
        For i = 1 To MaxVal
            FourbarMotion(i, 4) = tAxis(i, 0)
            FourbarMotion(i, 5) = tAxis(i, 1)
        Next i

        ' The start label shows angle A exactly as typed, in degrees.
        lblmin.Text = CStr(OriginalStartAngle)

        ' The final angle in whole degrees. CShort rounds to nearest, so 1.5 rad, which is 85.94
        ' degrees, shows as 86.
        finalDegrees = CShort(FinalAngle / (2 * PI) * 360)
        'I just need to figure out how to convert angle to degrees.
        lblmax.Text = CStr(finalDegrees)

        'using torque as the second y-coordinate is problematic.  Height had to be on a different scale than torque so
        'the screen showed the whole movement.
        heightTorque(0, 0) = "Height"
        heightTorque(0, 1) = "Torque"
        ' Row 1's torque is not usable: it is measured against row 0 of tAxis, which no loop fills
        ' and so stays 0, and in the first pass its angle step is zero because PreviousAngle still
        ' equals StartAngle. Row 2's value is copied over it so the torque chart starts on a real
        ' number.
        heightTorque(1, 1) = heightTorque(2, 1)

        FourbarMotion(0, 0) = "Original"
        FourbarMotion(0, 2) = "Final"
        FourbarMotion(0, 4) = "Trajectory"

        With Chart1
            .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
            .RowCount = 6
            'This number must correspond to the number of intervals.  If more time is needed for the program to run, this should
            'Probably be turned down.  If speed is all that matters (not accuracy), this should be lowered significantly.
            .ColumnCount = MaxVal
            .ChartData = VB6.CopyArray(FourbarMotion)
        End With
        With Chart2
            .chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine
            .RowCount = 1
            'This number must correspond to the number of intervals.  If more time is needed for the program to run, this should
            'Probably be turned down.  If speed is all that matters (not accuracy), this should be lowered significantly.
            .ColumnCount = MaxVal
            .ChartData = VB6.CopyArray(heightTorque)
        End With

    End Sub
	
	''' <summary>
	''' Switches between front and rear mode and shows the matching diagram; the charts keep their
	''' old data until Calculate runs. The image lookup assumes the executable is named FourBar.exe,
	''' since String.Replace is case-sensitive and any other name leaves the full path in place.
	''' Image.FromFile throws if the bitmap is not beside the executable.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim path As String
        Dim previous As Image = Picture1.Image


        path = Application.ExecutablePath
        path = path.Replace("FourBar.exe", "")
        'put picture in picture frame.

        If frontorrear = 0 Then
            Button1.Text = "Change to FrontBar"
            frontorrear = 1
            Label15.Text = "RearBar"
            Picture1.Image = Image.FromFile(path & "rearbar.bmp")
        Else
            Button1.Text = "Change to RearBar"
            frontorrear = 0
            Label15.Text = "FrontBar"
            Picture1.Image = Image.FromFile(path & "frontbar.bmp")
        End If
        previous.Dispose()
    End Sub
End Class
