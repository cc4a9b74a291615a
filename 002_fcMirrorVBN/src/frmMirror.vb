' A Windows Forms status window polls a native software-RAID library and shows the mirror state of
' a drive pair. On Load it moves the working drive and directory to the executable's folder, opens
' the library, draws the state once, and starts a timer that redraws it on each tick; Closed
' closes the library. subSetMirrorState asks for the status of one drive selector and maps the
' first byte of the returned buffer to a text label, two LED colours and an arrow. For copy and
' patrol-read states it also asks for a percentage. DefInstance keeps one shared form instance,
' created on demand.
Option Strict Off
Option Explicit On 
Partial Friend Class frmMirror
	Inherits System.Windows.Forms.Form
	'Windows状態
	Private Const FCSRASAPI_SUCCESS As Short = 0
	Private Const FCSRASAPI_DRVERR As Short = 1
	
	'HddReconType用定数
	Private Const HDDSTS_PRI_MAS As Short = &H10s
	Private Const HDDSTS_PRI_SRV As Short = &H20s
	Private Const HDDSTS_SEC_MAS As Short = &H30s
	Private Const HDDSTS_SEC_SRV As Short = &H40s
    Private Const HDDSTS_MRR_DRV1 As Short = 1
    Private Const HDDSTS_MRR_DRV2 As Short = 2
	
	'フラグ定数
	Private Const HDDCONN_SMARTERR_BIT As Byte = &H1s
	Private Const HDDCONN_CONNECT_BIT As Byte = &H40s
	Private Const HDDCONN_MIRROR_BIT As Byte = &H80s
	
	'mstrHddReconStatus
	Private Const HDDSTS_NORMAL As Byte = &H0s
	Private Const HDDSTS_ERR_DRV1 As Byte = &H10s
	Private Const HDDSTS_ERR_DRV2 As Byte = &H11s
	Private Const HDDSTS_ERR_DRV3 As Byte = &H12s
	Private Const HDDSTS_ERR_DRV4 As Byte = &H13s
	Private Const HDDSTS_RECON_1 As Byte = &H20s
	Private Const HDDSTS_RECON_2 As Byte = &H21s
	Private Const HDDSTS_RECON_SKIP_1 As Byte = &H30s
	Private Const HDDSTS_RECON_SKIP_2 As Byte = &H31s
	Private Const HDDSTS_PATROLRD As Byte = &H50s
	
	'ソフトRAID API
	'intial
	Private Declare Function fcsoftrasOpen Lib "FcSrasapiP.dll" Alias "fcsoftrasOpenP" () As Integer
	Private Declare Function fcsoftrasClose Lib "FcSrasapiP.dll" Alias "fcsoftrasCloseP" () As Integer 
	
	'Raid Status
	Private Declare Function fcsoftrasGetMirrorStatus Lib "FcSrasapiP.dll" Alias "fcsoftrasGetMirrorStatusP" (ByVal DriveNum As Byte, ByRef buff() As Byte) As Integer
	''' <summary>
	''' Progress comes back as a single byte written through ByRef.
	''' </summary>
	Private Declare Function fcsoftrasGetMirrorReconProgress Lib "FcSrasapiP.dll" Alias "fcsoftrasGetMirrorReconProgressP" (ByVal DriveNum As Byte, ByRef buff As Byte) As Integer

    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(My.Forms.frmMirror)

    End Sub

    ''' <summary>
    ''' An instance becomes the default either when DefInstance is creating it or when this form's
    ''' type declares the entry point; reflection errors during that check are swallowed so
    ''' construction still completes.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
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
    Private Shared m_vb6FormDefInstance As frmMirror
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' The instance is rebuilt when missing or disposed; the flag set around New makes the
    ''' constructor register the new form itself.
    ''' </summary>
    Public Shared Property DefInstance() As frmMirror
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmMirror
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmMirror)
            m_vb6FormDefInstance = value
        End Set
    End Property

	''' <summary>
	''' The library is opened before the first status query, and the timer starts only after the
	''' first draw, so the display is filled immediately rather than after the first interval.
	''' </summary>
	Private Sub frmMirror_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		ChDrive(Application.StartupPath)
		ChDir(Application.StartupPath)
		
		'open ソフトRAID API
		fcsoftrasOpen()
		
		Call subSetMirrorState()
		
		' 30000 ms, so the display refreshes every 30 seconds.
		Timer1.Interval = 30000
		Timer1.Enabled = True
	End Sub
	
	Private Sub frmMirror_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		'close ソフトRAID
		fcsoftrasClose()
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Call subSetMirrorState()
	End Sub
	
	'****************************************************************************
	'*	機能	：	ミラーリング状態 表示
	'****************************************************************************
	Private Sub subSetMirrorState()
		' The Integer result is narrowed to Short under Option Strict Off and is only compared
		' with zero.
		Dim mRes As Short
        ' Bounds 0 to 2 give a three-byte buffer; only byte 0 is read.
        Dim mHDDCondition(2) As Byte
		Dim mPro As Byte
		
		'SOFT RAIDの状態を取得する
        mRes = fcsoftrasGetMirrorStatus(HDDSTS_PRI_MAS, mHDDCondition)
        ' Any non-zero result, including FCSRASAPI_DRVERR, falls through to the no-board display.
        If FCSRASAPI_SUCCESS = mRes Then
            '成功
            Select Case mHDDCondition(0)
                Case HDDSTS_NORMAL
                    lblSmartState.Text = "Normal"
                    LedDrive1.BackColor = System.Drawing.Color.Lime
                    LedDrive2.BackColor = System.Drawing.Color.Lime
                    lblArrow.Text = ""

                Case HDDSTS_ERR_DRV1
                    lblSmartState.Text = "DRIVE1 failure"
                    LedDrive1.BackColor = System.Drawing.Color.Red
                    LedDrive2.BackColor = System.Drawing.Color.Lime
                    lblArrow.Text = ""

                Case HDDSTS_ERR_DRV2
                    lblSmartState.Text = "DRIVE2 failure"
                    LedDrive1.BackColor = System.Drawing.Color.Lime
                    LedDrive2.BackColor = System.Drawing.Color.Red
                    lblArrow.Text = ""

                Case HDDSTS_RECON_1
                    ' The percentage is appended with no space, e.g. mPro = 42 gives "Currently
                    ' copying(DRIVE1<-DRIVE2)42%"; if the progress call fails, the text is shown
                    ' without a number.
                    If FCSRASAPI_SUCCESS = fcsoftrasGetMirrorReconProgress(HDDSTS_PRI_MAS, mPro) Then
                        lblSmartState.Text = "Currently copying(DRIVE1<-DRIVE2)" & mPro & "%"
                    Else
                        lblSmartState.Text = "Currently copying(DRIVE1<-DRIVE2)"
                    End If
                    ' The orange drive is the copy target; lblArrow points from the source toward
                    ' it.
                    LedDrive1.BackColor = System.Drawing.Color.Orange
                    LedDrive2.BackColor = System.Drawing.Color.Lime
                    lblArrow.Text = "<<"

                ' Same as RECON_1 with the roles swapped: drive 2 is the orange copy target and
                ' the arrow points right.
                Case HDDSTS_RECON_2
                    If FCSRASAPI_SUCCESS = fcsoftrasGetMirrorReconProgress(HDDSTS_PRI_MAS, mPro) Then
                        lblSmartState.Text = "Currently copying(DRIVE1->DRIVE2)" & mPro & "%"
                    Else
                        lblSmartState.Text = "Currently copying(DRIVE1->DRIVE2)"
                    End If
                    LedDrive1.BackColor = System.Drawing.Color.Lime
                    LedDrive2.BackColor = System.Drawing.Color.Orange
                    lblArrow.Text = ">>"

                Case HDDSTS_RECON_SKIP_1
                    lblSmartState.Text = "Skip recon(DRIVE1)"
                    LedDrive1.BackColor = System.Drawing.Color.Lime
                    LedDrive2.BackColor = System.Drawing.Color.Lime
                    lblArrow.Text = ""

                Case HDDSTS_RECON_SKIP_2
                    lblSmartState.Text = "Skip recon(DRIVE2)"
                    LedDrive1.BackColor = System.Drawing.Color.Lime
                    LedDrive2.BackColor = System.Drawing.Color.Lime
                    lblArrow.Text = ""

                ' Both drives stay green during a patrol read; this text has a space before the
                ' number, e.g. "Patrol reading 42%".
                Case HDDSTS_PATROLRD
                    If FCSRASAPI_SUCCESS = fcsoftrasGetMirrorReconProgress(HDDSTS_PRI_MAS, mPro) Then
                        lblSmartState.Text = "Patrol reading " & mPro & "%"
                    Else
                        lblSmartState.Text = "Patrol reading"
                    End If
                    LedDrive1.BackColor = System.Drawing.Color.Lime
                    LedDrive2.BackColor = System.Drawing.Color.Lime
                    lblArrow.Text = ""

            End Select
        Else
            'not mirror board
            lblSmartState.Text = "None mirror board"
            lblArrow.Text = ""
            ' White LEDs mark the state where no status could be read, distinct from the green,
            ' red and orange states.
            LedDrive1.BackColor = System.Drawing.Color.White
            LedDrive2.BackColor = System.Drawing.Color.White
        End If
	End Sub
	
End Class
