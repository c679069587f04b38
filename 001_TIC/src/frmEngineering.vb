' Declares the controls, menu items, timers and private state fields of an engineering form that
' derives from the Windows Forms Form class. Each control is held in a Friend WithEvents field, so
' any method declared with a Handles clause on that field is attached when the field is assigned
' and detached when it is replaced or set to Nothing. The private fields after the controls hold
' form state and start at their language defaults. The Imports line brings the Utilities.Time
' namespace into scope for unqualified type names in this class.
Imports Utilities.Time

Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' MainMenu and MenuItem are the older Windows Forms menu classes rather than MenuStrip and
    ''' ToolStripMenuItem, so menu handlers respond to MenuItem.Click, and checked state is read
    ''' from MenuItem.Checked.
    ''' </summary>
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    ''' <summary>
    ''' Fields typed from TicControlLibrary, such as TicButton and TicSpinner, follow that library's
    ''' events and value types rather than those of the standard Button and NumericUpDown, so
    ''' handlers written for one kind cannot be moved to the other unchanged.
    ''' </summary>
    Friend WithEvents btnCalibVoltsWrite As TicControlLibrary.TicButton
    Friend WithEvents grpScreenColourSettings As System.Windows.Forms.GroupBox
    Friend WithEvents chIRImageScrollAuthorisation As System.Windows.Forms.CheckBox
    Friend WithEvents chIRColourSchemeAuthorisation As System.Windows.Forms.CheckBox
    Friend WithEvents btnLoadInitFile As System.Windows.Forms.Button
    Friend WithEvents btnGenInitFile As System.Windows.Forms.Button
    ''' <summary>
    ''' Although it is named as a tooltip, this field is a Balloon.NET.Hooks.WindowsHook and not a
    ''' System.Windows.Forms.ToolTip; the separate ToolTip field below is the standard one.
    ''' </summary>
    Friend WithEvents BalloonToolTip As Balloon.NET.Hooks.WindowsHook
    Friend WithEvents chResetColdStarts As System.Windows.Forms.CheckBox
    Friend WithEvents chResetSensorTemp As System.Windows.Forms.CheckBox
    Friend WithEvents mItemSaveFile As System.Windows.Forms.MenuItem
    Friend WithEvents lblCalTemp As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents grpAuthorisation As System.Windows.Forms.GroupBox
    Friend WithEvents txtDeadPixelSummary As System.Windows.Forms.RichTextBox
    Friend WithEvents numTempColWord1 As TicControlLibrary.TicSpinner
    Friend WithEvents numTempColWord3 As TicControlLibrary.TicSpinner
    Friend WithEvents cmdExitCorrection As TicControlLibrary.TicButton
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents btnRestoreFactoryDefaults As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents numHeatsink_too_hot_temp As TicControlLibrary.TicSpinner
    Friend WithEvents numPeltier_too_hot_temp As TicControlLibrary.TicSpinner
    Friend WithEvents mItemRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numTempColWord2 As TicControlLibrary.TicSpinner
    Friend WithEvents numTempColWord0 As TicControlLibrary.TicSpinner
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCalib As System.Windows.Forms.Label
    Friend WithEvents chResetLensTemp As System.Windows.Forms.CheckBox
    Friend WithEvents grpbox As System.Windows.Forms.GroupBox
    Friend WithEvents btnEraseDSP As System.Windows.Forms.Button
    Friend WithEvents mItmLog As System.Windows.Forms.MenuItem
    Friend WithEvents mItmEnableLog As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents chModeSymbolAuthorisation As System.Windows.Forms.CheckBox
    Friend WithEvents btnNetworkApply As TicControlLibrary.TicButton
    Friend WithEvents btnTempSave As TicControlLibrary.TicButton
    Friend WithEvents btnResetAllRecords As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents lblAmbTemp As System.Windows.Forms.Label
    Friend WithEvents grpHisto As System.Windows.Forms.GroupBox
    Friend WithEvents btnSerialNumApply As TicControlLibrary.TicButton
    Friend WithEvents monthCalendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents btnCopyDisplaySettings As System.Windows.Forms.Button
    Friend WithEvents btnDisplayTempWrite As TicControlLibrary.TicButton
    Friend WithEvents grpTempUnits As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnDisplayPermWrite As TicControlLibrary.TicButton
    Friend WithEvents optOpenLens As System.Windows.Forms.RadioButton
    Friend WithEvents lblBrightness As System.Windows.Forms.Label
    Friend WithEvents cmbDisplaySettings As System.Windows.Forms.ComboBox
    Friend WithEvents lblTextColour As System.Windows.Forms.Label
    Friend WithEvents btnApplyLensState As System.Windows.Forms.Button
    Friend WithEvents numCalibColdTemp As TicControlLibrary.TicSpinner
    Friend WithEvents readDeadpix As System.Windows.Forms.Button
    Friend WithEvents lblColourTheme As System.Windows.Forms.Label
    Friend WithEvents numCalibHotTemp As TicControlLibrary.TicSpinner
    Friend WithEvents mItemOpenFile As System.Windows.Forms.MenuItem
    Friend WithEvents tabTimeDate As System.Windows.Forms.TabPage
    Friend WithEvents btnApplyTempSettings As TicControlLibrary.TicButton
    Friend WithEvents grpCurrentTemps As System.Windows.Forms.GroupBox
    Friend WithEvents grpDateTime As System.Windows.Forms.GroupBox
    Friend WithEvents numHumidityResetThreshold As TicControlLibrary.TicSpinner
    Friend WithEvents numHumidityWarningThreshold As TicControlLibrary.TicSpinner
    Friend WithEvents chUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents grpShowOnCameraDisplay As System.Windows.Forms.GroupBox
    Friend WithEvents numMACaddress_byte5_LSB As TicControlLibrary.TicSpinner
    Friend WithEvents optCamera As System.Windows.Forms.RadioButton
    Friend WithEvents btnDspWrite As TicControlLibrary.TicButton
    Friend WithEvents GroupBox39 As System.Windows.Forms.GroupBox
    Friend WithEvents btnModeWrite As TicControlLibrary.TicButton
    Friend WithEvents btnFactoryCal As TicControlLibrary.TicButton
    ''' <summary>
    ''' Hours, minutes and seconds use the standard NumericUpDown, whose Value is a Decimal, so it
    ''' must be converted before it is used as an Integer component of a date or time.
    ''' </summary>
    Friend WithEvents numHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpInt0 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    Friend WithEvents numMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents numIPaddress_byte0_MSB As TicControlLibrary.TicSpinner
    Friend WithEvents GroupBox41 As System.Windows.Forms.GroupBox
    Friend WithEvents numSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents optComputer As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Both timers are System.Windows.Forms.Timer, which raises Tick on the UI thread, so their
    ''' handlers can update controls directly without Invoke. A tick is not raised while the UI
    ''' thread is busy.
    ''' </summary>
    Friend WithEvents timerCursor As System.Windows.Forms.Timer
    Friend WithEvents timerRTC As System.Windows.Forms.Timer
    Friend WithEvents btnSendDateTime As System.Windows.Forms.Button
    Friend WithEvents cmbModeChange As System.Windows.Forms.ComboBox
    Friend WithEvents lblCurrentMode As System.Windows.Forms.Label
    Friend WithEvents optCalIntShort As System.Windows.Forms.RadioButton
    Friend WithEvents numIPaddress_byte1 As TicControlLibrary.TicSpinner
    Friend WithEvents optCalIntLong As System.Windows.Forms.RadioButton
    Friend WithEvents grpInt As System.Windows.Forms.GroupBox
    Friend WithEvents btnChangeMode As System.Windows.Forms.Button
    Friend WithEvents grpChangeMode As System.Windows.Forms.GroupBox
    Friend WithEvents btnModesApply As System.Windows.Forms.Button
    Friend WithEvents cmbModes As System.Windows.Forms.ComboBox
    Friend WithEvents btnModesSensitivity As System.Windows.Forms.Button
    Friend WithEvents numIPaddress_byte2 As TicControlLibrary.TicSpinner
    Friend WithEvents lblModesNotice As System.Windows.Forms.Label
    Friend WithEvents grpModes As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBrightness As System.Windows.Forms.ComboBox
    Friend WithEvents grpMode0 As System.Windows.Forms.GroupBox
    Friend WithEvents chUSDate As System.Windows.Forms.CheckBox
    Friend WithEvents grpBias0 As System.Windows.Forms.GroupBox
    Friend WithEvents grpBias1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpBias2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpBias3 As System.Windows.Forms.GroupBox
    Friend WithEvents numIPaddress_byte3_LSB As TicControlLibrary.TicSpinner
    Friend WithEvents grpInt3 As System.Windows.Forms.GroupBox
    Friend WithEvents grpInt2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpInt1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnUpdateDynCalRate As TicControlLibrary.TicButton

    '***************************************************************************************************
    ' Constants and file objects
    '***************************************************************************************************

    ' Dynamic calibration rate form constants
    Private Const DYNAMIC_RATE_STEPS As Integer = 2

    'ini file
    Private Const INIFILE As String = "Initialisation files"

    ''' <summary>
    ''' Boolean fields start as False, Integer fields start as 0, Point starts as (0, 0), and
    ''' reference fields start as Nothing until they are assigned.
    ''' </summary>
    Private firstLoad As Boolean
    Private pixelLocation As Point
    ''' <summary>
    ''' The field name differs from its type name only in case, and Visual Basic is
    ''' case-insensitive. Within this class, an unqualified rtc or Rtc used in an expression
    ''' therefore refers to this field, which is Nothing until assigned, while in a type position
    ''' such as As or New the name still means the type.
    ''' </summary>
    Private rtc As Rtc
    ''' <summary>
    ''' As with rtc, an unqualified frmViewLog used in an expression binds to this field, not to the
    ''' form type, so a member access through that name fails until an instance has been assigned.
    ''' </summary>
    Private frmViewLog As frmViewLog
    Private wasDisconnected As Boolean
    Private userEnabledHistogram As Boolean
    Private loadIPaddress As Boolean

    ''' <summary>
    ''' The container starts as Nothing, so any code that disposes it must first test it for
    ''' Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Private LocRM As System.Resources.ResourceManager

    Private lastTabPixelCorrection As Boolean

    Private settings As DisplaySettings

    ''' <summary>
    ''' The field starts at 0, so an assigned value of 0 cannot be told apart from the initial
    ''' state.
    ''' </summary>
    Private previousRow As Integer

    ''' <summary>
    ''' Both tables are Nothing until created, so rows and columns can be read only after each table
    ''' has been built.
    ''' </summary>
    Private killPixelTable As DataTable
    Private deadPixelTable As DataTable

    ''' <summary>
    ''' This field holds the zero value of CURSOR_POSITION until it is first assigned.
    ''' </summary>
    Private curCursorDirection As CURSOR_POSITION

End Class
