<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDevice
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents chkArtNet As System.Windows.Forms.CheckBox
	Public WithEvents cmdTest As System.Windows.Forms.Button
	Public WithEvents devList As System.Windows.Forms.ListBox
	Public WithEvents txtCommPort As System.Windows.Forms.TextBox
	Public WithEvents lblResult As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents lblinfo As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDevice))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.btnSearch = New System.Windows.Forms.Button
		Me.txtCommPort = New System.Windows.Forms.TextBox
		Me.cmdTest = New System.Windows.Forms.Button
		Me.chkArtNet = New System.Windows.Forms.CheckBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.devList = New System.Windows.Forms.ListBox
		Me.lblResult = New System.Windows.Forms.Label
		Me.panelDevice = New System.Windows.Forms.Panel
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmdOK = New System.Windows.Forms.Button
		Me.lblinfo = New System.Windows.Forms.Label
		Me.Frame1.SuspendLayout()
		Me.panelDevice.SuspendLayout()
		Me.SuspendLayout()
		'
		'btnSearch
		'
		Me.btnSearch.AutoSize = True
		Me.btnSearch.BackColor = System.Drawing.Color.DarkSeaGreen
		Me.btnSearch.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSearch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSearch.Location = New System.Drawing.Point(9, 53)
		Me.btnSearch.Name = "btnSearch"
		Me.btnSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnSearch.Size = New System.Drawing.Size(52, 24)
		Me.btnSearch.TabIndex = 11
		Me.btnSearch.Text = "Search"
		Me.ToolTip1.SetToolTip(Me.btnSearch, "Search for possible ports")
		Me.btnSearch.UseVisualStyleBackColor = False
		'
		'txtCommPort
		'
		Me.txtCommPort.AcceptsReturn = True
		Me.txtCommPort.BackColor = System.Drawing.SystemColors.Window
		Me.txtCommPort.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCommPort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCommPort.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCommPort.Location = New System.Drawing.Point(107, 11)
		Me.txtCommPort.MaxLength = 0
		Me.txtCommPort.Name = "txtCommPort"
		Me.txtCommPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCommPort.Size = New System.Drawing.Size(21, 20)
		Me.txtCommPort.TabIndex = 5
		Me.txtCommPort.Text = "8"
		Me.txtCommPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me.txtCommPort, "DblClick to set in Registry")
		'
		'cmdTest
		'
		Me.cmdTest.BackColor = System.Drawing.Color.DarkSeaGreen
		Me.cmdTest.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTest.Location = New System.Drawing.Point(67, 53)
		Me.cmdTest.Name = "cmdTest"
		Me.cmdTest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTest.Size = New System.Drawing.Size(61, 24)
		Me.cmdTest.TabIndex = 9
		Me.cmdTest.Text = "Test Port"
		Me.ToolTip1.SetToolTip(Me.cmdTest, "Test port connection")
		Me.cmdTest.UseVisualStyleBackColor = False
		'
		'chkArtNet
		'
		Me.chkArtNet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.chkArtNet.AutoSize = True
		Me.chkArtNet.BackColor = System.Drawing.Color.Black
		Me.chkArtNet.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkArtNet.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkArtNet.ForeColor = System.Drawing.Color.White
		Me.chkArtNet.Location = New System.Drawing.Point(8, 174)
		Me.chkArtNet.Name = "chkArtNet"
		Me.chkArtNet.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkArtNet.Size = New System.Drawing.Size(92, 18)
		Me.chkArtNet.TabIndex = 6
		Me.chkArtNet.Text = "Enable ArtNet"
		Me.chkArtNet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkArtNet.UseVisualStyleBackColor = False
		Me.chkArtNet.Visible = False
		'
		'Frame1
		'
		Me.Frame1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me.devList)
		Me.Frame1.Controls.Add(Me.lblResult)
		Me.Frame1.Controls.Add(Me.panelDevice)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.Color.White
		Me.Frame1.Location = New System.Drawing.Point(0, 21)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(289, 147)
		Me.Frame1.TabIndex = 1
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Enttec DMX USB Pro"
		'
		'devList
		'
		Me.devList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.devList.BackColor = System.Drawing.Color.Black
		Me.devList.Cursor = System.Windows.Forms.Cursors.Default
		Me.devList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.devList.ForeColor = System.Drawing.Color.Yellow
		Me.devList.ItemHeight = 14
		Me.devList.Location = New System.Drawing.Point(137, 15)
		Me.devList.Name = "devList"
		Me.devList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.devList.Size = New System.Drawing.Size(148, 102)
		Me.devList.TabIndex = 8
		'
		'lblResult
		'
		Me.lblResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblResult.BackColor = System.Drawing.Color.Black
		Me.lblResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblResult.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResult.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblResult.ForeColor = System.Drawing.Color.White
		Me.lblResult.Location = New System.Drawing.Point(7, 119)
		Me.lblResult.Name = "lblResult"
		Me.lblResult.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResult.Size = New System.Drawing.Size(277, 21)
		Me.lblResult.TabIndex = 10
		'
		'panelDevice
		'
		Me.panelDevice.BackColor = System.Drawing.Color.Black
		Me.panelDevice.Controls.Add(Me.btnSearch)
		Me.panelDevice.Controls.Add(Me.txtCommPort)
		Me.panelDevice.Controls.Add(Me.cmdTest)
		Me.panelDevice.Controls.Add(Me.Label1)
		Me.panelDevice.Dock = System.Windows.Forms.DockStyle.Fill
		Me.panelDevice.Location = New System.Drawing.Point(3, 16)
		Me.panelDevice.Name = "panelDevice"
		Me.panelDevice.Size = New System.Drawing.Size(283, 128)
		Me.panelDevice.TabIndex = 12
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Black
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.White
		Me.Label1.Location = New System.Drawing.Point(1, 13)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(100, 19)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "Serial Port number:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'cmdOK
		'
		Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdOK.AutoSize = True
		Me.cmdOK.BackColor = System.Drawing.Color.Green
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.Color.White
		Me.cmdOK.Location = New System.Drawing.Point(231, 172)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(51, 24)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "Start"
		Me.cmdOK.UseVisualStyleBackColor = False
		'
		'lblinfo
		'
		Me.lblinfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblinfo.BackColor = System.Drawing.Color.Black
		Me.lblinfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblinfo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblinfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblinfo.ForeColor = System.Drawing.Color.White
		Me.lblinfo.Location = New System.Drawing.Point(6, 3)
		Me.lblinfo.Name = "lblinfo"
		Me.lblinfo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblinfo.Size = New System.Drawing.Size(277, 18)
		Me.lblinfo.TabIndex = 7
		'
		'frmDevice
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Black
		Me.ClientSize = New System.Drawing.Size(289, 203)
		Me.Controls.Add(Me.chkArtNet)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.lblinfo)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.Color.White
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(20, 49)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDevice"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "DMX interface device"
		Me.Frame1.ResumeLayout(False)
		Me.panelDevice.ResumeLayout(False)
		Me.panelDevice.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents btnSearch As System.Windows.Forms.Button
	Friend WithEvents panelDevice As System.Windows.Forms.Panel
#End Region
End Class
