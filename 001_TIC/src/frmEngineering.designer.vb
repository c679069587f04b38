Partial Class frmEngineering
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        rtc = New Utilities.Time.Rtc()
        wasDisconnected = False
        userEnabledHistogram = False
        loadIPaddress = True
        LocRM = New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
        lastTabPixelCorrection = False
        previousRow = -1
        ToolTip = New System.Windows.Forms.ToolTip()
        firstLoad = True
        InitializeComponent()
        engineeringTab.Controls.Clear()
        engineeringTab.Controls.Add(tabCalibration)
        engineeringTab.Controls.Add(tabTimeDate)
        engineeringTab.Controls.Add(tabDisplaySettings)
        engineeringTab.Controls.Add(tabDSP)
        engineeringTab.Controls.Add(tabPixel)
        engineeringTab.Controls.Add(tabMode)
        engineeringTab.Controls.Add(tabNetwork)
        engineeringTab.Controls.Add(tabSystem)
        engineeringTab.Controls.Add(tabTemp)
        cmbModeChange.SelectedItem = 0
        If Notify.TicCmdObj Is Nothing Then
            MsgBox("Camera not connected." & vbCrLf & "Functionality Disabled.", MsgBoxStyle.Exclamation, "Caught Exception")
            engineeringTab.Enabled = False
        End If
        ToolTip.SetToolTip(killPixDataGrid, "Select to restore Pixel")
        ToolTip.SetToolTip(pnlMoveCursor, "Use the Arrows to move the on Camera Cursor")
        killPixDataGrid.ContextMenu = pixelContextMenu
        engineeringTab.ContextMenu = Me.ContextMenu
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents tabCalibration As System.Windows.Forms.TabPage
    Friend WithEvents tabTemp As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents tabSystem As System.Windows.Forms.TabPage
    Friend WithEvents tabDSP As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents tabMode As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents ch_use_correction_tables As System.Windows.Forms.CheckBox
    Friend WithEvents ch_enable_dead_pixel_correction As System.Windows.Forms.CheckBox
    Friend WithEvents ch_enable_range_optimisation As System.Windows.Forms.CheckBox
    Friend WithEvents rdShort_int_mode_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdLong_int_mode_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdShort_int_mode_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdLong_int_mode_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdShort_int_mode_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdLong_int_mode_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdShort_int_mode_0 As System.Windows.Forms.RadioButton
    Friend WithEvents rdLong_int_mode_0 As System.Windows.Forms.RadioButton
    Friend WithEvents chSensitivity_mode_auto As System.Windows.Forms.CheckBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents lblTarget_temp_first_point As System.Windows.Forms.Label
    Friend WithEvents lblTarget_temp_second_point As System.Windows.Forms.Label
    Friend WithEvents chPeltier_on As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ch_spatialFilterEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents ch_temporalFilterEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents ch_GammaFilterEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents tabPixel As System.Windows.Forms.TabPage
    Friend WithEvents Label51 As System.Windows.Forms.Label
End Class
