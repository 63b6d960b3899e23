<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OutputMonitor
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
    Public WithEvents lblOut As System.Windows.Forms.Label
    Public WithEvents _lblLevel_0 As System.Windows.Forms.Label
    Public WithEvents _lblChan_0 As System.Windows.Forms.Label
    Public WithEvents lblChan As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblLevel As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OutputMonitor))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblOut = New System.Windows.Forms.Label
        Me._lblLevel_0 = New System.Windows.Forms.Label
        Me._lblChan_0 = New System.Windows.Forms.Label
        Me.lblChan = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblLevel = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ProgBar_00 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_01 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_02 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_03 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_06 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_04 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_07 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_08 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_09 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_10 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_11 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_12 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_13 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_14 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_15 = New VerticalProgressBar.VerticalProgressBar
        Me.ProgBar_05 = New VerticalProgressBar.VerticalProgressBar
        CType(Me.lblChan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblOut
        '
        Me.lblOut.BackColor = System.Drawing.Color.Black
        Me.lblOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOut.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut.ForeColor = System.Drawing.Color.White
        Me.lblOut.Location = New System.Drawing.Point(0, 0)
        Me.lblOut.Name = "lblOut"
        Me.lblOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut.Size = New System.Drawing.Size(287, 17)
        Me.lblOut.TabIndex = 2
        '
        '_lblLevel_0
        '
        Me._lblLevel_0.BackColor = System.Drawing.Color.Black
        Me._lblLevel_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLevel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLevel_0.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLevel_0.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblLevel.SetIndex(Me._lblLevel_0, CType(0, Short))
        Me._lblLevel_0.Location = New System.Drawing.Point(4, 126)
        Me._lblLevel_0.Name = "_lblLevel_0"
        Me._lblLevel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLevel_0.Size = New System.Drawing.Size(18, 13)
        Me._lblLevel_0.TabIndex = 1
        Me._lblLevel_0.Text = "0"
        Me._lblLevel_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_lblChan_0
        '
        Me._lblChan_0.BackColor = System.Drawing.Color.Black
        Me._lblChan_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblChan_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblChan_0.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblChan_0.ForeColor = System.Drawing.Color.SpringGreen
        Me.lblChan.SetIndex(Me._lblChan_0, CType(0, Short))
        Me._lblChan_0.Location = New System.Drawing.Point(4, 141)
        Me._lblChan_0.Name = "_lblChan_0"
        Me._lblChan_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblChan_0.Size = New System.Drawing.Size(18, 12)
        Me._lblChan_0.TabIndex = 0
        Me._lblChan_0.Text = "111"
        Me._lblChan_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgBar_00
        '
        Me.ProgBar_00.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_00.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_00.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_00.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_00.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_00.Location = New System.Drawing.Point(2, 20)
        Me.ProgBar_00.Maximum = 100
        Me.ProgBar_00.Minimum = 0
        Me.ProgBar_00.Name = "ProgBar_00"
        Me.ProgBar_00.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_00.Step = 1
        Me.ProgBar_00.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_00.TabIndex = 3
        Me.ProgBar_00.Value = 50
        '
        'ProgBar_01
        '
        Me.ProgBar_01.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ProgBar_01.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_01.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_01.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_01.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_01.Location = New System.Drawing.Point(20, 20)
        Me.ProgBar_01.Maximum = 100
        Me.ProgBar_01.Minimum = 0
        Me.ProgBar_01.Name = "ProgBar_01"
        Me.ProgBar_01.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_01.Step = 1
        Me.ProgBar_01.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_01.TabIndex = 4
        Me.ProgBar_01.Value = 50
        '
        'ProgBar_02
        '
        Me.ProgBar_02.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_02.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_02.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_02.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_02.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_02.Location = New System.Drawing.Point(38, 20)
        Me.ProgBar_02.Maximum = 100
        Me.ProgBar_02.Minimum = 0
        Me.ProgBar_02.Name = "ProgBar_02"
        Me.ProgBar_02.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_02.Step = 1
        Me.ProgBar_02.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_02.TabIndex = 5
        Me.ProgBar_02.Value = 50
        '
        'ProgBar_03
        '
        Me.ProgBar_03.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_03.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_03.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_03.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_03.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_03.Location = New System.Drawing.Point(56, 20)
        Me.ProgBar_03.Maximum = 100
        Me.ProgBar_03.Minimum = 0
        Me.ProgBar_03.Name = "ProgBar_03"
        Me.ProgBar_03.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_03.Step = 1
        Me.ProgBar_03.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_03.TabIndex = 6
        Me.ProgBar_03.Value = 50
        '
        'ProgBar_06
        '
        Me.ProgBar_06.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_06.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_06.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_06.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_06.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_06.Location = New System.Drawing.Point(110, 20)
        Me.ProgBar_06.Maximum = 100
        Me.ProgBar_06.Minimum = 0
        Me.ProgBar_06.Name = "ProgBar_06"
        Me.ProgBar_06.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_06.Step = 1
        Me.ProgBar_06.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_06.TabIndex = 7
        Me.ProgBar_06.Value = 50
        '
        'ProgBar_04
        '
        Me.ProgBar_04.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_04.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_04.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_04.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_04.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_04.Location = New System.Drawing.Point(74, 20)
        Me.ProgBar_04.Maximum = 100
        Me.ProgBar_04.Minimum = 0
        Me.ProgBar_04.Name = "ProgBar_04"
        Me.ProgBar_04.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_04.Step = 1
        Me.ProgBar_04.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_04.TabIndex = 8
        Me.ProgBar_04.Value = 50
        '
        'ProgBar_07
        '
        Me.ProgBar_07.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_07.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_07.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_07.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_07.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_07.Location = New System.Drawing.Point(128, 20)
        Me.ProgBar_07.Maximum = 100
        Me.ProgBar_07.Minimum = 0
        Me.ProgBar_07.Name = "ProgBar_07"
        Me.ProgBar_07.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_07.Step = 1
        Me.ProgBar_07.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_07.TabIndex = 9
        Me.ProgBar_07.Value = 50
        '
        'ProgBar_08
        '
        Me.ProgBar_08.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_08.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_08.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_08.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_08.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_08.Location = New System.Drawing.Point(146, 20)
        Me.ProgBar_08.Maximum = 100
        Me.ProgBar_08.Minimum = 0
        Me.ProgBar_08.Name = "ProgBar_08"
        Me.ProgBar_08.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_08.Step = 1
        Me.ProgBar_08.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_08.TabIndex = 10
        Me.ProgBar_08.Value = 50
        '
        'ProgBar_09
        '
        Me.ProgBar_09.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_09.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_09.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_09.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_09.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_09.Location = New System.Drawing.Point(164, 20)
        Me.ProgBar_09.Maximum = 100
        Me.ProgBar_09.Minimum = 0
        Me.ProgBar_09.Name = "ProgBar_09"
        Me.ProgBar_09.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_09.Step = 1
        Me.ProgBar_09.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_09.TabIndex = 11
        Me.ProgBar_09.Value = 50
        '
        'ProgBar_10
        '
        Me.ProgBar_10.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_10.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_10.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_10.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_10.Location = New System.Drawing.Point(182, 20)
        Me.ProgBar_10.Maximum = 100
        Me.ProgBar_10.Minimum = 0
        Me.ProgBar_10.Name = "ProgBar_10"
        Me.ProgBar_10.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_10.Step = 1
        Me.ProgBar_10.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_10.TabIndex = 12
        Me.ProgBar_10.Value = 50
        '
        'ProgBar_11
        '
        Me.ProgBar_11.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_11.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_11.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_11.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_11.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_11.Location = New System.Drawing.Point(200, 20)
        Me.ProgBar_11.Maximum = 100
        Me.ProgBar_11.Minimum = 0
        Me.ProgBar_11.Name = "ProgBar_11"
        Me.ProgBar_11.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_11.Step = 1
        Me.ProgBar_11.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_11.TabIndex = 13
        Me.ProgBar_11.Value = 50
        '
        'ProgBar_12
        '
        Me.ProgBar_12.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_12.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_12.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_12.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_12.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_12.Location = New System.Drawing.Point(218, 20)
        Me.ProgBar_12.Maximum = 100
        Me.ProgBar_12.Minimum = 0
        Me.ProgBar_12.Name = "ProgBar_12"
        Me.ProgBar_12.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_12.Step = 1
        Me.ProgBar_12.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_12.TabIndex = 14
        Me.ProgBar_12.Value = 50
        '
        'ProgBar_13
        '
        Me.ProgBar_13.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_13.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_13.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_13.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_13.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_13.Location = New System.Drawing.Point(236, 20)
        Me.ProgBar_13.Maximum = 100
        Me.ProgBar_13.Minimum = 0
        Me.ProgBar_13.Name = "ProgBar_13"
        Me.ProgBar_13.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_13.Step = 1
        Me.ProgBar_13.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_13.TabIndex = 15
        Me.ProgBar_13.Value = 50
        '
        'ProgBar_14
        '
        Me.ProgBar_14.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_14.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_14.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_14.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_14.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_14.Location = New System.Drawing.Point(254, 20)
        Me.ProgBar_14.Maximum = 100
        Me.ProgBar_14.Minimum = 0
        Me.ProgBar_14.Name = "ProgBar_14"
        Me.ProgBar_14.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_14.Step = 1
        Me.ProgBar_14.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_14.TabIndex = 16
        Me.ProgBar_14.Value = 50
        '
        'ProgBar_15
        '
        Me.ProgBar_15.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_15.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_15.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_15.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_15.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_15.Location = New System.Drawing.Point(272, 20)
        Me.ProgBar_15.Maximum = 100
        Me.ProgBar_15.Minimum = 0
        Me.ProgBar_15.Name = "ProgBar_15"
        Me.ProgBar_15.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_15.Step = 1
        Me.ProgBar_15.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_15.TabIndex = 17
        Me.ProgBar_15.Value = 50
        '
        'ProgBar_05
        '
        Me.ProgBar_05.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ProgBar_05.BackColor = System.Drawing.Color.DimGray
        Me.ProgBar_05.BorderStyle = VerticalProgressBar.BorderStyles.vpFlat
        Me.ProgBar_05.Color = System.Drawing.Color.SpringGreen
        Me.ProgBar_05.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ProgBar_05.Location = New System.Drawing.Point(92, 20)
        Me.ProgBar_05.Maximum = 100
        Me.ProgBar_05.Minimum = 0
        Me.ProgBar_05.Name = "ProgBar_05"
        Me.ProgBar_05.Size = New System.Drawing.Size(13, 104)
        Me.ProgBar_05.Step = 1
        Me.ProgBar_05.Style = VerticalProgressBar.Styles.vpGradient
        Me.ProgBar_05.TabIndex = 18
        Me.ProgBar_05.Value = 50
        '
        'OutputMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(287, 154)
        Me.Controls.Add(Me.ProgBar_05)
        Me.Controls.Add(Me.ProgBar_15)
        Me.Controls.Add(Me.ProgBar_14)
        Me.Controls.Add(Me.ProgBar_13)
        Me.Controls.Add(Me.ProgBar_12)
        Me.Controls.Add(Me.ProgBar_11)
        Me.Controls.Add(Me.ProgBar_10)
        Me.Controls.Add(Me.ProgBar_09)
        Me.Controls.Add(Me.ProgBar_08)
        Me.Controls.Add(Me.ProgBar_07)
        Me.Controls.Add(Me.ProgBar_04)
        Me.Controls.Add(Me.ProgBar_06)
        Me.Controls.Add(Me.ProgBar_03)
        Me.Controls.Add(Me.ProgBar_02)
        Me.Controls.Add(Me.ProgBar_01)
        Me.Controls.Add(Me.ProgBar_00)
        Me.Controls.Add(Me.lblOut)
        Me.Controls.Add(Me._lblLevel_0)
        Me.Controls.Add(Me._lblChan_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = False
        Me.Name = "OutputMonitor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "DMX Output"
        CType(Me.lblChan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents ProgBar_06 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_04 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_07 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_08 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_09 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_10 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_11 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_12 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_13 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_14 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_15 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_05 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_00 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_01 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_02 As VerticalProgressBar.VerticalProgressBar
    Public WithEvents ProgBar_03 As VerticalProgressBar.VerticalProgressBar
#End Region
End Class
