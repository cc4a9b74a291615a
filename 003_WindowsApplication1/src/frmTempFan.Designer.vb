<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTempFan
#Region "Windows フォーム デザイナで生成されたコード "
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTempFan))
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me._lblTemp_7 = New System.Windows.Forms.Label
        Me._lblTemp_6 = New System.Windows.Forms.Label
        Me._lblTemp_5 = New System.Windows.Forms.Label
        Me._lblTemp_4 = New System.Windows.Forms.Label
        Me._lblTemp_3 = New System.Windows.Forms.Label
        Me._lblTemp_2 = New System.Windows.Forms.Label
        Me._lblTemp_0 = New System.Windows.Forms.Label
        Me._lblTemp_1 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me._lblFan_7 = New System.Windows.Forms.Label
        Me._lblFan_6 = New System.Windows.Forms.Label
        Me._lblFan_5 = New System.Windows.Forms.Label
        Me._lblFan_0 = New System.Windows.Forms.Label
        Me._lblFan_1 = New System.Windows.Forms.Label
        Me._lblFan_2 = New System.Windows.Forms.Label
        Me._lblFan_3 = New System.Windows.Forms.Label
        Me._lblFan_4 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me._lblTemp_7)
        Me.Frame2.Controls.Add(Me._lblTemp_6)
        Me.Frame2.Controls.Add(Me._lblTemp_5)
        Me.Frame2.Controls.Add(Me._lblTemp_4)
        Me.Frame2.Controls.Add(Me._lblTemp_3)
        Me.Frame2.Controls.Add(Me._lblTemp_2)
        Me.Frame2.Controls.Add(Me._lblTemp_0)
        Me.Frame2.Controls.Add(Me._lblTemp_1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(11, 9)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(105, 153)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Temp"
        '
        '_lblTemp_7
        '
        Me._lblTemp_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblTemp_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTemp_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTemp_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTemp_7.Location = New System.Drawing.Point(16, 131)
        Me._lblTemp_7.Name = "_lblTemp_7"
        Me._lblTemp_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTemp_7.Size = New System.Drawing.Size(74, 17)
        Me._lblTemp_7.TabIndex = 8
        Me._lblTemp_7.Text = "Label1"
        '
        '_lblTemp_6
        '
        Me._lblTemp_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblTemp_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTemp_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTemp_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTemp_6.Location = New System.Drawing.Point(16, 115)
        Me._lblTemp_6.Name = "_lblTemp_6"
        Me._lblTemp_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTemp_6.Size = New System.Drawing.Size(74, 17)
        Me._lblTemp_6.TabIndex = 7
        Me._lblTemp_6.Text = "Label1"
        '
        '_lblTemp_5
        '
        Me._lblTemp_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblTemp_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTemp_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTemp_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTemp_5.Location = New System.Drawing.Point(16, 99)
        Me._lblTemp_5.Name = "_lblTemp_5"
        Me._lblTemp_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTemp_5.Size = New System.Drawing.Size(74, 17)
        Me._lblTemp_5.TabIndex = 6
        Me._lblTemp_5.Text = "Label1"
        '
        '_lblTemp_4
        '
        Me._lblTemp_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblTemp_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTemp_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTemp_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTemp_4.Location = New System.Drawing.Point(16, 83)
        Me._lblTemp_4.Name = "_lblTemp_4"
        Me._lblTemp_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTemp_4.Size = New System.Drawing.Size(74, 17)
        Me._lblTemp_4.TabIndex = 5
        Me._lblTemp_4.Text = "Label1"
        '
        '_lblTemp_3
        '
        Me._lblTemp_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblTemp_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTemp_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTemp_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTemp_3.Location = New System.Drawing.Point(16, 67)
        Me._lblTemp_3.Name = "_lblTemp_3"
        Me._lblTemp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTemp_3.Size = New System.Drawing.Size(74, 17)
        Me._lblTemp_3.TabIndex = 4
        Me._lblTemp_3.Text = "Label1"
        '
        '_lblTemp_2
        '
        Me._lblTemp_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblTemp_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTemp_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTemp_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTemp_2.Location = New System.Drawing.Point(16, 51)
        Me._lblTemp_2.Name = "_lblTemp_2"
        Me._lblTemp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTemp_2.Size = New System.Drawing.Size(74, 17)
        Me._lblTemp_2.TabIndex = 3
        Me._lblTemp_2.Text = "Label1"
        '
        '_lblTemp_0
        '
        Me._lblTemp_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblTemp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTemp_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTemp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTemp_0.Location = New System.Drawing.Point(16, 19)
        Me._lblTemp_0.Name = "_lblTemp_0"
        Me._lblTemp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTemp_0.Size = New System.Drawing.Size(74, 17)
        Me._lblTemp_0.TabIndex = 2
        Me._lblTemp_0.Text = "Label1"
        '
        '_lblTemp_1
        '
        Me._lblTemp_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblTemp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTemp_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTemp_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTemp_1.Location = New System.Drawing.Point(16, 35)
        Me._lblTemp_1.Name = "_lblTemp_1"
        Me._lblTemp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTemp_1.Size = New System.Drawing.Size(74, 17)
        Me._lblTemp_1.TabIndex = 1
        Me._lblTemp_1.Text = "Label1"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me._lblFan_7)
        Me.Frame4.Controls.Add(Me._lblFan_6)
        Me.Frame4.Controls.Add(Me._lblFan_5)
        Me.Frame4.Controls.Add(Me._lblFan_0)
        Me.Frame4.Controls.Add(Me._lblFan_1)
        Me.Frame4.Controls.Add(Me._lblFan_2)
        Me.Frame4.Controls.Add(Me._lblFan_3)
        Me.Frame4.Controls.Add(Me._lblFan_4)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(128, 9)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(105, 153)
        Me.Frame4.TabIndex = 4
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "FAN"
        '
        '_lblFan_7
        '
        Me._lblFan_7.AutoSize = True
        Me._lblFan_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblFan_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFan_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblFan_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFan_7.Location = New System.Drawing.Point(16, 131)
        Me._lblFan_7.Name = "_lblFan_7"
        Me._lblFan_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFan_7.Size = New System.Drawing.Size(41, 12)
        Me._lblFan_7.TabIndex = 11
        Me._lblFan_7.Text = "Label1"
        '
        '_lblFan_6
        '
        Me._lblFan_6.AutoSize = True
        Me._lblFan_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblFan_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFan_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblFan_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFan_6.Location = New System.Drawing.Point(16, 115)
        Me._lblFan_6.Name = "_lblFan_6"
        Me._lblFan_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFan_6.Size = New System.Drawing.Size(41, 12)
        Me._lblFan_6.TabIndex = 10
        Me._lblFan_6.Text = "Label1"
        '
        '_lblFan_5
        '
        Me._lblFan_5.AutoSize = True
        Me._lblFan_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblFan_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFan_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblFan_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFan_5.Location = New System.Drawing.Point(16, 99)
        Me._lblFan_5.Name = "_lblFan_5"
        Me._lblFan_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFan_5.Size = New System.Drawing.Size(41, 12)
        Me._lblFan_5.TabIndex = 9
        Me._lblFan_5.Text = "Label1"
        '
        '_lblFan_0
        '
        Me._lblFan_0.AutoSize = True
        Me._lblFan_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblFan_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFan_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblFan_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFan_0.Location = New System.Drawing.Point(16, 19)
        Me._lblFan_0.Name = "_lblFan_0"
        Me._lblFan_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFan_0.Size = New System.Drawing.Size(41, 12)
        Me._lblFan_0.TabIndex = 8
        Me._lblFan_0.Text = "Label1"
        '
        '_lblFan_1
        '
        Me._lblFan_1.AutoSize = True
        Me._lblFan_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblFan_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFan_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblFan_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFan_1.Location = New System.Drawing.Point(16, 35)
        Me._lblFan_1.Name = "_lblFan_1"
        Me._lblFan_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFan_1.Size = New System.Drawing.Size(41, 12)
        Me._lblFan_1.TabIndex = 7
        Me._lblFan_1.Text = "Label1"
        '
        '_lblFan_2
        '
        Me._lblFan_2.AutoSize = True
        Me._lblFan_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblFan_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFan_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblFan_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFan_2.Location = New System.Drawing.Point(16, 51)
        Me._lblFan_2.Name = "_lblFan_2"
        Me._lblFan_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFan_2.Size = New System.Drawing.Size(41, 12)
        Me._lblFan_2.TabIndex = 6
        Me._lblFan_2.Text = "Label1"
        '
        '_lblFan_3
        '
        Me._lblFan_3.AutoSize = True
        Me._lblFan_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblFan_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFan_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblFan_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFan_3.Location = New System.Drawing.Point(16, 67)
        Me._lblFan_3.Name = "_lblFan_3"
        Me._lblFan_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFan_3.Size = New System.Drawing.Size(41, 12)
        Me._lblFan_3.TabIndex = 5
        Me._lblFan_3.Text = "Label1"
        '
        '_lblFan_4
        '
        Me._lblFan_4.AutoSize = True
        Me._lblFan_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblFan_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFan_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblFan_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFan_4.Location = New System.Drawing.Point(16, 83)
        Me._lblFan_4.Name = "_lblFan_4"
        Me._lblFan_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFan_4.Size = New System.Drawing.Size(41, 12)
        Me._lblFan_4.TabIndex = 4
        Me._lblFan_4.Text = "Label1"
        '
        'Timer1
        '
        '
        'frmTempFan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(244, 177)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTempFan"
        Me.Text = "Temp/Fan State"
        Me.Frame2.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _lblFan_0 As System.Windows.Forms.Label
    Public WithEvents _lblFan_1 As System.Windows.Forms.Label
    Public WithEvents _lblFan_2 As System.Windows.Forms.Label
    Public WithEvents _lblFan_3 As System.Windows.Forms.Label
    Public WithEvents _lblFan_4 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents _lblTemp_0 As System.Windows.Forms.Label
    Public WithEvents _lblTemp_1 As System.Windows.Forms.Label
    Public WithEvents _lblTemp_2 As System.Windows.Forms.Label
    Public WithEvents _lblTemp_3 As System.Windows.Forms.Label
    Public WithEvents _lblTemp_4 As System.Windows.Forms.Label
    Public WithEvents _lblTemp_5 As System.Windows.Forms.Label
    Public WithEvents _lblTemp_6 As System.Windows.Forms.Label
    Public WithEvents _lblTemp_7 As System.Windows.Forms.Label
    Public WithEvents _lblFan_7 As System.Windows.Forms.Label
    Public WithEvents _lblFan_6 As System.Windows.Forms.Label
    Public WithEvents _lblFan_5 As System.Windows.Forms.Label
#End Region 
End Class
