Partial Class frmMirror
#Region "Windows フォーム デザイナ生成コード "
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents lblArrow As System.Windows.Forms.Label
    Public WithEvents lblDrive2 As System.Windows.Forms.Label
    Public WithEvents lblDrive1 As System.Windows.Forms.Label
    Public WithEvents LedDrive2 As System.Windows.Forms.Label
    Public WithEvents LedDrive1 As System.Windows.Forms.Label
    Public WithEvents lblSmartState As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMirror))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblArrow = New System.Windows.Forms.Label
        Me.lblDrive2 = New System.Windows.Forms.Label
        Me.lblDrive1 = New System.Windows.Forms.Label
        Me.LedDrive2 = New System.Windows.Forms.Label
        Me.LedDrive1 = New System.Windows.Forms.Label
        Me.lblSmartState = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'lblArrow
        '
        Me.lblArrow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.lblArrow.BackColor = System.Drawing.SystemColors.Control
        Me.lblArrow.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArrow.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblArrow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblArrow.Location = New System.Drawing.Point(98, 40)
        Me.lblArrow.Name = "lblArrow"
        Me.lblArrow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblArrow.Size = New System.Drawing.Size(45, 19)
        Me.lblArrow.TabIndex = 3
        Me.lblArrow.Text = "Label1"
        Me.lblArrow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDrive2
        '
        Me.lblDrive2.BackColor = System.Drawing.SystemColors.Control
        Me.lblDrive2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDrive2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDrive2.Location = New System.Drawing.Point(144, 8)
        Me.lblDrive2.Name = "lblDrive2"
        Me.lblDrive2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDrive2.Size = New System.Drawing.Size(73, 17)
        Me.lblDrive2.TabIndex = 2
        Me.lblDrive2.Text = "DRIVE2"
        Me.lblDrive2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDrive1
        '
        Me.lblDrive1.BackColor = System.Drawing.SystemColors.Control
        Me.lblDrive1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDrive1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDrive1.Location = New System.Drawing.Point(24, 8)
        Me.lblDrive1.Name = "lblDrive1"
        Me.lblDrive1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDrive1.Size = New System.Drawing.Size(73, 17)
        Me.lblDrive1.TabIndex = 1
        Me.lblDrive1.Text = "DRIVE1"
        Me.lblDrive1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LedDrive2
        '
        Me.LedDrive2.BackColor = System.Drawing.Color.Green
        Me.LedDrive2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LedDrive2.Location = New System.Drawing.Point(144, 32)
        Me.LedDrive2.Name = "LedDrive2"
        Me.LedDrive2.Size = New System.Drawing.Size(73, 33)
        Me.LedDrive2.TabIndex = 4
        '
        'LedDrive1
        '
        Me.LedDrive1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedDrive1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LedDrive1.Location = New System.Drawing.Point(24, 32)
        Me.LedDrive1.Name = "LedDrive1"
        Me.LedDrive1.Size = New System.Drawing.Size(73, 33)
        Me.LedDrive1.TabIndex = 5
        '
        'lblSmartState
        '
        Me.lblSmartState.BackColor = System.Drawing.SystemColors.Control
        Me.lblSmartState.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSmartState.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSmartState.Location = New System.Drawing.Point(0, 72)
        Me.lblSmartState.Name = "lblSmartState"
        Me.lblSmartState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSmartState.Size = New System.Drawing.Size(240, 15)
        Me.lblSmartState.TabIndex = 0
        Me.lblSmartState.Text = "Label1"
        Me.lblSmartState.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmMirror
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(244, 88)
        Me.Controls.Add(Me.lblArrow)
        Me.Controls.Add(Me.lblSmartState)
        Me.Controls.Add(Me.lblDrive2)
        Me.Controls.Add(Me.lblDrive1)
        Me.Controls.Add(Me.LedDrive2)
        Me.Controls.Add(Me.LedDrive1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMirror"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Mirror State"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
