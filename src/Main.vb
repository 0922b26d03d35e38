' Declares the main window as a partial Windows Forms class, holding its controls, Win32
' window-ordering support, lookup tables and drawing state, along with a second partial part that
' adds per-movie state and a playback mode enumeration. The control fields are populated by
' InitializeComponent, which the constructor calls first. Those controls are owned by the
' components container and released through the Dispose override. The remaining fields include
' event timing offsets, label word tables, line-shape lists for the speed and G-sensor graphs, and
' a private font collection.
Imports System.Resources
Imports System.Drawing.Imaging
Imports System.Threading
Imports System.Runtime.InteropServices
Imports ValneLin.LogLoader

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container that owns the designer-created components, so Dispose can release them together;
    ''' it stays Nothing when no such component is added.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets Handles clauses bind event handlers to them, and
    ''' assigning a new object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents lblGSensor As System.Windows.Forms.Label
    Friend WithEvents ImgLstGSensor As System.Windows.Forms.ImageList
    Friend WithEvents ctxMenuGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnMovieChange As System.Windows.Forms.Button
    Friend WithEvents pnlMovie As System.Windows.Forms.Panel
    Friend WithEvents lblDirPath As System.Windows.Forms.Label
    Friend WithEvents clmEventTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmGPSSpeed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmEventDirection As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmRiskLevel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmEventFileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents gridGSensorEventList As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents gridSpeedOverEventList As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents pnlSpeedGrid As System.Windows.Forms.Panel
    ''' <summary>
    ''' PowerPacks ShapeContainer that hosts the line shapes drawn over the speed grid panel;
    ''' ShapeContainer2 plays the same role for the G-sensor grid.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents label As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents pnlGSensorGrid As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    ''' <summary>
    ''' Menu item declared here alongside the grid context menu; it is a ToolStripMenuItem like
    ''' menuGrid.
    ''' </summary>
    Friend WithEvents EventConfig As System.Windows.Forms.ToolStripMenuItem

#Region "システム定数"

    '-------------------------------------------------------------------------
    '定数
    '-------------------------------------------------------------------------
    Private Const HWND_TOPMOST As Integer = -1 '常に最前面に
    ''' <summary>
    ''' Passed as the hWndInsertAfter argument of SetWindowPos after conversion to IntPtr; -1 places
    ''' the window above non-topmost windows and -2 places it above all non-topmost windows,
    ''' dropping the topmost state.
    ''' </summary>
    Private Const HWND_NOTOPMOST As Integer = -2 '通常のウィンドウに
    ''' <summary>
    ''' The S suffix makes these Short literals, which widen to Integer without any change in value.
    ''' </summary>
    Private Const SWP_NOSIZE As Integer = &H1S '現在の大きさを維持する
    Private Const SWP_NOMOVE As Integer = &H2S '現在の位置を維持する
    ''' <summary>
    ''' These flags are ORed into the SetWindowPos flags argument, so SWP_NOSIZE Or SWP_NOMOVE Or
    ''' SWP_NOACTIVATE gives &amp;H13, which changes only the z-order and leaves the size, position
    ''' and focus as they are.
    ''' </summary>
    Private Const SWP_NOACTIVATE As Integer = &H10S  'ウィンドウをアクティブにしない 

    ''' <summary>
    ''' File names are relative, so where they resolve depends on the path the loading code joins
    ''' them with.
    ''' </summary>
    Const strDigtalFontFileName As String = "7barSP.TTF"  'デジタルフォント
    Const strMapsFormFileName As String = "form.html"  'MAPファイル

    ''' <summary>
    ''' Caps how many previously opened entries the file-open history shows.
    ''' </summary>
    Const historyCount As Integer = 5   'ファイルオープンで表示する履歴数

    '-------------------------------------------------------------------------
    ' Windows APIの関数を宣言する
    '-------------------------------------------------------------------------
    Private Declare Function SetWindowPos Lib "user32.dll" ( _
    ByVal hWnd As IntPtr, _
    ByVal hWndInsertAfter As IntPtr, _
    ByVal x As Integer, _
    ByVal y As Integer, _
    ByVal width As Integer, _
    ByVal height As Integer, _
    ByVal flags As Integer) As UInteger


#End Region

#Region "SharedParameter"

    ''' <summary>
    ''' Two offsets from an event time: TicksPerSecond is 10,000,000, so element 0 is -20,000,000
    ''' ticks (2 seconds earlier) and element 1 is +10,000,000 ticks (1 second later).
    ''' </summary>
    Private tmEventSecond() As TimeSpan = {New TimeSpan(-1 * TimeSpan.TicksPerSecond * 2), New TimeSpan(1 * TimeSpan.TicksPerSecond)}
    ''' <summary>
    ''' Remains Nothing until it is assigned, so code that reads it must handle an unassigned array.
    ''' </summary>
    Private Drives() As ValneLin.LogLoader.Drive

