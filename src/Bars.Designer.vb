Partial Class Bars
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Bars))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Picture1 = New System.Windows.Forms.PictureBox
		Me.Chart2 = New AxMSChart20Lib.AxMSChart
		Me.inBot = New System.Windows.Forms.TextBox
		Me.Chart1 = New AxMSChart20Lib.AxMSChart
		Me.Calculate = New System.Windows.Forms.Button
		Me.inJ = New System.Windows.Forms.TextBox
		Me.inK = New System.Windows.Forms.TextBox
		Me.inL = New System.Windows.Forms.TextBox
		Me.inHeightVar = New System.Windows.Forms.TextBox
		Me.inE = New System.Windows.Forms.TextBox
		Me.inF = New System.Windows.Forms.TextBox
		Me.inG = New System.Windows.Forms.TextBox
		Me.inH = New System.Windows.Forms.TextBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.lblmax = New System.Windows.Forms.Label
		Me.lblmin = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.iterations = New System.Windows.Forms.TextBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.inA = New System.Windows.Forms.TextBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.Button1 = New System.Windows.Forms.Button
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Picture1.BackColor = System.Drawing.SystemColors.Control
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
		Me.Picture1.Location = New System.Drawing.Point(296, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(551, 265)
		Me.Picture1.TabIndex = 23
		Me.Picture1.TabStop = False
		Me.Chart2.DataSource = Nothing
		Me.Chart2.Location = New System.Drawing.Point(432, 248)
		Me.Chart2.Name = "Chart2"
		Me.Chart2.OcxState = CType(resources.GetObject("Chart2.OcxState"), System.Windows.Forms.AxHost.State)
		Me.Chart2.Size = New System.Drawing.Size(497, 417)
		Me.Chart2.TabIndex = 20
		Me.inBot.AcceptsReturn = True
		Me.inBot.AutoSize = False
		Me.inBot.BackColor = System.Drawing.SystemColors.Window
		Me.inBot.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.inBot.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inBot.ForeColor = System.Drawing.SystemColors.WindowText
		Me.inBot.Location = New System.Drawing.Point(64, 32)
		Me.inBot.MaxLength = 0
		Me.inBot.Name = "inBot"
		Me.inBot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inBot.Size = New System.Drawing.Size(33, 19)
		Me.inBot.TabIndex = 18
		Me.inBot.Text = "30"
		Me.Chart1.DataSource = Nothing
		Me.Chart1.Location = New System.Drawing.Point(-8, 312)
		Me.Chart1.Name = "Chart1"
		Me.Chart1.OcxState = CType(resources.GetObject("Chart1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.Chart1.Size = New System.Drawing.Size(457, 337)
		Me.Chart1.TabIndex = 17
		Me.Calculate.BackColor = System.Drawing.SystemColors.Control
		Me.Calculate.Cursor = System.Windows.Forms.Cursors.Default
		Me.Calculate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Calculate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Calculate.Location = New System.Drawing.Point(16, 128)
		Me.Calculate.Name = "Calculate"
		Me.Calculate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Calculate.Size = New System.Drawing.Size(81, 17)
		Me.Calculate.TabIndex = 16
		Me.Calculate.Text = "Calculate"
		Me.inJ.AcceptsReturn = True
		Me.inJ.AutoSize = False
		Me.inJ.BackColor = System.Drawing.SystemColors.Window
		Me.inJ.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.inJ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inJ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.inJ.Location = New System.Drawing.Point(168, 32)
		Me.inJ.MaxLength = 0
		Me.inJ.Name = "inJ"
		Me.inJ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inJ.Size = New System.Drawing.Size(33, 19)
		Me.inJ.TabIndex = 7
		Me.inJ.Text = "2"
		Me.inK.AcceptsReturn = True
		Me.inK.AutoSize = False
		Me.inK.BackColor = System.Drawing.SystemColors.Window
		Me.inK.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.inK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inK.ForeColor = System.Drawing.SystemColors.WindowText
		Me.inK.Location = New System.Drawing.Point(168, 56)
		Me.inK.MaxLength = 0
		Me.inK.Name = "inK"
		Me.inK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inK.Size = New System.Drawing.Size(33, 19)
		Me.inK.TabIndex = 6
		Me.inK.Text = "1"
		Me.inL.AcceptsReturn = True
		Me.inL.AutoSize = False
		Me.inL.BackColor = System.Drawing.SystemColors.Window
		Me.inL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.inL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.inL.Location = New System.Drawing.Point(168, 80)
		Me.inL.MaxLength = 0
		Me.inL.Name = "inL"
		Me.inL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inL.Size = New System.Drawing.Size(33, 19)
		Me.inL.TabIndex = 5
		Me.inL.Text = "135"
		Me.inHeightVar.AcceptsReturn = True
		Me.inHeightVar.AutoSize = False
		Me.inHeightVar.BackColor = System.Drawing.SystemColors.Window
		Me.inHeightVar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.inHeightVar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inHeightVar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.inHeightVar.Location = New System.Drawing.Point(168, 128)
		Me.inHeightVar.MaxLength = 0
		Me.inHeightVar.Name = "inHeightVar"
		Me.inHeightVar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inHeightVar.Size = New System.Drawing.Size(33, 19)
		Me.inHeightVar.TabIndex = 4
		Me.inHeightVar.Text = ".5"
		Me.inE.AcceptsReturn = True
		Me.inE.AutoSize = False
		Me.inE.BackColor = System.Drawing.SystemColors.Window
		Me.inE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.inE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.inE.Location = New System.Drawing.Point(64, 80)
		Me.inE.MaxLength = 0
		Me.inE.Name = "inE"
		Me.inE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inE.Size = New System.Drawing.Size(33, 19)
		Me.inE.TabIndex = 3
		Me.inE.Text = "5"
		Me.inF.AcceptsReturn = True
		Me.inF.AutoSize = False
		Me.inF.BackColor = System.Drawing.SystemColors.Window
		Me.inF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.inF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.inF.Location = New System.Drawing.Point(64, 104)
		Me.inF.MaxLength = 0
		Me.inF.Name = "inF"
		Me.inF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inF.Size = New System.Drawing.Size(33, 19)
		Me.inF.TabIndex = 2
		Me.inF.Text = "1"
		Me.inG.AcceptsReturn = True
		Me.inG.AutoSize = False
		Me.inG.BackColor = System.Drawing.SystemColors.Window
		Me.inG.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.inG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.inG.Location = New System.Drawing.Point(168, 8)
		Me.inG.MaxLength = 0
		Me.inG.Name = "inG"
		Me.inG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inG.Size = New System.Drawing.Size(33, 19)
		Me.inG.TabIndex = 1
		Me.inG.Text = "4"
		Me.inH.AcceptsReturn = True
		Me.inH.AutoSize = False
		Me.inH.BackColor = System.Drawing.SystemColors.Window
		Me.inH.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.inH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.inH.Location = New System.Drawing.Point(64, 56)
		Me.inH.MaxLength = 0
		Me.inH.Name = "inH"
		Me.inH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inH.Size = New System.Drawing.Size(33, 19)
		Me.inH.TabIndex = 0
		Me.inH.Text = "2"
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(512, 664)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(328, 17)
		Me.Label12.TabIndex = 26
		Me.Label12.Text = "<---Start Angle                                                          End An" & _
				"gle--->"
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(576, 688)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(209, 17)
		Me.Label11.TabIndex = 25
		Me.Label11.Text = "Height scale on left, torque scale on right"
		Me.lblmax.BackColor = System.Drawing.SystemColors.Control
		Me.lblmax.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblmax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblmax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblmax.Location = New System.Drawing.Point(848, 664)
		Me.lblmax.Name = "lblmax"
		Me.lblmax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblmax.Size = New System.Drawing.Size(49, 17)
		Me.lblmax.TabIndex = 22
		Me.lblmin.BackColor = System.Drawing.SystemColors.Control
		Me.lblmin.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblmin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblmin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblmin.Location = New System.Drawing.Point(480, 664)
		Me.lblmin.Name = "lblmin"
		Me.lblmin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblmin.Size = New System.Drawing.Size(33, 17)
		Me.lblmin.TabIndex = 21
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(16, 32)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(41, 17)
		Me.Label9.TabIndex = 19
		Me.Label9.Text = "Weight"
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(16, 80)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(49, 17)
		Me.Label8.TabIndex = 15
		Me.Label8.Text = "Length E"
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(16, 104)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(49, 17)
		Me.Label7.TabIndex = 14
		Me.Label7.Text = "Length F"
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(120, 8)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(49, 17)
		Me.Label6.TabIndex = 13
		Me.Label6.Text = "Length G"
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(120, 32)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(49, 17)
		Me.Label5.TabIndex = 12
		Me.Label5.Text = "Length J"
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(120, 56)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(49, 17)
		Me.Label4.TabIndex = 11
		Me.Label4.Text = "Length K"
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(120, 80)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(49, 17)
		Me.Label3.TabIndex = 10
		Me.Label3.Text = "Angle L"
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(120, 128)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(49, 17)
		Me.Label2.TabIndex = 9
		Me.Label2.Text = "Height"
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 56)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(49, 17)
		Me.Label1.TabIndex = 8
		Me.Label1.Text = "Length H"
		Me.iterations.AcceptsReturn = True
		Me.iterations.AutoSize = False
		Me.iterations.BackColor = System.Drawing.SystemColors.Window
		Me.iterations.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.iterations.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.iterations.ForeColor = System.Drawing.SystemColors.WindowText
		Me.iterations.Location = New System.Drawing.Point(64, 8)
		Me.iterations.MaxLength = 0
		Me.iterations.Name = "iterations"
		Me.iterations.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.iterations.Size = New System.Drawing.Size(33, 19)
		Me.iterations.TabIndex = 27
		Me.iterations.Text = "400"
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(8, 8)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(56, 17)
		Me.Label13.TabIndex = 28
		Me.Label13.Text = "# of Steps"
		Me.inA.AcceptsReturn = True
		Me.inA.AutoSize = False
		Me.inA.BackColor = System.Drawing.SystemColors.Window
		Me.inA.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.inA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.inA.Location = New System.Drawing.Point(168, 104)
		Me.inA.MaxLength = 0
		Me.inA.Name = "inA"
		Me.inA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.inA.Size = New System.Drawing.Size(33, 19)
		Me.inA.TabIndex = 29
		Me.inA.Text = "38"
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(120, 104)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(49, 17)
		Me.Label14.TabIndex = 30
		Me.Label14.Text = "Angle A"
		Me.Button1.BackColor = System.Drawing.SystemColors.Control
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Location = New System.Drawing.Point(48, 192)
		Me.Button1.Name = "Button1"
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Size = New System.Drawing.Size(112, 17)
		Me.Button1.TabIndex = 31
		Me.Button1.Text = "Change To RearBar"
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(24, 160)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(80, 17)
		Me.Label10.TabIndex = 33
		Me.Label10.Text = "Current mode:"
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(112, 160)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(80, 17)
		Me.Label15.TabIndex = 34
		Me.Label15.Text = "FrontBar"
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(16, 216)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(200, 80)
		Me.Label16.TabIndex = 35
		Me.Label16.Text = "Regardless of mode, ""Height"" raises the rear bar off the base by that much.  ""E"" " & _
				"Still remains the horizontal distance between the front and rear bar pins, and ""A" & _
				""" is still the angle between the bar, and the base of the robot."
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(914, 703)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.inA)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.iterations)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.Chart2)
		Me.Controls.Add(Me.inBot)
		Me.Controls.Add(Me.inJ)
		Me.Controls.Add(Me.inK)
		Me.Controls.Add(Me.inL)
		Me.Controls.Add(Me.inHeightVar)
		Me.Controls.Add(Me.inE)
		Me.Controls.Add(Me.inF)
		Me.Controls.Add(Me.inG)
		Me.Controls.Add(Me.inH)
		Me.Controls.Add(Me.Chart1)
		Me.Controls.Add(Me.Calculate)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.lblmax)
		Me.Controls.Add(Me.lblmin)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "Bars"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Northwind Team 4 Bar Torque Powered Static Simulation Calculator"
		CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Picture1 As System.Windows.Forms.PictureBox
    Public WithEvents Chart2 As AxMSChart20Lib.AxMSChart
    Public WithEvents inBot As System.Windows.Forms.TextBox
    Public WithEvents Chart1 As AxMSChart20Lib.AxMSChart
    Public WithEvents Calculate As System.Windows.Forms.Button
    Public WithEvents inJ As System.Windows.Forms.TextBox
    Public WithEvents inK As System.Windows.Forms.TextBox
    Public WithEvents inL As System.Windows.Forms.TextBox
    Public WithEvents inE As System.Windows.Forms.TextBox
    Public WithEvents inF As System.Windows.Forms.TextBox
    Public WithEvents inG As System.Windows.Forms.TextBox
    Public WithEvents inH As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents lblmax As System.Windows.Forms.Label
    Public WithEvents lblmin As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents iterations As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents inHeightVar As System.Windows.Forms.TextBox
    Public WithEvents inA As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
#End Region
End Class
