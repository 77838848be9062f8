Imports System.Reflection
Imports System.Runtime.InteropServices
Imports AxMSChart20Lib
Imports BarsProject

' The form as Bars.Main starts it: made, shown and clicked. The tests share one class so that they
' run one at a time, since Bars.DefInstance is shared.
Public Class BarsTests
    ' The Original series that Bars_Load shows at start, as x, y pairs for the points H to T.
    Private Shared ReadOnly Sample() As Double = {0, 0, 5, 0, 5.56, 0.83, 1.58, 1.23, 0, 0, 1.58, 1.23, -1.41, 1.53, -2.19, 0.9}

    <DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv() As String) As Integer
    End Function

    <Fact>
    Public Sub StartShowsTheSampleShapeAndAnEmptyTorqueChart()
        Using form As New Bars()
            form.Show()
            Assert.Equal("Original", Data(form.Chart1)(0, 0))
            Assert.Equal(Sample, Points(form.Chart1, 0))
            Assert.All(Data(form.Chart2).Cast(Of Object)(), Sub(cell) Assert.Null(cell))
            Assert.Equal(New Size(32, 16), form.Picture1.Image.Size)
        End Using
    End Sub

    ' First on the default inputs, then through each sign of Height, which takes its own geometry
    ' branch, seen in the H and G pivots. At Height 0 with J 3 the Original series is the sample shape
    ' that Bars_Load shows.
    <Fact>
    Public Sub CalculateInFrontBarModeTakesABranchForEachHeight()
        Using form As New Bars()
            form.Show()
            For Each c In {(".5", "2", {0, 0, 5, 0.5}), ("0", "3", Sample), ("-.5", "3", {0, 0.5, 5, 0})}
                form.inHeightVar.Text = c.Item1
                form.inJ.Text = c.Item2
                Assert.StartsWith("Calculating may take a moment.", ClickThroughBoxes(form.Calculate).Single())
                AssertResult(form)
                AssertNear(c.Item3, Points(form.Chart1, 0))
            Next
            ' With K 2 the tip starts below the base line and rises from there.
            form.inHeightVar.Text = ".5"
            form.inJ.Text = "2"
            form.inK.Text = "2"
            ClickThroughBoxes(form.Calculate)
            AssertResult(form)
            Assert.True(CDbl(form.lblmax.Text) > 38)
        End Using
    End Sub

    <Fact>
    Public Sub BarLengthsThatCannotCloseStopTheCalculation()
        Using form As New Bars()
            form.Show()
            Dim before As Object = form.Chart1.ChartData
            For Each c In {("1", "F+G too short"), ("10", "G-F too Long")}
                form.inG.Text = c.Item1
                Dim texts As List(Of String) = ClickThroughBoxes(form.Calculate)
                Assert.Equal(2, texts.Count)
                Assert.EndsWith(c.Item2, texts(1))
                Assert.Equal("", form.lblmin.Text & form.lblmax.Text)
                Assert.Same(before, form.Chart1.ChartData)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ModeButtonSwitchesModeAndDiagram()
        Using form As New Bars()
            form.Show()
            ClickModeButton(form)
            Assert.Equal("RearBar", form.Label15.Text)
            Assert.Equal("Change to FrontBar", form.Button1.Text)
            Assert.Equal(New Size(16, 32), form.Picture1.Image.Size)
            ClickModeButton(form)
            Assert.Equal("FrontBar", form.Label15.Text)
            Assert.Equal("Change to RearBar", form.Button1.Text)
            Assert.Equal(New Size(32, 16), form.Picture1.Image.Size)
        End Using
    End Sub

    ' In rear-bar mode a positive Height raises the H pivot and a negative one the G pivot.
    <Fact>
    Public Sub CalculateInRearBarModeRunsTheRearBranch()
        Using form As New Bars()
            form.Show()
            ClickModeButton(form)
            For Each c In {(".5", {0, 0.5, 5, 0}), ("0", New Double() {0, 0, 5, 0}), ("-.5", {0, 0, 5, 0.5})}
                form.inHeightVar.Text = c.Item1
                ClickThroughBoxes(form.Calculate)
                AssertResult(form)
                AssertNear(c.Item2, Points(form.Chart1, 0))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub DefInstanceGivesTheLiveDefaultForm()
        Bars.DefInstance = Nothing
        Using first As New Bars(), second As New Bars()
            ' Bars declares the entry point, so the first form made becomes the default.
            Assert.Same(first, Bars.DefInstance)
            first.Dispose()
            Dim renewed As Bars = Bars.DefInstance
            Assert.NotSame(first, renewed)
            Assert.NotSame(second, renewed)
            Assert.False(renewed.IsDisposed)
            Assert.Same(renewed, Bars.DefInstance)
            renewed.Dispose()
        End Using
    End Sub

    ' Checks what Calculate shows: angle A as typed, the final angle of bar H in whole degrees, the
    ' Original, Final and Trajectory series ending on the same tip, and the Height series following
    ' the tip's height up to the Final position as its highest point, with a Torque that is positive
    ' where the height rises, in either mode.
    Private Shared Sub AssertResult(ByVal form As Bars)
        Dim motion(,) As Object = Data(form.Chart1)
        Dim sweep(,) As Object = Data(form.Chart2)
        Dim steps As Integer = CInt(form.iterations.Text)
        Assert.Equal("38", form.lblmin.Text)
        Dim final() As Double = Points(form.Chart1, 2)
        Dim angle As Double = Math.Atan2(final(7) - final(1), final(6) - final(0)) * 180 / Math.PI
        Assert.InRange(CDbl(form.lblmax.Text), angle - 1, angle + 1)
        Assert.Equal({"Original", "Final", "Trajectory"}, {motion(0, 0), motion(0, 2), motion(0, 4)})
        Assert.Equal({final(14), final(15)}, {motion(steps, 4), motion(steps, 5)})
        Assert.Equal({"Height", "Torque"}, {sweep(0, 0), sweep(0, 1)})
        For i As Integer = 1 To steps
            Assert.Equal(motion(i, 5), sweep(i, 0))
            Assert.InRange(CDbl(sweep(i, 0)), Double.MinValue, final(15))
            If i > 1 Then Assert.False(CDbl(sweep(i, 1)) * (CDbl(sweep(i, 0)) - CDbl(sweep(i - 1, 0))) < 0)
        Next
    End Sub

    ' The first points of the series lie within 0.01 of the expected x, y pairs.
    Private Shared Sub AssertNear(ByVal expected() As Double, ByVal actual() As Double)
        For k As Integer = 0 To expected.Length - 1
            Assert.InRange(actual(k), expected(k) - 0.01, expected(k) + 0.01)
        Next
    End Sub

    Private Shared Function Data(ByVal chart As AxMSChart) As Object(,)
        Return DirectCast(chart.ChartData, Object(,))
    End Function

    ' The x, y pairs of rows 1 to 8 of the series whose x column is given.
    Private Shared Function Points(ByVal chart As AxMSChart, ByVal column As Integer) As Double()
        Return Enumerable.Range(2, 16).Select(Function(k) CDbl(Data(chart)(k \ 2, column + k Mod 2))).ToArray()
    End Function

    ' Clicks the button while a timer closes each box that MsgBox opens, and gives their texts.
    Private Shared Function ClickThroughBoxes(ByVal button As Button) As List(Of String)
        Dim texts As New List(Of String)
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) Not TypeOf f Is Bars).ToArray()
                        texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                        box.Close()
                    Next
                End Sub
            closer.Start()
            button.PerformClick()
        End Using
        Return texts
    End Function

    ' Button1_Click finds the diagrams beside the executable named FourBar.exe, as when a user runs
    ' "mono FourBar.exe". The test host is another executable, so for the click Mono's first
    ' command-line argument is FourBar.exe in the build output.
    Private Shared Sub ClickModeButton(ByVal form As Bars)
        Dim args() As String = Environment.GetCommandLineArgs()
        mono_runtime_set_main_args(1, {IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FourBar.exe")})
        Try
            form.Button1.PerformClick()
        Finally
            mono_runtime_set_main_args(args.Length, args)
        End Try
    End Sub
End Class