#End Region

#Region "定数"

    'イベント履歴情報
    Private _currentGPSStatus As Integer = 0
    ''' <summary>
    ''' Both statuses start at 0 before any log data has been read; the coordinates default to 0.0
    ''' until they are set.
    ''' </summary>
    Private _currentAlertStatus As Integer = 0
    Private _currentLat As Double
    Private _currentLng As Double

    'スピードグリッド設定
    Private _SpeedPulseBase As Integer
    ''' <summary>
    ''' Speed grid settings with no initializer, so each starts at 0 until configured.
    ''' </summary>
    Private _SpeedType As Integer

#End Region

#Region "列挙"
    ''' <summary>
    ''' Index 0 is an empty string so that a stored level code indexes the word directly, for
    ''' example RiskLevelWord(2) gives "中" and RiskLevelWord(3) gives "大"; any code above 3 would
    ''' raise IndexOutOfRangeException.
    ''' </summary>
    Dim RiskLevelWord() As String = {"", "小", "中", "大"}
    ''' <summary>
    ''' Valid indexes run from 0 to 2, where 1 is sudden acceleration and 2 is sudden deceleration.
    ''' </summary>
    Dim SpeedGapDirectionWord() As String = {"", "急加速", "急減速"}
    ''' <summary>
    ''' Valid indexes run from 0 to 3, giving the axis names front-back, left-right and up-down for
    ''' 1 to 3.
    ''' </summary>
    Dim GSensorDirectionWord() As String = {"", "前後", "左右", "上下"}

#End Region

#Region "イベントグリッド折れ線用"
    ''' <summary>
    ''' Holds the line segments of the speed polyline so they can be found again, for example to
    ''' remove or redraw them.
    ''' </summary>
    Dim speedGridLines As New List(Of PowerPacks.LineShape)

    ''' <summary>
    ''' One list per G-sensor axis, so each axis's polyline can be handled separately from the
    ''' others.
    ''' </summary>
    Dim GSensorXGridLines As New List(Of PowerPacks.LineShape)
    Dim GSensorYGridLines As New List(Of PowerPacks.LineShape)
    Dim GSensorZGridLines As New List(Of PowerPacks.LineShape)

#End Region

#Region "パブリック変数"
    ''' <summary>
    ''' Keeps fonts loaded from files, such as the digital font named above, available to the form
    ''' for as long as this collection exists.
    ''' </summary>
    Private fontCollection As New System.Drawing.Text.PrivateFontCollection

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the WithEvents controls that all
    ''' other code uses.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Tells the debugger to step over this method rather than into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, when disposing is True,
            ' and not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placing this call in Finally means the base form is still disposed if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

'*******************************************************************************
'   クラス名: Main
'*******************************************************************************
Partial Public Class Main

#Region "メンバー変数"
    ' ムービー番号1〜3
    Private MovieNumbers As MovieNumber() = New MovieNumber(3) {New MovieNumber, New MovieNumber, New MovieNumber, New MovieNumber}
#End Region

#Region "列挙"
    ''' <summary>再生方法</summary>
    Private Enum emPlayMode
        ''' <summary>通常再生</summary>
        NormalPlay
        ''' <summary>前後再生(MIN)</summary>
        BeforeAndAfterPlayMin
        ''' <summary>前後再生(POINT)</summary>
        BeforeAndAfterPlayPoint
        ''' <summary>Stop</summary>
        [Stop]
        ''' <summary>
        ''' 事象　表示する情報や動画を事象別に絞って再生するモード
        ''' </summary>
        ''' <remarks></remarks>
        EventPlay
    End Enum

#End Region

End Class
