' Declares the main window's controls, a camera-capture object and the state fields the rest of
' the form's partial class works with: counters, flags, bitmaps, camera property handles and JPEG
' encoder settings. Field initializers run when a Form1 is constructed, before the constructor
' body calls InitializeComponent to build the controls. Fields marked Shared hold one value for
' the whole program rather than one per form. Dispose releases the designer's component container
' and then always hands off to the base form's cleanup.
Imports System.IO.Ports
Imports TIS.Imaging
Imports System.Threading
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Text
Imports DirectShowLib
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports Astronomy


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in this partial class handle these controls' events
    ''' through Handles clauses. The designer's InitializeComponent is what assigns these fields.
    ''' </summary>
    Friend WithEvents ToolStripButtonZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBoxZoomRatio As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblSnapTimer As System.Windows.Forms.Label
    Friend WithEvents TimerSnap As System.Windows.Forms.Timer
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripMenuItem_edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemViewer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerZoomIn As System.Windows.Forms.Timer
    Friend WithEvents TimerZoomOut As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonReset As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblDaytime As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonZoomPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LabelGain As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonAdvanced As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonViewer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ckbxAutoSeq As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItemUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Created by a field initializer, so the capture object exists before InitializeComponent
    ''' runs. WithEvents lets its events be handled with Handles cam.
    ''' </summary>
    Public WithEvents cam As DSCamCapture = New DSCamCapture()

    Public ImageName As String, SaveFileName As String, FullFileName As String
    ''' <summary>
    ''' Shared, so every Form1 instance and any other code read and write one folder name through
    ''' Form1.FileFolderName.
    ''' </summary>
    Public Shared FileFolderName As String
    Public PicNumber As Integer
    Public networkError As Boolean
    Public Shared FileUploadName As String
    Public FirstSnapshot As Boolean
    Public ErrorMessage As String
    Public ErrorSub As String
    Public showPassword As Boolean
    Public FileNameCheck As Object
    Public Shared dayTime As Boolean
    Public bitMapWidth As Integer
    Public bitmapHeight As Integer
    Public isSnapshot As Boolean
    Public toggleConnect As Integer
    Public camConnectToggle As Integer
    Public vers As String
    Public settingsFolder As String

    Public DarkBitmap As Bitmap
    Public bmap As Bitmap
    Public newBmap As Bitmap
    Public ADU_Average As Double

    ''' <summary>
    ''' Camera property handles from the imaging library. Exposure and gain are private to this
    ''' class, while the colour and white-balance handles are public.
    ''' </summary>
    Private _exposureValue As VCDAbsoluteValueProperty
    Private _exposureAuto As VCDSwitchProperty
    Private _gainValue As VCDAbsoluteValueProperty
    Private _gainAuto As VCDSwitchProperty
    Public _colorSaturation As VCDAbsoluteValueProperty
    Public _colorHue As VCDAbsoluteValueProperty
    Public _autoWhiteBalance As VCDSwitchProperty
    Public _whiteBalanceMode As VCDAbsoluteValueProperty
    Public _whiteBalancePreset As VCDAbsoluteValueProperty
    Public _whiteBalanceTemperaturePreset As VCDAbsoluteValueProperty

    Public camSerialNumber As String
    Public pBarCounter As Integer
    Public TISCamConnected As Boolean
    Public autoExposeFlip As Boolean
    Public myExposureValue As Double
    Public darkFrameRoutine As Boolean
    Public waitCounter As Integer
    Public dsColor As Color
    ''' <summary>
    ''' Captured once at construction as a string with a two-digit month, two-digit day and
    ''' four-digit year, joined by hyphens. It is stored as Object, so it holds the day the form was
    ''' built, not the current day.
    ''' </summary>
    Public dsDate As Object = Format(Now, "MM-dd-yyyy")
    Public prevDate As Object
    Public autoGainCounter As Integer
    Public darkExposureCounter As Integer
    Public ADURange As Integer
    Public GetexpValueCounter As Integer
    Public PedestalValue As Integer
    ''' <summary>
    ''' Starts at 3 on every form instance.
    ''' </summary>
    Public folderDaysCount As Integer = 3
    Public sequenceRunning As Boolean
    Public otherCamConnected As Boolean
    Public nightTimeMovieComplete As Boolean
    Public Shared makingAnomalyMovie As Boolean
    Public Shared darkSubtractCheckBoxValue As Boolean
    Public Shared topFolder As String
    Public zoomFactor As Integer
    Public picBoxDefault As Size
    Public snapCounter As Integer
    Public idleMode As Boolean
    Public daytimeExpBoolean As Boolean
    Public tooltip2 As ToolTip
    ''' <summary>
    ''' Together these four fields set up JPEG saving. The quality key is paired with the value 70
    ''' on a 0 to 100 scale, and the parameter collection is sized for exactly one entry.
    ''' </summary>
    Public myEncoder As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality
    Public myEncoderParameters As New EncoderParameters(1)
    ''' <summary>
    ''' GetEncoder is called while fields are initialized, before InitializeComponent, so it must
    ''' not depend on any control.
    ''' </summary>
    Public jpgEncoder As ImageCodecInfo = GetEncoder(ImageFormat.Jpeg)
    Public myEncoderParameter As New EncoderParameter(myEncoder, 70L)
    Public sunriseScriptBoolean As Boolean
    Public sunsetScriptBoolean As Boolean
    Public userSaturationValue As Double
    Public usrGain As Double
    ''' <summary>
    ''' Starts True, unlike the other Boolean flags here, which default to False.
    ''' </summary>
    Public stopApp As Boolean = True
    Public autoExpCounter As Integer
    Public _fPerSec As Single
    Public placeholderUploaded As Boolean

    ''' <summary>
    ''' InitializeComponent creates and lays out the WithEvents controls, so no control field can be
    ''' used before this line.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose runs even if disposing the
        ' component container throws.
        Try
            ' disposing is False when cleanup comes from the finalizer, and in that case the
            ' managed components are left alone. The null check covers a form whose container was
            ' never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same flag on so the base Form can release its own handle and controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
