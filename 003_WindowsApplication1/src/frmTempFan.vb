' Polls a native monitoring library for eight temperature readings and eight fan speeds and shows
' them on labels. Load opens the library, fills the label and caption arrays, starts a ten-second
' timer and does a first read. Each tick repeats both reads, and Closed closes the library.
' Captions and labels share an index, so caption i prefixes label i. A failed read writes NG to
' the first label of its group and stops the timer.
Imports System.Runtime.InteropServices
Friend Class frmTempFan
    Inherits System.Windows.Forms.Form


#Region "変数定義"
    'SRAS API 戻り値の定数
    Private Const FCSRASAPI_SUCCESS As Short = 0
    ''' <summary>
    ''' Only the success value is compared against, so any other return, including this one, takes
    ''' the failure branch.
    ''' </summary>
    Private Const FCSRASAPI_DRVERR As Short = 1

    Private strFan(7) As String
    Private strTemp(7) As String
    ''' <summary>
    ''' Hold the designer labels so the readers can address them by index; only slots 0 to 7 are
    ''' assigned and used.
    ''' </summary>
    Private lblFanAry() As Label
    Private lblTempAry() As Label
#End Region

#Region "DLLのロード"
    <DllImport("FcSrasapiP.dll", CharSet:=CharSet.Ansi, setlasterror:=True, ExactSpelling:=True, EntryPoint:="fcsoftrasOpenP")> _
    Private Shared Function fcsoftrasOpen() As Integer
    End Function
    <DllImport("FcSrasapiP.dll", CharSet:=CharSet.Ansi, setlasterror:=True, ExactSpelling:=True, EntryPoint:="fcsoftrasCloseP")> _
    Private Shared Function fcsoftrasClose() As Integer
    End Function
    ''' <summary>
    ''' The buffer is marshalled by reference as a SAFEARRAY, so the native side receives the
    ''' managed byte array and can write readings back into it.
    ''' </summary>
    <DllImport("FcSrasapiP.dll", CharSet:=CharSet.Ansi, setlasterror:=True, ExactSpelling:=True, EntryPoint:="fcsoftrasGetTempP")> _
    Private Shared Function fcsoftrasGetTemp(<MarshalAs(UnmanagedType.SafeArray)> ByRef buff As Byte()) As Integer
    End Function
    <DllImport("FcSrasapiP.dll", CharSet:=CharSet.Ansi, setlasterror:=True, ExactSpelling:=True, EntryPoint:="fcsoftrasGetFanP")> _
    Private Shared Function fcsoftrasGetFan(<MarshalAs(UnmanagedType.SafeArray)> ByRef buff As Byte()) As Integer
    End Function
#End Region

#Region "フォーム初期化"
    Private Sub frmTempFan_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ReDim lblTempAry(11)
        ReDim lblFanAry(9)

        lblTempAry(0) = _lblTemp_0
        lblTempAry(1) = _lblTemp_1
        lblTempAry(2) = _lblTemp_2
        lblTempAry(3) = _lblTemp_3
        lblTempAry(4) = _lblTemp_4
        lblTempAry(5) = _lblTemp_5
        lblTempAry(6) = _lblTemp_6
        lblTempAry(7) = _lblTemp_7

        lblFanAry(0) = _lblFan_0
        lblFanAry(1) = _lblFan_1
        lblFanAry(2) = _lblFan_2
        lblFanAry(3) = _lblFan_3
        lblFanAry(4) = _lblFan_4
        lblFanAry(5) = _lblFan_5
        lblFanAry(6) = _lblFan_6
        lblFanAry(7) = _lblFan_7

        '現在のディレクトリを設定
        ChDrive(Application.StartupPath)
        ChDir(Application.StartupPath)

        'オープン
        fcsoftrasOpen()

        strTemp(0) = "TEMP1 : "
        strTemp(1) = "TEMP2 : "
        strTemp(2) = "TEMP3 : "
        strTemp(3) = "TEMP4 : "
        strTemp(4) = "TEMP5 : "
        strTemp(5) = "TEMP6 : "
        strTemp(6) = "TEMP7 : "
        strTemp(7) = "TEMP8 : "
        strFan(0) = "FAN1 : "
        strFan(1) = "FAN2 : "
        strFan(2) = "FAN3 : "
        strFan(3) = "FAN4 : "
        strFan(4) = "FAN5 : "
        strFan(5) = "FAN6 : "
        strFan(6) = "FAN7 : "
        strFan(7) = "FAN8 : "

        '10秒のタイマー作動
        Timer1.Interval = 10000
        ' The timer is enabled before the first reads, so a failure in those reads disables it
        ' again straight away.
        Timer1.Enabled = True

        '温度表示
        subSetTemp()
        'FAN回転数表示
        subSetFan()
    End Sub
#End Region

#Region "フォーム終了処理"
    Private Sub frmTempFan_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        'クローズ
        fcsoftrasClose()
    End Sub
#End Region

#Region "タイマー"
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        '温度表示
        Call subSetTemp()
        'FAN回転数表示
        Call subSetFan()
    End Sub
#End Region

#Region "温度の取得と表示"
    Private Sub subSetTemp()
        Dim iRet As Short, i As Short, buff(10) As Byte
        iRet = fcsoftrasGetTemp(buff)
        If FCSRASAPI_SUCCESS = iRet Then  '戻り値が正常なら
            For i = 0 To 7 Step 1
                ' Bytes 2 through 9 hold the eight readings, one byte each, shown as an unsigned
                ' number from 0 to 255; bytes 0 and 1 are not shown.
                lblTempAry(i).Text = strTemp(i) & buff(i + 2)
            Next
        Else
            lblTempAry(0).Text = "NG"
            ' Stopping the timer ends polling of both values, since nothing here restarts it; the
            ' other labels keep their last text.
            Timer1.Enabled = False
        End If
    End Sub
#End Region

#Region "FAN回転数の取得と表示"
    Private Sub subSetFan()
        Dim iRet As Short, i As Short, buff(17) As Byte
        iRet = fcsoftrasGetFan(buff)
        If FCSRASAPI_SUCCESS = iRet Then
            For i = 0 To 7 Step 1
                ' Each fan speed is a little-endian 16-bit pair starting at byte 1. For example,
                ' for fan 4 (i = 3), bytes 7 and 8 holding 16 and 3 give 16 + 3 * 256 = 784.
                lblFanAry(i).Text = strFan(i) & (buff(i * 2 + 1) + buff(i * 2 + 2) * 256)
            Next
        Else
            lblFanAry(0).Text = "NG"
            Timer1.Enabled = False
        End If
    End Sub
#End Region

End Class
