Imports TIC
Partial Public Class gui
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(gui))
        Me.ticMainMenu = New System.Windows.Forms.MainMenu
        Me.menuCamera = New System.Windows.Forms.MenuItem
        Me.mItmSetDateTime = New System.Windows.Forms.MenuItem
        Me.mItmDisplaySettings = New System.Windows.Forms.MenuItem
        Me.mnuItm1 = New System.Windows.Forms.MenuItem
        Me.mItmStatusReport = New System.Windows.Forms.MenuItem
        Me.mItmRemoteControl = New System.Windows.Forms.MenuItem
        Me.mItmSplash = New System.Windows.Forms.MenuItem
        Me.mnuItm2 = New System.Windows.Forms.MenuItem
        Me.mItmInfo = New System.Windows.Forms.MenuItem
        Me.mItmFactory = New System.Windows.Forms.MenuItem
        Me.mItmProduction = New System.Windows.Forms.MenuItem
        Me.mItmEngineering = New System.Windows.Forms.MenuItem
        Me.mItmUsbSettings = New System.Windows.Forms.MenuItem
        Me.mItmErrorLookUp = New System.Windows.Forms.MenuItem
        Me.mItmCameraSetup = New System.Windows.Forms.MenuItem
        Me.mnuItemNewSubassembly = New System.Windows.Forms.MenuItem
        Me.mnuItemSealedCamera = New System.Windows.Forms.MenuItem
        Me.mnuItemFinalTest = New System.Windows.Forms.MenuItem
        Me.mnuItemFinalTestLite = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuItemChangeVideoPlayer = New System.Windows.Forms.MenuItem
        Me.mnuFixSenorHeatsinkTemperature = New System.Windows.Forms.MenuItem
        Me.menuHelp = New System.Windows.Forms.MenuItem
        Me.mItmLanguage = New System.Windows.Forms.MenuItem
        Me.mItmEnglish = New System.Windows.Forms.MenuItem
        Me.mItmFrench = New System.Windows.Forms.MenuItem
        Me.mItmGerman = New System.Windows.Forms.MenuItem
        Me.mItmLog = New System.Windows.Forms.MenuItem
        Me.mItmViewLog = New System.Windows.Forms.MenuItem
        Me.mItmEnableLog = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.mItmAbout = New System.Windows.Forms.MenuItem
        Me.imgToolbarList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.statusBar = New System.Windows.Forms.StatusBar
        Me.statusBarConnectInfo = New System.Windows.Forms.StatusBarPanel
        Me.statusBarComms = New System.Windows.Forms.StatusBarPanel
        Me.statusBarProgInfo = New System.Windows.Forms.StatusBarPanel
        Me.statusBarProgress = New System.Windows.Forms.StatusBarPanel
        Me.statusBarCancel = New System.Windows.Forms.StatusBarPanel
        Me.panelDisplay = New System.Windows.Forms.Panel
        Me.imgControlPanel = New System.Windows.Forms.Panel
        Me.grpFileImg = New System.Windows.Forms.GroupBox
        Me.btnClrSelectedThumb = New TicControlLibrary.TicButton
        Me.btnClrThumbs = New TicControlLibrary.TicButton
        Me.btnLoadImgFile = New TicControlLibrary.TicButton
        Me.btnLoadImgFolder = New TicControlLibrary.TicButton
        Me.grpCameraImg = New System.Windows.Forms.GroupBox
        Me.imgNum = New System.Windows.Forms.NumericUpDown
        Me.btnPrevImg = New System.Windows.Forms.Button
        Me.btnNextImg = New System.Windows.Forms.Button
        Me.btnShowImg = New System.Windows.Forms.Button
        Me.btnDelImg = New System.Windows.Forms.Button
        Me.btnDelAll = New System.Windows.Forms.Button
        Me.btnFormatFlash = New System.Windows.Forms.Button
        Me.btnLiveCam = New System.Windows.Forms.Button
        Me.btnShowSplash = New System.Windows.Forms.Button
        Me.btnGetAllImg = New System.Windows.Forms.Button
        Me.btnGetCurrentImg = New System.Windows.Forms.Button
        Me.backPanel = New System.Windows.Forms.Panel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.MenuItem43 = New System.Windows.Forms.MenuItem
        Me.imageList = New System.Windows.Forms.ImageList(Me.components)
        Me.timerEvent = New System.Windows.Forms.Timer(Me.components)
        CType(Me.statusBarConnectInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.statusBarComms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.statusBarProgInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.statusBarProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.statusBarCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.imgControlPanel.SuspendLayout()
        Me.grpFileImg.SuspendLayout()
        Me.grpCameraImg.SuspendLayout()
        CType(Me.imgNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.backPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ticMainMenu
        '
        Me.ticMainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuCamera, Me.mItmFactory, Me.mItmCameraSetup, Me.menuHelp})
        Me.ticMainMenu.RightToLeft = CType(resources.GetObject("ticMainMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'menuCamera
        '
        Me.menuCamera.Enabled = CType(resources.GetObject("menuCamera.Enabled"), Boolean)
        Me.menuCamera.Index = 0
        Me.menuCamera.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmSetDateTime, Me.mItmDisplaySettings, Me.mnuItm1, Me.mItmStatusReport, Me.mItmRemoteControl, Me.mItmSplash, Me.mnuItm2, Me.mItmInfo})
        Me.menuCamera.Shortcut = CType(resources.GetObject("menuCamera.Shortcut"), System.Windows.Forms.Shortcut)
        Me.menuCamera.ShowShortcut = CType(resources.GetObject("menuCamera.ShowShortcut"), Boolean)
        Me.menuCamera.Text = resources.GetString("menuCamera.Text")
        Me.menuCamera.Visible = CType(resources.GetObject("menuCamera.Visible"), Boolean)
        '
        'mItmSetDateTime
        '
        Me.mItmSetDateTime.Enabled = CType(resources.GetObject("mItmSetDateTime.Enabled"), Boolean)
        Me.mItmSetDateTime.Index = 0
        Me.mItmSetDateTime.Shortcut = CType(resources.GetObject("mItmSetDateTime.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmSetDateTime.ShowShortcut = CType(resources.GetObject("mItmSetDateTime.ShowShortcut"), Boolean)
        Me.mItmSetDateTime.Text = resources.GetString("mItmSetDateTime.Text")
        Me.mItmSetDateTime.Visible = CType(resources.GetObject("mItmSetDateTime.Visible"), Boolean)
        '
        'mItmDisplaySettings
        '
        Me.mItmDisplaySettings.Enabled = CType(resources.GetObject("mItmDisplaySettings.Enabled"), Boolean)
        Me.mItmDisplaySettings.Index = 1
        Me.mItmDisplaySettings.Shortcut = CType(resources.GetObject("mItmDisplaySettings.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmDisplaySettings.ShowShortcut = CType(resources.GetObject("mItmDisplaySettings.ShowShortcut"), Boolean)
        Me.mItmDisplaySettings.Text = resources.GetString("mItmDisplaySettings.Text")
        Me.mItmDisplaySettings.Visible = CType(resources.GetObject("mItmDisplaySettings.Visible"), Boolean)
        '
        'mnuItm1
        '
        Me.mnuItm1.Enabled = CType(resources.GetObject("mnuItm1.Enabled"), Boolean)
        Me.mnuItm1.Index = 2
        Me.mnuItm1.Shortcut = CType(resources.GetObject("mnuItm1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItm1.ShowShortcut = CType(resources.GetObject("mnuItm1.ShowShortcut"), Boolean)
        Me.mnuItm1.Text = resources.GetString("mnuItm1.Text")
        Me.mnuItm1.Visible = CType(resources.GetObject("mnuItm1.Visible"), Boolean)
        '
        'mItmStatusReport
        '
        Me.mItmStatusReport.Enabled = CType(resources.GetObject("mItmStatusReport.Enabled"), Boolean)
        Me.mItmStatusReport.Index = 3
        Me.mItmStatusReport.Shortcut = CType(resources.GetObject("mItmStatusReport.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmStatusReport.ShowShortcut = CType(resources.GetObject("mItmStatusReport.ShowShortcut"), Boolean)
        Me.mItmStatusReport.Text = resources.GetString("mItmStatusReport.Text")
        Me.mItmStatusReport.Visible = CType(resources.GetObject("mItmStatusReport.Visible"), Boolean)
        '
        'mItmRemoteControl
        '
        Me.mItmRemoteControl.Enabled = CType(resources.GetObject("mItmRemoteControl.Enabled"), Boolean)
        Me.mItmRemoteControl.Index = 4
        Me.mItmRemoteControl.Shortcut = CType(resources.GetObject("mItmRemoteControl.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmRemoteControl.ShowShortcut = CType(resources.GetObject("mItmRemoteControl.ShowShortcut"), Boolean)
        Me.mItmRemoteControl.Text = resources.GetString("mItmRemoteControl.Text")
        Me.mItmRemoteControl.Visible = CType(resources.GetObject("mItmRemoteControl.Visible"), Boolean)
        '
        'mItmSplash
        '
        Me.mItmSplash.Enabled = CType(resources.GetObject("mItmSplash.Enabled"), Boolean)
        Me.mItmSplash.Index = 5
        Me.mItmSplash.Shortcut = CType(resources.GetObject("mItmSplash.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmSplash.ShowShortcut = CType(resources.GetObject("mItmSplash.ShowShortcut"), Boolean)
        Me.mItmSplash.Text = resources.GetString("mItmSplash.Text")
        Me.mItmSplash.Visible = CType(resources.GetObject("mItmSplash.Visible"), Boolean)
        '
        'mnuItm2
        '
        Me.mnuItm2.Enabled = CType(resources.GetObject("mnuItm2.Enabled"), Boolean)
        Me.mnuItm2.Index = 6
        Me.mnuItm2.Shortcut = CType(resources.GetObject("mnuItm2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItm2.ShowShortcut = CType(resources.GetObject("mnuItm2.ShowShortcut"), Boolean)
        Me.mnuItm2.Text = resources.GetString("mnuItm2.Text")
        Me.mnuItm2.Visible = CType(resources.GetObject("mnuItm2.Visible"), Boolean)
        '
        'mItmInfo
        '
        Me.mItmInfo.Enabled = CType(resources.GetObject("mItmInfo.Enabled"), Boolean)
        Me.mItmInfo.Index = 7
        Me.mItmInfo.Shortcut = CType(resources.GetObject("mItmInfo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmInfo.ShowShortcut = CType(resources.GetObject("mItmInfo.ShowShortcut"), Boolean)
        Me.mItmInfo.Text = resources.GetString("mItmInfo.Text")
        Me.mItmInfo.Visible = CType(resources.GetObject("mItmInfo.Visible"), Boolean)
        '
        'mItmFactory
        '
        Me.mItmFactory.Enabled = CType(resources.GetObject("mItmFactory.Enabled"), Boolean)
        Me.mItmFactory.Index = 1
        Me.mItmFactory.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmProduction, Me.mItmEngineering, Me.mItmUsbSettings, Me.mItmErrorLookUp})
        Me.mItmFactory.Shortcut = CType(resources.GetObject("mItmFactory.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmFactory.ShowShortcut = CType(resources.GetObject("mItmFactory.ShowShortcut"), Boolean)
        Me.mItmFactory.Text = resources.GetString("mItmFactory.Text")
        Me.mItmFactory.Visible = CType(resources.GetObject("mItmFactory.Visible"), Boolean)
        '
        'mItmProduction
        '
        Me.mItmProduction.Enabled = CType(resources.GetObject("mItmProduction.Enabled"), Boolean)
        Me.mItmProduction.Index = 0
        Me.mItmProduction.Shortcut = CType(resources.GetObject("mItmProduction.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmProduction.ShowShortcut = CType(resources.GetObject("mItmProduction.ShowShortcut"), Boolean)
        Me.mItmProduction.Text = resources.GetString("mItmProduction.Text")
        Me.mItmProduction.Visible = CType(resources.GetObject("mItmProduction.Visible"), Boolean)
        '
        'mItmEngineering
        '
        Me.mItmEngineering.Enabled = CType(resources.GetObject("mItmEngineering.Enabled"), Boolean)
        Me.mItmEngineering.Index = 1
        Me.mItmEngineering.Shortcut = CType(resources.GetObject("mItmEngineering.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmEngineering.ShowShortcut = CType(resources.GetObject("mItmEngineering.ShowShortcut"), Boolean)
        Me.mItmEngineering.Text = resources.GetString("mItmEngineering.Text")
        Me.mItmEngineering.Visible = CType(resources.GetObject("mItmEngineering.Visible"), Boolean)
        '
        'mItmUsbSettings
        '
        Me.mItmUsbSettings.Enabled = CType(resources.GetObject("mItmUsbSettings.Enabled"), Boolean)
        Me.mItmUsbSettings.Index = 2
        Me.mItmUsbSettings.Shortcut = CType(resources.GetObject("mItmUsbSettings.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmUsbSettings.ShowShortcut = CType(resources.GetObject("mItmUsbSettings.ShowShortcut"), Boolean)
        Me.mItmUsbSettings.Text = resources.GetString("mItmUsbSettings.Text")
        Me.mItmUsbSettings.Visible = CType(resources.GetObject("mItmUsbSettings.Visible"), Boolean)
        '
        'mItmErrorLookUp
        '
        Me.mItmErrorLookUp.Enabled = CType(resources.GetObject("mItmErrorLookUp.Enabled"), Boolean)
        Me.mItmErrorLookUp.Index = 3
        Me.mItmErrorLookUp.Shortcut = CType(resources.GetObject("mItmErrorLookUp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmErrorLookUp.ShowShortcut = CType(resources.GetObject("mItmErrorLookUp.ShowShortcut"), Boolean)
        Me.mItmErrorLookUp.Text = resources.GetString("mItmErrorLookUp.Text")
        Me.mItmErrorLookUp.Visible = CType(resources.GetObject("mItmErrorLookUp.Visible"), Boolean)
        '
        'mItmCameraSetup
        '
        Me.mItmCameraSetup.Enabled = CType(resources.GetObject("mItmCameraSetup.Enabled"), Boolean)
        Me.mItmCameraSetup.Index = 2
        Me.mItmCameraSetup.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItemNewSubassembly, Me.mnuItemSealedCamera, Me.mnuItemFinalTest, Me.mnuItemFinalTestLite, Me.MenuItem1, Me.mnuItemChangeVideoPlayer, Me.mnuFixSenorHeatsinkTemperature})
        Me.mItmCameraSetup.Shortcut = CType(resources.GetObject("mItmCameraSetup.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmCameraSetup.ShowShortcut = CType(resources.GetObject("mItmCameraSetup.ShowShortcut"), Boolean)
        Me.mItmCameraSetup.Text = resources.GetString("mItmCameraSetup.Text")
        Me.mItmCameraSetup.Visible = CType(resources.GetObject("mItmCameraSetup.Visible"), Boolean)
        '
        'mnuItemNewSubassembly
        '
        Me.mnuItemNewSubassembly.Enabled = CType(resources.GetObject("mnuItemNewSubassembly.Enabled"), Boolean)
        Me.mnuItemNewSubassembly.Index = 0
        Me.mnuItemNewSubassembly.Shortcut = CType(resources.GetObject("mnuItemNewSubassembly.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItemNewSubassembly.ShowShortcut = CType(resources.GetObject("mnuItemNewSubassembly.ShowShortcut"), Boolean)
        Me.mnuItemNewSubassembly.Text = resources.GetString("mnuItemNewSubassembly.Text")
        Me.mnuItemNewSubassembly.Visible = CType(resources.GetObject("mnuItemNewSubassembly.Visible"), Boolean)
        '
        'mnuItemSealedCamera
        '
        Me.mnuItemSealedCamera.Enabled = CType(resources.GetObject("mnuItemSealedCamera.Enabled"), Boolean)
        Me.mnuItemSealedCamera.Index = 1
        Me.mnuItemSealedCamera.Shortcut = CType(resources.GetObject("mnuItemSealedCamera.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItemSealedCamera.ShowShortcut = CType(resources.GetObject("mnuItemSealedCamera.ShowShortcut"), Boolean)
        Me.mnuItemSealedCamera.Text = resources.GetString("mnuItemSealedCamera.Text")
        Me.mnuItemSealedCamera.Visible = CType(resources.GetObject("mnuItemSealedCamera.Visible"), Boolean)
        '
        'mnuItemFinalTest
        '
        Me.mnuItemFinalTest.Enabled = CType(resources.GetObject("mnuItemFinalTest.Enabled"), Boolean)
        Me.mnuItemFinalTest.Index = 2
        Me.mnuItemFinalTest.Shortcut = CType(resources.GetObject("mnuItemFinalTest.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItemFinalTest.ShowShortcut = CType(resources.GetObject("mnuItemFinalTest.ShowShortcut"), Boolean)
        Me.mnuItemFinalTest.Text = resources.GetString("mnuItemFinalTest.Text")
        Me.mnuItemFinalTest.Visible = CType(resources.GetObject("mnuItemFinalTest.Visible"), Boolean)
        '
        'mnuItemFinalTestLite
        '
        Me.mnuItemFinalTestLite.Enabled = CType(resources.GetObject("mnuItemFinalTestLite.Enabled"), Boolean)
        Me.mnuItemFinalTestLite.Index = 3
        Me.mnuItemFinalTestLite.Shortcut = CType(resources.GetObject("mnuItemFinalTestLite.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItemFinalTestLite.ShowShortcut = CType(resources.GetObject("mnuItemFinalTestLite.ShowShortcut"), Boolean)
        Me.mnuItemFinalTestLite.Text = resources.GetString("mnuItemFinalTestLite.Text")
        Me.mnuItemFinalTestLite.Visible = CType(resources.GetObject("mnuItemFinalTestLite.Visible"), Boolean)
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = CType(resources.GetObject("MenuItem1.Enabled"), Boolean)
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Shortcut = CType(resources.GetObject("MenuItem1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem1.ShowShortcut = CType(resources.GetObject("MenuItem1.ShowShortcut"), Boolean)
        Me.MenuItem1.Text = resources.GetString("MenuItem1.Text")
        Me.MenuItem1.Visible = CType(resources.GetObject("MenuItem1.Visible"), Boolean)
        '
        'mnuItemChangeVideoPlayer
        '
        Me.mnuItemChangeVideoPlayer.Enabled = CType(resources.GetObject("mnuItemChangeVideoPlayer.Enabled"), Boolean)
        Me.mnuItemChangeVideoPlayer.Index = 5
        Me.mnuItemChangeVideoPlayer.Shortcut = CType(resources.GetObject("mnuItemChangeVideoPlayer.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuItemChangeVideoPlayer.ShowShortcut = CType(resources.GetObject("mnuItemChangeVideoPlayer.ShowShortcut"), Boolean)
        Me.mnuItemChangeVideoPlayer.Text = resources.GetString("mnuItemChangeVideoPlayer.Text")
        Me.mnuItemChangeVideoPlayer.Visible = CType(resources.GetObject("mnuItemChangeVideoPlayer.Visible"), Boolean)
        '
        'mnuFixSenorHeatsinkTemperature
        '
        Me.mnuFixSenorHeatsinkTemperature.Enabled = CType(resources.GetObject("mnuFixSenorHeatsinkTemperature.Enabled"), Boolean)
        Me.mnuFixSenorHeatsinkTemperature.Index = 6
        Me.mnuFixSenorHeatsinkTemperature.Shortcut = CType(resources.GetObject("mnuFixSenorHeatsinkTemperature.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuFixSenorHeatsinkTemperature.ShowShortcut = CType(resources.GetObject("mnuFixSenorHeatsinkTemperature.ShowShortcut"), Boolean)
        Me.mnuFixSenorHeatsinkTemperature.Text = resources.GetString("mnuFixSenorHeatsinkTemperature.Text")
        Me.mnuFixSenorHeatsinkTemperature.Visible = CType(resources.GetObject("mnuFixSenorHeatsinkTemperature.Visible"), Boolean)
        '
        'menuHelp
        '
        Me.menuHelp.Enabled = CType(resources.GetObject("menuHelp.Enabled"), Boolean)
        Me.menuHelp.Index = 3
        Me.menuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmLanguage, Me.mItmLog, Me.MenuItem25, Me.mItmAbout})
        Me.menuHelp.Shortcut = CType(resources.GetObject("menuHelp.Shortcut"), System.Windows.Forms.Shortcut)
        Me.menuHelp.ShowShortcut = CType(resources.GetObject("menuHelp.ShowShortcut"), Boolean)
        Me.menuHelp.Text = resources.GetString("menuHelp.Text")
        Me.menuHelp.Visible = CType(resources.GetObject("menuHelp.Visible"), Boolean)
        '
        'mItmLanguage
        '
        Me.mItmLanguage.Enabled = CType(resources.GetObject("mItmLanguage.Enabled"), Boolean)
        Me.mItmLanguage.Index = 0
        Me.mItmLanguage.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmEnglish, Me.mItmFrench, Me.mItmGerman})
        Me.mItmLanguage.Shortcut = CType(resources.GetObject("mItmLanguage.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmLanguage.ShowShortcut = CType(resources.GetObject("mItmLanguage.ShowShortcut"), Boolean)
        Me.mItmLanguage.Text = resources.GetString("mItmLanguage.Text")
        Me.mItmLanguage.Visible = CType(resources.GetObject("mItmLanguage.Visible"), Boolean)
        '
        'mItmEnglish
        '
        Me.mItmEnglish.Checked = True
        Me.mItmEnglish.Enabled = CType(resources.GetObject("mItmEnglish.Enabled"), Boolean)
        Me.mItmEnglish.Index = 0
        Me.mItmEnglish.Shortcut = CType(resources.GetObject("mItmEnglish.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmEnglish.ShowShortcut = CType(resources.GetObject("mItmEnglish.ShowShortcut"), Boolean)
        Me.mItmEnglish.Text = resources.GetString("mItmEnglish.Text")
        Me.mItmEnglish.Visible = CType(resources.GetObject("mItmEnglish.Visible"), Boolean)
        '
        'mItmFrench
        '
        Me.mItmFrench.Enabled = CType(resources.GetObject("mItmFrench.Enabled"), Boolean)
        Me.mItmFrench.Index = 1
        Me.mItmFrench.Shortcut = CType(resources.GetObject("mItmFrench.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmFrench.ShowShortcut = CType(resources.GetObject("mItmFrench.ShowShortcut"), Boolean)
        Me.mItmFrench.Text = resources.GetString("mItmFrench.Text")
        Me.mItmFrench.Visible = CType(resources.GetObject("mItmFrench.Visible"), Boolean)
        '
        'mItmGerman
        '
        Me.mItmGerman.Enabled = CType(resources.GetObject("mItmGerman.Enabled"), Boolean)
        Me.mItmGerman.Index = 2
        Me.mItmGerman.Shortcut = CType(resources.GetObject("mItmGerman.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmGerman.ShowShortcut = CType(resources.GetObject("mItmGerman.ShowShortcut"), Boolean)
        Me.mItmGerman.Text = resources.GetString("mItmGerman.Text")
        Me.mItmGerman.Visible = CType(resources.GetObject("mItmGerman.Visible"), Boolean)
        '
        'mItmLog
        '
        Me.mItmLog.Enabled = CType(resources.GetObject("mItmLog.Enabled"), Boolean)
        Me.mItmLog.Index = 1
        Me.mItmLog.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmViewLog, Me.mItmEnableLog})
        Me.mItmLog.Shortcut = CType(resources.GetObject("mItmLog.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmLog.ShowShortcut = CType(resources.GetObject("mItmLog.ShowShortcut"), Boolean)
        Me.mItmLog.Text = resources.GetString("mItmLog.Text")
        Me.mItmLog.Visible = CType(resources.GetObject("mItmLog.Visible"), Boolean)
        '
        'mItmViewLog
        '
        Me.mItmViewLog.Enabled = CType(resources.GetObject("mItmViewLog.Enabled"), Boolean)
        Me.mItmViewLog.Index = 0
        Me.mItmViewLog.Shortcut = CType(resources.GetObject("mItmViewLog.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmViewLog.ShowShortcut = CType(resources.GetObject("mItmViewLog.ShowShortcut"), Boolean)
        Me.mItmViewLog.Text = resources.GetString("mItmViewLog.Text")
        Me.mItmViewLog.Visible = CType(resources.GetObject("mItmViewLog.Visible"), Boolean)
        '
        'mItmEnableLog
        '
        Me.mItmEnableLog.Enabled = CType(resources.GetObject("mItmEnableLog.Enabled"), Boolean)
        Me.mItmEnableLog.Index = 1
        Me.mItmEnableLog.Shortcut = CType(resources.GetObject("mItmEnableLog.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmEnableLog.ShowShortcut = CType(resources.GetObject("mItmEnableLog.ShowShortcut"), Boolean)
        Me.mItmEnableLog.Text = resources.GetString("mItmEnableLog.Text")
        Me.mItmEnableLog.Visible = CType(resources.GetObject("mItmEnableLog.Visible"), Boolean)
        '
        'MenuItem25
        '
        Me.MenuItem25.Enabled = CType(resources.GetObject("MenuItem25.Enabled"), Boolean)
        Me.MenuItem25.Index = 2
        Me.MenuItem25.Shortcut = CType(resources.GetObject("MenuItem25.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem25.ShowShortcut = CType(resources.GetObject("MenuItem25.ShowShortcut"), Boolean)
        Me.MenuItem25.Text = resources.GetString("MenuItem25.Text")
        Me.MenuItem25.Visible = CType(resources.GetObject("MenuItem25.Visible"), Boolean)
        '
        'mItmAbout
        '
        Me.mItmAbout.Enabled = CType(resources.GetObject("mItmAbout.Enabled"), Boolean)
        Me.mItmAbout.Index = 3
        Me.mItmAbout.Shortcut = CType(resources.GetObject("mItmAbout.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mItmAbout.ShowShortcut = CType(resources.GetObject("mItmAbout.ShowShortcut"), Boolean)
        Me.mItmAbout.Text = resources.GetString("mItmAbout.Text")
        Me.mItmAbout.Visible = CType(resources.GetObject("mItmAbout.Visible"), Boolean)
        '
        'imgToolbarList
        '
        Me.imgToolbarList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgToolbarList.ImageSize = (CType(resources.GetObject("imgToolbarList.ImageSize"), System.Drawing.Size))
        Me.imgToolbarList.ImageStream = CType(resources.GetObject("imgToolbarList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgToolbarList.TransparentColor = System.Drawing.Color.Transparent
        '
        'statusBar
        '
        Me.statusBar.AccessibleDescription = resources.GetString("statusBar.AccessibleDescription")
        Me.statusBar.AccessibleName = resources.GetString("statusBar.AccessibleName")
        Me.statusBar.Anchor = CType(resources.GetObject("statusBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.statusBar.BackgroundImage = CType(resources.GetObject("statusBar.BackgroundImage"), System.Drawing.Image)
        Me.statusBar.Dock = CType(resources.GetObject("statusBar.Dock"), System.Windows.Forms.DockStyle)
        Me.statusBar.Enabled = CType(resources.GetObject("statusBar.Enabled"), Boolean)
        Me.statusBar.Font = CType(resources.GetObject("statusBar.Font"), System.Drawing.Font)
        Me.statusBar.ImeMode = CType(resources.GetObject("statusBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.statusBar.Location = (CType(resources.GetObject("statusBar.Location"), System.Drawing.Point))
        Me.statusBar.Name = "statusBar"
        Me.statusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.statusBarConnectInfo, Me.statusBarComms, Me.statusBarProgInfo, Me.statusBarProgress, Me.statusBarCancel})
        Me.statusBar.RightToLeft = CType(resources.GetObject("statusBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.statusBar.ShowPanels = True
        Me.statusBar.Size = (CType(resources.GetObject("statusBar.Size"), System.Drawing.Size))
        Me.statusBar.TabIndex = CType(resources.GetObject("statusBar.TabIndex"), Integer)
        Me.statusBar.Text = resources.GetString("statusBar.Text")
        Me.ToolTip.SetToolTip(Me.statusBar, resources.GetString("statusBar.ToolTip"))
        Me.statusBar.Visible = CType(resources.GetObject("statusBar.Visible"), Boolean)
        '
        'statusBarConnectInfo
        '
        Me.statusBarConnectInfo.Alignment = CType(resources.GetObject("statusBarConnectInfo.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.statusBarConnectInfo.Icon = CType(resources.GetObject("statusBarConnectInfo.Icon"), System.Drawing.Icon)
        Me.statusBarConnectInfo.MinWidth = CType(resources.GetObject("statusBarConnectInfo.MinWidth"), Integer)
        Me.statusBarConnectInfo.Text = resources.GetString("statusBarConnectInfo.Text")
        Me.statusBarConnectInfo.ToolTipText = resources.GetString("statusBarConnectInfo.ToolTipText")
        Me.statusBarConnectInfo.Width = CType(resources.GetObject("statusBarConnectInfo.Width"), Integer)
        '
        'statusBarComms
        '
        Me.statusBarComms.Alignment = CType(resources.GetObject("statusBarComms.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.statusBarComms.Icon = CType(resources.GetObject("statusBarComms.Icon"), System.Drawing.Icon)
        Me.statusBarComms.MinWidth = CType(resources.GetObject("statusBarComms.MinWidth"), Integer)
        Me.statusBarComms.Text = resources.GetString("statusBarComms.Text")
        Me.statusBarComms.ToolTipText = resources.GetString("statusBarComms.ToolTipText")
        Me.statusBarComms.Width = CType(resources.GetObject("statusBarComms.Width"), Integer)
        '
        'statusBarProgInfo
        '
        Me.statusBarProgInfo.Alignment = CType(resources.GetObject("statusBarProgInfo.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.statusBarProgInfo.Icon = CType(resources.GetObject("statusBarProgInfo.Icon"), System.Drawing.Icon)
        Me.statusBarProgInfo.MinWidth = CType(resources.GetObject("statusBarProgInfo.MinWidth"), Integer)
        Me.statusBarProgInfo.Text = resources.GetString("statusBarProgInfo.Text")
        Me.statusBarProgInfo.ToolTipText = resources.GetString("statusBarProgInfo.ToolTipText")
        Me.statusBarProgInfo.Width = CType(resources.GetObject("statusBarProgInfo.Width"), Integer)
        '
        'statusBarProgress
        '
        Me.statusBarProgress.Alignment = CType(resources.GetObject("statusBarProgress.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.statusBarProgress.Icon = CType(resources.GetObject("statusBarProgress.Icon"), System.Drawing.Icon)
        Me.statusBarProgress.MinWidth = CType(resources.GetObject("statusBarProgress.MinWidth"), Integer)
        Me.statusBarProgress.Text = resources.GetString("statusBarProgress.Text")
        Me.statusBarProgress.ToolTipText = resources.GetString("statusBarProgress.ToolTipText")
        Me.statusBarProgress.Width = CType(resources.GetObject("statusBarProgress.Width"), Integer)
        '
        'statusBarCancel
        '
        Me.statusBarCancel.Alignment = CType(resources.GetObject("statusBarCancel.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.statusBarCancel.Icon = CType(resources.GetObject("statusBarCancel.Icon"), System.Drawing.Icon)
        Me.statusBarCancel.MinWidth = CType(resources.GetObject("statusBarCancel.MinWidth"), Integer)
        Me.statusBarCancel.Text = resources.GetString("statusBarCancel.Text")
        Me.statusBarCancel.ToolTipText = resources.GetString("statusBarCancel.ToolTipText")
        Me.statusBarCancel.Width = CType(resources.GetObject("statusBarCancel.Width"), Integer)
        '
        'panelDisplay
        '
        Me.panelDisplay.AccessibleDescription = resources.GetString("panelDisplay.AccessibleDescription")
        Me.panelDisplay.AccessibleName = resources.GetString("panelDisplay.AccessibleName")
        Me.panelDisplay.Anchor = CType(resources.GetObject("panelDisplay.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.panelDisplay.AutoScroll = CType(resources.GetObject("panelDisplay.AutoScroll"), Boolean)
        Me.panelDisplay.AutoScrollMargin = (CType(resources.GetObject("panelDisplay.AutoScrollMargin"), System.Drawing.Size))
        Me.panelDisplay.AutoScrollMinSize = (CType(resources.GetObject("panelDisplay.AutoScrollMinSize"), System.Drawing.Size))
        Me.panelDisplay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelDisplay.BackgroundImage = CType(resources.GetObject("panelDisplay.BackgroundImage"), System.Drawing.Image)
        Me.panelDisplay.Dock = CType(resources.GetObject("panelDisplay.Dock"), System.Windows.Forms.DockStyle)
        Me.panelDisplay.Enabled = CType(resources.GetObject("panelDisplay.Enabled"), Boolean)
        Me.panelDisplay.Font = CType(resources.GetObject("panelDisplay.Font"), System.Drawing.Font)
        Me.panelDisplay.ImeMode = CType(resources.GetObject("panelDisplay.ImeMode"), System.Windows.Forms.ImeMode)
        Me.panelDisplay.Location = (CType(resources.GetObject("panelDisplay.Location"), System.Drawing.Point))
        Me.panelDisplay.Name = "panelDisplay"
        Me.panelDisplay.RightToLeft = CType(resources.GetObject("panelDisplay.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.panelDisplay.Size = (CType(resources.GetObject("panelDisplay.Size"), System.Drawing.Size))
        Me.panelDisplay.TabIndex = CType(resources.GetObject("panelDisplay.TabIndex"), Integer)
        Me.panelDisplay.Text = resources.GetString("panelDisplay.Text")
        Me.ToolTip.SetToolTip(Me.panelDisplay, resources.GetString("panelDisplay.ToolTip"))
        Me.panelDisplay.Visible = CType(resources.GetObject("panelDisplay.Visible"), Boolean)
        '
        'imgControlPanel
        '
        Me.imgControlPanel.AccessibleDescription = resources.GetString("imgControlPanel.AccessibleDescription")
        Me.imgControlPanel.AccessibleName = resources.GetString("imgControlPanel.AccessibleName")
        Me.imgControlPanel.Anchor = CType(resources.GetObject("imgControlPanel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.imgControlPanel.AutoScroll = CType(resources.GetObject("imgControlPanel.AutoScroll"), Boolean)
        Me.imgControlPanel.AutoScrollMargin = (CType(resources.GetObject("imgControlPanel.AutoScrollMargin"), System.Drawing.Size))
        Me.imgControlPanel.AutoScrollMinSize = (CType(resources.GetObject("imgControlPanel.AutoScrollMinSize"), System.Drawing.Size))
        Me.imgControlPanel.BackColor = System.Drawing.Color.White
        Me.imgControlPanel.BackgroundImage = CType(resources.GetObject("imgControlPanel.BackgroundImage"), System.Drawing.Image)
        Me.imgControlPanel.Controls.Add(Me.grpFileImg)
        Me.imgControlPanel.Controls.Add(Me.grpCameraImg)
        Me.imgControlPanel.Dock = CType(resources.GetObject("imgControlPanel.Dock"), System.Windows.Forms.DockStyle)
        Me.imgControlPanel.Enabled = CType(resources.GetObject("imgControlPanel.Enabled"), Boolean)
        Me.imgControlPanel.Font = CType(resources.GetObject("imgControlPanel.Font"), System.Drawing.Font)
        Me.imgControlPanel.ImeMode = CType(resources.GetObject("imgControlPanel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.imgControlPanel.Location = (CType(resources.GetObject("imgControlPanel.Location"), System.Drawing.Point))
        Me.imgControlPanel.Name = "imgControlPanel"
        Me.imgControlPanel.RightToLeft = CType(resources.GetObject("imgControlPanel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.imgControlPanel.Size = (CType(resources.GetObject("imgControlPanel.Size"), System.Drawing.Size))
        Me.imgControlPanel.TabIndex = CType(resources.GetObject("imgControlPanel.TabIndex"), Integer)
        Me.imgControlPanel.Text = resources.GetString("imgControlPanel.Text")
        Me.ToolTip.SetToolTip(Me.imgControlPanel, resources.GetString("imgControlPanel.ToolTip"))
        Me.imgControlPanel.Visible = CType(resources.GetObject("imgControlPanel.Visible"), Boolean)
        '
        'grpFileImg
        '
        Me.grpFileImg.AccessibleDescription = resources.GetString("grpFileImg.AccessibleDescription")
        Me.grpFileImg.AccessibleName = resources.GetString("grpFileImg.AccessibleName")
        Me.grpFileImg.Anchor = CType(resources.GetObject("grpFileImg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpFileImg.BackgroundImage = CType(resources.GetObject("grpFileImg.BackgroundImage"), System.Drawing.Image)
        Me.grpFileImg.Controls.Add(Me.btnClrSelectedThumb)
        Me.grpFileImg.Controls.Add(Me.btnClrThumbs)
        Me.grpFileImg.Controls.Add(Me.btnLoadImgFile)
        Me.grpFileImg.Controls.Add(Me.btnLoadImgFolder)
        Me.grpFileImg.Dock = CType(resources.GetObject("grpFileImg.Dock"), System.Windows.Forms.DockStyle)
        Me.grpFileImg.Enabled = CType(resources.GetObject("grpFileImg.Enabled"), Boolean)
        Me.grpFileImg.Font = CType(resources.GetObject("grpFileImg.Font"), System.Drawing.Font)
        Me.grpFileImg.ImeMode = CType(resources.GetObject("grpFileImg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpFileImg.Location = (CType(resources.GetObject("grpFileImg.Location"), System.Drawing.Point))
        Me.grpFileImg.Name = "grpFileImg"
        Me.grpFileImg.RightToLeft = CType(resources.GetObject("grpFileImg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpFileImg.Size = (CType(resources.GetObject("grpFileImg.Size"), System.Drawing.Size))
        Me.grpFileImg.TabIndex = CType(resources.GetObject("grpFileImg.TabIndex"), Integer)
        Me.grpFileImg.TabStop = False
        Me.grpFileImg.Text = resources.GetString("grpFileImg.Text")
        Me.ToolTip.SetToolTip(Me.grpFileImg, resources.GetString("grpFileImg.ToolTip"))
        Me.grpFileImg.Visible = CType(resources.GetObject("grpFileImg.Visible"), Boolean)
        '
        'btnClrSelectedThumb
        '
        Me.btnClrSelectedThumb.AccessibleDescription = resources.GetString("btnClrSelectedThumb.AccessibleDescription")
        Me.btnClrSelectedThumb.AccessibleName = resources.GetString("btnClrSelectedThumb.AccessibleName")
        Me.btnClrSelectedThumb.Anchor = CType(resources.GetObject("btnClrSelectedThumb.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClrSelectedThumb.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnClrSelectedThumb.BackgroundImage = CType(resources.GetObject("btnClrSelectedThumb.BackgroundImage"), System.Drawing.Image)
        Me.btnClrSelectedThumb.BalloonContent = Nothing
        Me.btnClrSelectedThumb.BalloonTitle = Nothing
        Me.btnClrSelectedThumb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClrSelectedThumb.Dock = CType(resources.GetObject("btnClrSelectedThumb.Dock"), System.Windows.Forms.DockStyle)
        Me.btnClrSelectedThumb.Enabled = CType(resources.GetObject("btnClrSelectedThumb.Enabled"), Boolean)
        Me.btnClrSelectedThumb.FlatStyle = CType(resources.GetObject("btnClrSelectedThumb.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnClrSelectedThumb.Font = CType(resources.GetObject("btnClrSelectedThumb.Font"), System.Drawing.Font)
        Me.btnClrSelectedThumb.Image = CType(resources.GetObject("btnClrSelectedThumb.Image"), System.Drawing.Image)
        Me.btnClrSelectedThumb.ImageAlign = CType(resources.GetObject("btnClrSelectedThumb.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnClrSelectedThumb.ImageIndex = CType(resources.GetObject("btnClrSelectedThumb.ImageIndex"), Integer)
        Me.btnClrSelectedThumb.ImeMode = CType(resources.GetObject("btnClrSelectedThumb.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnClrSelectedThumb.Location = (CType(resources.GetObject("btnClrSelectedThumb.Location"), System.Drawing.Point))
        Me.btnClrSelectedThumb.Name = "btnClrSelectedThumb"
        Me.btnClrSelectedThumb.RightToLeft = CType(resources.GetObject("btnClrSelectedThumb.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnClrSelectedThumb.Size = (CType(resources.GetObject("btnClrSelectedThumb.Size"), System.Drawing.Size))
        Me.btnClrSelectedThumb.TabIndex = CType(resources.GetObject("btnClrSelectedThumb.TabIndex"), Integer)
        Me.btnClrSelectedThumb.Text = resources.GetString("btnClrSelectedThumb.Text")
        Me.btnClrSelectedThumb.TextAlign = CType(resources.GetObject("btnClrSelectedThumb.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnClrSelectedThumb, resources.GetString("btnClrSelectedThumb.ToolTip"))
        Me.btnClrSelectedThumb.Visible = CType(resources.GetObject("btnClrSelectedThumb.Visible"), Boolean)
        '
        'btnClrThumbs
        '
        Me.btnClrThumbs.AccessibleDescription = resources.GetString("btnClrThumbs.AccessibleDescription")
        Me.btnClrThumbs.AccessibleName = resources.GetString("btnClrThumbs.AccessibleName")
        Me.btnClrThumbs.Anchor = CType(resources.GetObject("btnClrThumbs.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClrThumbs.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnClrThumbs.BackgroundImage = CType(resources.GetObject("btnClrThumbs.BackgroundImage"), System.Drawing.Image)
        Me.btnClrThumbs.BalloonContent = Nothing
        Me.btnClrThumbs.BalloonTitle = Nothing
        Me.btnClrThumbs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClrThumbs.Dock = CType(resources.GetObject("btnClrThumbs.Dock"), System.Windows.Forms.DockStyle)
        Me.btnClrThumbs.Enabled = CType(resources.GetObject("btnClrThumbs.Enabled"), Boolean)
        Me.btnClrThumbs.FlatStyle = CType(resources.GetObject("btnClrThumbs.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnClrThumbs.Font = CType(resources.GetObject("btnClrThumbs.Font"), System.Drawing.Font)
        Me.btnClrThumbs.Image = CType(resources.GetObject("btnClrThumbs.Image"), System.Drawing.Image)
        Me.btnClrThumbs.ImageAlign = CType(resources.GetObject("btnClrThumbs.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnClrThumbs.ImageIndex = CType(resources.GetObject("btnClrThumbs.ImageIndex"), Integer)
        Me.btnClrThumbs.ImeMode = CType(resources.GetObject("btnClrThumbs.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnClrThumbs.Location = (CType(resources.GetObject("btnClrThumbs.Location"), System.Drawing.Point))
        Me.btnClrThumbs.Name = "btnClrThumbs"
        Me.btnClrThumbs.RightToLeft = CType(resources.GetObject("btnClrThumbs.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnClrThumbs.Size = (CType(resources.GetObject("btnClrThumbs.Size"), System.Drawing.Size))
        Me.btnClrThumbs.TabIndex = CType(resources.GetObject("btnClrThumbs.TabIndex"), Integer)
        Me.btnClrThumbs.Text = resources.GetString("btnClrThumbs.Text")
        Me.btnClrThumbs.TextAlign = CType(resources.GetObject("btnClrThumbs.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnClrThumbs, resources.GetString("btnClrThumbs.ToolTip"))
        Me.btnClrThumbs.Visible = CType(resources.GetObject("btnClrThumbs.Visible"), Boolean)
        '
        'btnLoadImgFile
        '
        Me.btnLoadImgFile.AccessibleDescription = resources.GetString("btnLoadImgFile.AccessibleDescription")
        Me.btnLoadImgFile.AccessibleName = resources.GetString("btnLoadImgFile.AccessibleName")
        Me.btnLoadImgFile.Anchor = CType(resources.GetObject("btnLoadImgFile.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnLoadImgFile.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnLoadImgFile.BackgroundImage = CType(resources.GetObject("btnLoadImgFile.BackgroundImage"), System.Drawing.Image)
        Me.btnLoadImgFile.BalloonContent = Nothing
        Me.btnLoadImgFile.BalloonTitle = Nothing
        Me.btnLoadImgFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoadImgFile.Dock = CType(resources.GetObject("btnLoadImgFile.Dock"), System.Windows.Forms.DockStyle)
        Me.btnLoadImgFile.Enabled = CType(resources.GetObject("btnLoadImgFile.Enabled"), Boolean)
        Me.btnLoadImgFile.FlatStyle = CType(resources.GetObject("btnLoadImgFile.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnLoadImgFile.Font = CType(resources.GetObject("btnLoadImgFile.Font"), System.Drawing.Font)
        Me.btnLoadImgFile.Image = CType(resources.GetObject("btnLoadImgFile.Image"), System.Drawing.Image)
        Me.btnLoadImgFile.ImageAlign = CType(resources.GetObject("btnLoadImgFile.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnLoadImgFile.ImageIndex = CType(resources.GetObject("btnLoadImgFile.ImageIndex"), Integer)
        Me.btnLoadImgFile.ImeMode = CType(resources.GetObject("btnLoadImgFile.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnLoadImgFile.Location = (CType(resources.GetObject("btnLoadImgFile.Location"), System.Drawing.Point))
        Me.btnLoadImgFile.Name = "btnLoadImgFile"
        Me.btnLoadImgFile.RightToLeft = CType(resources.GetObject("btnLoadImgFile.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnLoadImgFile.Size = (CType(resources.GetObject("btnLoadImgFile.Size"), System.Drawing.Size))
        Me.btnLoadImgFile.TabIndex = CType(resources.GetObject("btnLoadImgFile.TabIndex"), Integer)
        Me.btnLoadImgFile.Text = resources.GetString("btnLoadImgFile.Text")
        Me.btnLoadImgFile.TextAlign = CType(resources.GetObject("btnLoadImgFile.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnLoadImgFile, resources.GetString("btnLoadImgFile.ToolTip"))
        Me.btnLoadImgFile.Visible = CType(resources.GetObject("btnLoadImgFile.Visible"), Boolean)
        '
        'btnLoadImgFolder
        '
        Me.btnLoadImgFolder.AccessibleDescription = resources.GetString("btnLoadImgFolder.AccessibleDescription")
        Me.btnLoadImgFolder.AccessibleName = resources.GetString("btnLoadImgFolder.AccessibleName")
        Me.btnLoadImgFolder.Anchor = CType(resources.GetObject("btnLoadImgFolder.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnLoadImgFolder.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnLoadImgFolder.BackgroundImage = CType(resources.GetObject("btnLoadImgFolder.BackgroundImage"), System.Drawing.Image)
        Me.btnLoadImgFolder.BalloonContent = Nothing
        Me.btnLoadImgFolder.BalloonTitle = Nothing
        Me.btnLoadImgFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoadImgFolder.Dock = CType(resources.GetObject("btnLoadImgFolder.Dock"), System.Windows.Forms.DockStyle)
        Me.btnLoadImgFolder.Enabled = CType(resources.GetObject("btnLoadImgFolder.Enabled"), Boolean)
        Me.btnLoadImgFolder.FlatStyle = CType(resources.GetObject("btnLoadImgFolder.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnLoadImgFolder.Font = CType(resources.GetObject("btnLoadImgFolder.Font"), System.Drawing.Font)
        Me.btnLoadImgFolder.Image = CType(resources.GetObject("btnLoadImgFolder.Image"), System.Drawing.Image)
        Me.btnLoadImgFolder.ImageAlign = CType(resources.GetObject("btnLoadImgFolder.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnLoadImgFolder.ImageIndex = CType(resources.GetObject("btnLoadImgFolder.ImageIndex"), Integer)
        Me.btnLoadImgFolder.ImeMode = CType(resources.GetObject("btnLoadImgFolder.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnLoadImgFolder.Location = (CType(resources.GetObject("btnLoadImgFolder.Location"), System.Drawing.Point))
        Me.btnLoadImgFolder.Name = "btnLoadImgFolder"
        Me.btnLoadImgFolder.RightToLeft = CType(resources.GetObject("btnLoadImgFolder.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnLoadImgFolder.Size = (CType(resources.GetObject("btnLoadImgFolder.Size"), System.Drawing.Size))
        Me.btnLoadImgFolder.TabIndex = CType(resources.GetObject("btnLoadImgFolder.TabIndex"), Integer)
        Me.btnLoadImgFolder.Text = resources.GetString("btnLoadImgFolder.Text")
        Me.btnLoadImgFolder.TextAlign = CType(resources.GetObject("btnLoadImgFolder.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnLoadImgFolder, resources.GetString("btnLoadImgFolder.ToolTip"))
        Me.btnLoadImgFolder.Visible = CType(resources.GetObject("btnLoadImgFolder.Visible"), Boolean)
        '
        'grpCameraImg
        '
        Me.grpCameraImg.AccessibleDescription = resources.GetString("grpCameraImg.AccessibleDescription")
        Me.grpCameraImg.AccessibleName = resources.GetString("grpCameraImg.AccessibleName")
        Me.grpCameraImg.Anchor = CType(resources.GetObject("grpCameraImg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpCameraImg.BackgroundImage = CType(resources.GetObject("grpCameraImg.BackgroundImage"), System.Drawing.Image)
        Me.grpCameraImg.Controls.Add(Me.imgNum)
        Me.grpCameraImg.Controls.Add(Me.btnPrevImg)
        Me.grpCameraImg.Controls.Add(Me.btnNextImg)
        Me.grpCameraImg.Controls.Add(Me.btnShowImg)
        Me.grpCameraImg.Controls.Add(Me.btnDelImg)
        Me.grpCameraImg.Controls.Add(Me.btnDelAll)
        Me.grpCameraImg.Controls.Add(Me.btnFormatFlash)
        Me.grpCameraImg.Controls.Add(Me.btnLiveCam)
        Me.grpCameraImg.Controls.Add(Me.btnShowSplash)
        Me.grpCameraImg.Controls.Add(Me.btnGetAllImg)
        Me.grpCameraImg.Controls.Add(Me.btnGetCurrentImg)
        Me.grpCameraImg.Dock = CType(resources.GetObject("grpCameraImg.Dock"), System.Windows.Forms.DockStyle)
        Me.grpCameraImg.Enabled = CType(resources.GetObject("grpCameraImg.Enabled"), Boolean)
        Me.grpCameraImg.Font = CType(resources.GetObject("grpCameraImg.Font"), System.Drawing.Font)
        Me.grpCameraImg.ImeMode = CType(resources.GetObject("grpCameraImg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpCameraImg.Location = (CType(resources.GetObject("grpCameraImg.Location"), System.Drawing.Point))
        Me.grpCameraImg.Name = "grpCameraImg"
        Me.grpCameraImg.RightToLeft = CType(resources.GetObject("grpCameraImg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpCameraImg.Size = (CType(resources.GetObject("grpCameraImg.Size"), System.Drawing.Size))
        Me.grpCameraImg.TabIndex = CType(resources.GetObject("grpCameraImg.TabIndex"), Integer)
        Me.grpCameraImg.TabStop = False
        Me.grpCameraImg.Text = resources.GetString("grpCameraImg.Text")
        Me.ToolTip.SetToolTip(Me.grpCameraImg, resources.GetString("grpCameraImg.ToolTip"))
        Me.grpCameraImg.Visible = CType(resources.GetObject("grpCameraImg.Visible"), Boolean)
        '
        'imgNum
        '
        Me.imgNum.AccessibleDescription = resources.GetString("imgNum.AccessibleDescription")
        Me.imgNum.AccessibleName = resources.GetString("imgNum.AccessibleName")
        Me.imgNum.Anchor = CType(resources.GetObject("imgNum.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.imgNum.BackColor = System.Drawing.Color.LightSteelBlue
        Me.imgNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgNum.Dock = CType(resources.GetObject("imgNum.Dock"), System.Windows.Forms.DockStyle)
        Me.imgNum.Enabled = CType(resources.GetObject("imgNum.Enabled"), Boolean)
        Me.imgNum.Font = CType(resources.GetObject("imgNum.Font"), System.Drawing.Font)
        Me.imgNum.ImeMode = CType(resources.GetObject("imgNum.ImeMode"), System.Windows.Forms.ImeMode)
        Me.imgNum.Location = (CType(resources.GetObject("imgNum.Location"), System.Drawing.Point))
        Me.imgNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.imgNum.Name = "imgNum"
        Me.imgNum.RightToLeft = CType(resources.GetObject("imgNum.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.imgNum.Size = (CType(resources.GetObject("imgNum.Size"), System.Drawing.Size))
        Me.imgNum.TabIndex = CType(resources.GetObject("imgNum.TabIndex"), Integer)
        Me.imgNum.TextAlign = CType(resources.GetObject("imgNum.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.imgNum.ThousandsSeparator = CType(resources.GetObject("imgNum.ThousandsSeparator"), Boolean)
        Me.ToolTip.SetToolTip(Me.imgNum, resources.GetString("imgNum.ToolTip"))
        Me.imgNum.UpDownAlign = CType(resources.GetObject("imgNum.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.imgNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.imgNum.Visible = CType(resources.GetObject("imgNum.Visible"), Boolean)
        '
        'btnPrevImg
        '
        Me.btnPrevImg.AccessibleDescription = resources.GetString("btnPrevImg.AccessibleDescription")
        Me.btnPrevImg.AccessibleName = resources.GetString("btnPrevImg.AccessibleName")
        Me.btnPrevImg.Anchor = CType(resources.GetObject("btnPrevImg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnPrevImg.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnPrevImg.BackgroundImage = CType(resources.GetObject("btnPrevImg.BackgroundImage"), System.Drawing.Image)
        Me.btnPrevImg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrevImg.Dock = CType(resources.GetObject("btnPrevImg.Dock"), System.Windows.Forms.DockStyle)
        Me.btnPrevImg.Enabled = CType(resources.GetObject("btnPrevImg.Enabled"), Boolean)
        Me.btnPrevImg.FlatStyle = CType(resources.GetObject("btnPrevImg.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnPrevImg.Font = CType(resources.GetObject("btnPrevImg.Font"), System.Drawing.Font)
        Me.btnPrevImg.Image = CType(resources.GetObject("btnPrevImg.Image"), System.Drawing.Image)
        Me.btnPrevImg.ImageAlign = CType(resources.GetObject("btnPrevImg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnPrevImg.ImageIndex = CType(resources.GetObject("btnPrevImg.ImageIndex"), Integer)
        Me.btnPrevImg.ImeMode = CType(resources.GetObject("btnPrevImg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnPrevImg.Location = (CType(resources.GetObject("btnPrevImg.Location"), System.Drawing.Point))
        Me.btnPrevImg.Name = "btnPrevImg"
        Me.btnPrevImg.RightToLeft = CType(resources.GetObject("btnPrevImg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnPrevImg.Size = (CType(resources.GetObject("btnPrevImg.Size"), System.Drawing.Size))
        Me.btnPrevImg.TabIndex = CType(resources.GetObject("btnPrevImg.TabIndex"), Integer)
        Me.btnPrevImg.Text = resources.GetString("btnPrevImg.Text")
        Me.btnPrevImg.TextAlign = CType(resources.GetObject("btnPrevImg.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnPrevImg, resources.GetString("btnPrevImg.ToolTip"))
        Me.btnPrevImg.Visible = CType(resources.GetObject("btnPrevImg.Visible"), Boolean)
        '
        'btnNextImg
        '
        Me.btnNextImg.AccessibleDescription = resources.GetString("btnNextImg.AccessibleDescription")
        Me.btnNextImg.AccessibleName = resources.GetString("btnNextImg.AccessibleName")
        Me.btnNextImg.Anchor = CType(resources.GetObject("btnNextImg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnNextImg.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnNextImg.BackgroundImage = CType(resources.GetObject("btnNextImg.BackgroundImage"), System.Drawing.Image)
        Me.btnNextImg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNextImg.Dock = CType(resources.GetObject("btnNextImg.Dock"), System.Windows.Forms.DockStyle)
        Me.btnNextImg.Enabled = CType(resources.GetObject("btnNextImg.Enabled"), Boolean)
        Me.btnNextImg.FlatStyle = CType(resources.GetObject("btnNextImg.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnNextImg.Font = CType(resources.GetObject("btnNextImg.Font"), System.Drawing.Font)
        Me.btnNextImg.Image = CType(resources.GetObject("btnNextImg.Image"), System.Drawing.Image)
        Me.btnNextImg.ImageAlign = CType(resources.GetObject("btnNextImg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnNextImg.ImageIndex = CType(resources.GetObject("btnNextImg.ImageIndex"), Integer)
        Me.btnNextImg.ImeMode = CType(resources.GetObject("btnNextImg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnNextImg.Location = (CType(resources.GetObject("btnNextImg.Location"), System.Drawing.Point))
        Me.btnNextImg.Name = "btnNextImg"
        Me.btnNextImg.RightToLeft = CType(resources.GetObject("btnNextImg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnNextImg.Size = (CType(resources.GetObject("btnNextImg.Size"), System.Drawing.Size))
        Me.btnNextImg.TabIndex = CType(resources.GetObject("btnNextImg.TabIndex"), Integer)
        Me.btnNextImg.Text = resources.GetString("btnNextImg.Text")
        Me.btnNextImg.TextAlign = CType(resources.GetObject("btnNextImg.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnNextImg, resources.GetString("btnNextImg.ToolTip"))
        Me.btnNextImg.Visible = CType(resources.GetObject("btnNextImg.Visible"), Boolean)
        '
        'btnShowImg
        '
        Me.btnShowImg.AccessibleDescription = resources.GetString("btnShowImg.AccessibleDescription")
        Me.btnShowImg.AccessibleName = resources.GetString("btnShowImg.AccessibleName")
        Me.btnShowImg.Anchor = CType(resources.GetObject("btnShowImg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnShowImg.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnShowImg.BackgroundImage = CType(resources.GetObject("btnShowImg.BackgroundImage"), System.Drawing.Image)
        Me.btnShowImg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnShowImg.Dock = CType(resources.GetObject("btnShowImg.Dock"), System.Windows.Forms.DockStyle)
        Me.btnShowImg.Enabled = CType(resources.GetObject("btnShowImg.Enabled"), Boolean)
        Me.btnShowImg.FlatStyle = CType(resources.GetObject("btnShowImg.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnShowImg.Font = CType(resources.GetObject("btnShowImg.Font"), System.Drawing.Font)
        Me.btnShowImg.Image = CType(resources.GetObject("btnShowImg.Image"), System.Drawing.Image)
        Me.btnShowImg.ImageAlign = CType(resources.GetObject("btnShowImg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnShowImg.ImageIndex = CType(resources.GetObject("btnShowImg.ImageIndex"), Integer)
        Me.btnShowImg.ImeMode = CType(resources.GetObject("btnShowImg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnShowImg.Location = (CType(resources.GetObject("btnShowImg.Location"), System.Drawing.Point))
        Me.btnShowImg.Name = "btnShowImg"
        Me.btnShowImg.RightToLeft = CType(resources.GetObject("btnShowImg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnShowImg.Size = (CType(resources.GetObject("btnShowImg.Size"), System.Drawing.Size))
        Me.btnShowImg.TabIndex = CType(resources.GetObject("btnShowImg.TabIndex"), Integer)
        Me.btnShowImg.Text = resources.GetString("btnShowImg.Text")
        Me.btnShowImg.TextAlign = CType(resources.GetObject("btnShowImg.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnShowImg, resources.GetString("btnShowImg.ToolTip"))
        Me.btnShowImg.Visible = CType(resources.GetObject("btnShowImg.Visible"), Boolean)
        '
        'btnDelImg
        '
        Me.btnDelImg.AccessibleDescription = resources.GetString("btnDelImg.AccessibleDescription")
        Me.btnDelImg.AccessibleName = resources.GetString("btnDelImg.AccessibleName")
        Me.btnDelImg.Anchor = CType(resources.GetObject("btnDelImg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDelImg.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDelImg.BackgroundImage = CType(resources.GetObject("btnDelImg.BackgroundImage"), System.Drawing.Image)
        Me.btnDelImg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelImg.Dock = CType(resources.GetObject("btnDelImg.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDelImg.Enabled = CType(resources.GetObject("btnDelImg.Enabled"), Boolean)
        Me.btnDelImg.FlatStyle = CType(resources.GetObject("btnDelImg.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDelImg.Font = CType(resources.GetObject("btnDelImg.Font"), System.Drawing.Font)
        Me.btnDelImg.Image = CType(resources.GetObject("btnDelImg.Image"), System.Drawing.Image)
        Me.btnDelImg.ImageAlign = CType(resources.GetObject("btnDelImg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDelImg.ImageIndex = CType(resources.GetObject("btnDelImg.ImageIndex"), Integer)
        Me.btnDelImg.ImeMode = CType(resources.GetObject("btnDelImg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDelImg.Location = (CType(resources.GetObject("btnDelImg.Location"), System.Drawing.Point))
        Me.btnDelImg.Name = "btnDelImg"
        Me.btnDelImg.RightToLeft = CType(resources.GetObject("btnDelImg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDelImg.Size = (CType(resources.GetObject("btnDelImg.Size"), System.Drawing.Size))
        Me.btnDelImg.TabIndex = CType(resources.GetObject("btnDelImg.TabIndex"), Integer)
        Me.btnDelImg.Text = resources.GetString("btnDelImg.Text")
        Me.btnDelImg.TextAlign = CType(resources.GetObject("btnDelImg.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnDelImg, resources.GetString("btnDelImg.ToolTip"))
        Me.btnDelImg.Visible = CType(resources.GetObject("btnDelImg.Visible"), Boolean)
        '
        'btnDelAll
        '
        Me.btnDelAll.AccessibleDescription = resources.GetString("btnDelAll.AccessibleDescription")
        Me.btnDelAll.AccessibleName = resources.GetString("btnDelAll.AccessibleName")
        Me.btnDelAll.Anchor = CType(resources.GetObject("btnDelAll.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDelAll.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDelAll.BackgroundImage = CType(resources.GetObject("btnDelAll.BackgroundImage"), System.Drawing.Image)
        Me.btnDelAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelAll.Dock = CType(resources.GetObject("btnDelAll.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDelAll.Enabled = CType(resources.GetObject("btnDelAll.Enabled"), Boolean)
        Me.btnDelAll.FlatStyle = CType(resources.GetObject("btnDelAll.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDelAll.Font = CType(resources.GetObject("btnDelAll.Font"), System.Drawing.Font)
        Me.btnDelAll.Image = CType(resources.GetObject("btnDelAll.Image"), System.Drawing.Image)
        Me.btnDelAll.ImageAlign = CType(resources.GetObject("btnDelAll.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDelAll.ImageIndex = CType(resources.GetObject("btnDelAll.ImageIndex"), Integer)
        Me.btnDelAll.ImeMode = CType(resources.GetObject("btnDelAll.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDelAll.Location = (CType(resources.GetObject("btnDelAll.Location"), System.Drawing.Point))
        Me.btnDelAll.Name = "btnDelAll"
        Me.btnDelAll.RightToLeft = CType(resources.GetObject("btnDelAll.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDelAll.Size = (CType(resources.GetObject("btnDelAll.Size"), System.Drawing.Size))
        Me.btnDelAll.TabIndex = CType(resources.GetObject("btnDelAll.TabIndex"), Integer)
        Me.btnDelAll.Text = resources.GetString("btnDelAll.Text")
        Me.btnDelAll.TextAlign = CType(resources.GetObject("btnDelAll.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnDelAll, resources.GetString("btnDelAll.ToolTip"))
        Me.btnDelAll.Visible = CType(resources.GetObject("btnDelAll.Visible"), Boolean)
        '
        'btnFormatFlash
        '
        Me.btnFormatFlash.AccessibleDescription = resources.GetString("btnFormatFlash.AccessibleDescription")
        Me.btnFormatFlash.AccessibleName = resources.GetString("btnFormatFlash.AccessibleName")
        Me.btnFormatFlash.Anchor = CType(resources.GetObject("btnFormatFlash.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnFormatFlash.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFormatFlash.BackgroundImage = CType(resources.GetObject("btnFormatFlash.BackgroundImage"), System.Drawing.Image)
        Me.btnFormatFlash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFormatFlash.Dock = CType(resources.GetObject("btnFormatFlash.Dock"), System.Windows.Forms.DockStyle)
        Me.btnFormatFlash.Enabled = CType(resources.GetObject("btnFormatFlash.Enabled"), Boolean)
        Me.btnFormatFlash.FlatStyle = CType(resources.GetObject("btnFormatFlash.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnFormatFlash.Font = CType(resources.GetObject("btnFormatFlash.Font"), System.Drawing.Font)
        Me.btnFormatFlash.Image = CType(resources.GetObject("btnFormatFlash.Image"), System.Drawing.Image)
        Me.btnFormatFlash.ImageAlign = CType(resources.GetObject("btnFormatFlash.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnFormatFlash.ImageIndex = CType(resources.GetObject("btnFormatFlash.ImageIndex"), Integer)
        Me.btnFormatFlash.ImeMode = CType(resources.GetObject("btnFormatFlash.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnFormatFlash.Location = (CType(resources.GetObject("btnFormatFlash.Location"), System.Drawing.Point))
        Me.btnFormatFlash.Name = "btnFormatFlash"
        Me.btnFormatFlash.RightToLeft = CType(resources.GetObject("btnFormatFlash.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnFormatFlash.Size = (CType(resources.GetObject("btnFormatFlash.Size"), System.Drawing.Size))
        Me.btnFormatFlash.TabIndex = CType(resources.GetObject("btnFormatFlash.TabIndex"), Integer)
        Me.btnFormatFlash.Text = resources.GetString("btnFormatFlash.Text")
        Me.btnFormatFlash.TextAlign = CType(resources.GetObject("btnFormatFlash.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnFormatFlash, resources.GetString("btnFormatFlash.ToolTip"))
        Me.btnFormatFlash.Visible = CType(resources.GetObject("btnFormatFlash.Visible"), Boolean)
        '
        'btnLiveCam
        '
        Me.btnLiveCam.AccessibleDescription = resources.GetString("btnLiveCam.AccessibleDescription")
        Me.btnLiveCam.AccessibleName = resources.GetString("btnLiveCam.AccessibleName")
        Me.btnLiveCam.Anchor = CType(resources.GetObject("btnLiveCam.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnLiveCam.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnLiveCam.BackgroundImage = CType(resources.GetObject("btnLiveCam.BackgroundImage"), System.Drawing.Image)
        Me.btnLiveCam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLiveCam.Dock = CType(resources.GetObject("btnLiveCam.Dock"), System.Windows.Forms.DockStyle)
        Me.btnLiveCam.Enabled = CType(resources.GetObject("btnLiveCam.Enabled"), Boolean)
        Me.btnLiveCam.FlatStyle = CType(resources.GetObject("btnLiveCam.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnLiveCam.Font = CType(resources.GetObject("btnLiveCam.Font"), System.Drawing.Font)
        Me.btnLiveCam.Image = CType(resources.GetObject("btnLiveCam.Image"), System.Drawing.Image)
        Me.btnLiveCam.ImageAlign = CType(resources.GetObject("btnLiveCam.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnLiveCam.ImageIndex = CType(resources.GetObject("btnLiveCam.ImageIndex"), Integer)
        Me.btnLiveCam.ImeMode = CType(resources.GetObject("btnLiveCam.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnLiveCam.Location = (CType(resources.GetObject("btnLiveCam.Location"), System.Drawing.Point))
        Me.btnLiveCam.Name = "btnLiveCam"
        Me.btnLiveCam.RightToLeft = CType(resources.GetObject("btnLiveCam.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnLiveCam.Size = (CType(resources.GetObject("btnLiveCam.Size"), System.Drawing.Size))
        Me.btnLiveCam.TabIndex = CType(resources.GetObject("btnLiveCam.TabIndex"), Integer)
        Me.btnLiveCam.Text = resources.GetString("btnLiveCam.Text")
        Me.btnLiveCam.TextAlign = CType(resources.GetObject("btnLiveCam.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnLiveCam, resources.GetString("btnLiveCam.ToolTip"))
        Me.btnLiveCam.Visible = CType(resources.GetObject("btnLiveCam.Visible"), Boolean)
        '
        'btnShowSplash
        '
        Me.btnShowSplash.AccessibleDescription = resources.GetString("btnShowSplash.AccessibleDescription")
        Me.btnShowSplash.AccessibleName = resources.GetString("btnShowSplash.AccessibleName")
        Me.btnShowSplash.Anchor = CType(resources.GetObject("btnShowSplash.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnShowSplash.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnShowSplash.BackgroundImage = CType(resources.GetObject("btnShowSplash.BackgroundImage"), System.Drawing.Image)
        Me.btnShowSplash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnShowSplash.Dock = CType(resources.GetObject("btnShowSplash.Dock"), System.Windows.Forms.DockStyle)
        Me.btnShowSplash.Enabled = CType(resources.GetObject("btnShowSplash.Enabled"), Boolean)
        Me.btnShowSplash.FlatStyle = CType(resources.GetObject("btnShowSplash.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnShowSplash.Font = CType(resources.GetObject("btnShowSplash.Font"), System.Drawing.Font)
        Me.btnShowSplash.Image = CType(resources.GetObject("btnShowSplash.Image"), System.Drawing.Image)
        Me.btnShowSplash.ImageAlign = CType(resources.GetObject("btnShowSplash.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnShowSplash.ImageIndex = CType(resources.GetObject("btnShowSplash.ImageIndex"), Integer)
        Me.btnShowSplash.ImeMode = CType(resources.GetObject("btnShowSplash.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnShowSplash.Location = (CType(resources.GetObject("btnShowSplash.Location"), System.Drawing.Point))
        Me.btnShowSplash.Name = "btnShowSplash"
        Me.btnShowSplash.RightToLeft = CType(resources.GetObject("btnShowSplash.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnShowSplash.Size = (CType(resources.GetObject("btnShowSplash.Size"), System.Drawing.Size))
        Me.btnShowSplash.TabIndex = CType(resources.GetObject("btnShowSplash.TabIndex"), Integer)
        Me.btnShowSplash.Text = resources.GetString("btnShowSplash.Text")
        Me.btnShowSplash.TextAlign = CType(resources.GetObject("btnShowSplash.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnShowSplash, resources.GetString("btnShowSplash.ToolTip"))
        Me.btnShowSplash.Visible = CType(resources.GetObject("btnShowSplash.Visible"), Boolean)
        '
        'btnGetAllImg
        '
        Me.btnGetAllImg.AccessibleDescription = resources.GetString("btnGetAllImg.AccessibleDescription")
        Me.btnGetAllImg.AccessibleName = resources.GetString("btnGetAllImg.AccessibleName")
        Me.btnGetAllImg.Anchor = CType(resources.GetObject("btnGetAllImg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnGetAllImg.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnGetAllImg.BackgroundImage = CType(resources.GetObject("btnGetAllImg.BackgroundImage"), System.Drawing.Image)
        Me.btnGetAllImg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGetAllImg.Dock = CType(resources.GetObject("btnGetAllImg.Dock"), System.Windows.Forms.DockStyle)
        Me.btnGetAllImg.Enabled = CType(resources.GetObject("btnGetAllImg.Enabled"), Boolean)
        Me.btnGetAllImg.FlatStyle = CType(resources.GetObject("btnGetAllImg.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnGetAllImg.Font = CType(resources.GetObject("btnGetAllImg.Font"), System.Drawing.Font)
        Me.btnGetAllImg.Image = CType(resources.GetObject("btnGetAllImg.Image"), System.Drawing.Image)
        Me.btnGetAllImg.ImageAlign = CType(resources.GetObject("btnGetAllImg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnGetAllImg.ImageIndex = CType(resources.GetObject("btnGetAllImg.ImageIndex"), Integer)
        Me.btnGetAllImg.ImeMode = CType(resources.GetObject("btnGetAllImg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnGetAllImg.Location = (CType(resources.GetObject("btnGetAllImg.Location"), System.Drawing.Point))
        Me.btnGetAllImg.Name = "btnGetAllImg"
        Me.btnGetAllImg.RightToLeft = CType(resources.GetObject("btnGetAllImg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnGetAllImg.Size = (CType(resources.GetObject("btnGetAllImg.Size"), System.Drawing.Size))
        Me.btnGetAllImg.TabIndex = CType(resources.GetObject("btnGetAllImg.TabIndex"), Integer)
        Me.btnGetAllImg.Text = resources.GetString("btnGetAllImg.Text")
        Me.btnGetAllImg.TextAlign = CType(resources.GetObject("btnGetAllImg.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnGetAllImg, resources.GetString("btnGetAllImg.ToolTip"))
        Me.btnGetAllImg.Visible = CType(resources.GetObject("btnGetAllImg.Visible"), Boolean)
        '
        'btnGetCurrentImg
        '
        Me.btnGetCurrentImg.AccessibleDescription = resources.GetString("btnGetCurrentImg.AccessibleDescription")
        Me.btnGetCurrentImg.AccessibleName = resources.GetString("btnGetCurrentImg.AccessibleName")
        Me.btnGetCurrentImg.Anchor = CType(resources.GetObject("btnGetCurrentImg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnGetCurrentImg.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnGetCurrentImg.BackgroundImage = CType(resources.GetObject("btnGetCurrentImg.BackgroundImage"), System.Drawing.Image)
        Me.btnGetCurrentImg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGetCurrentImg.Dock = CType(resources.GetObject("btnGetCurrentImg.Dock"), System.Windows.Forms.DockStyle)
        Me.btnGetCurrentImg.Enabled = CType(resources.GetObject("btnGetCurrentImg.Enabled"), Boolean)
        Me.btnGetCurrentImg.FlatStyle = CType(resources.GetObject("btnGetCurrentImg.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnGetCurrentImg.Font = CType(resources.GetObject("btnGetCurrentImg.Font"), System.Drawing.Font)
        Me.btnGetCurrentImg.Image = CType(resources.GetObject("btnGetCurrentImg.Image"), System.Drawing.Image)
        Me.btnGetCurrentImg.ImageAlign = CType(resources.GetObject("btnGetCurrentImg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnGetCurrentImg.ImageIndex = CType(resources.GetObject("btnGetCurrentImg.ImageIndex"), Integer)
        Me.btnGetCurrentImg.ImeMode = CType(resources.GetObject("btnGetCurrentImg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnGetCurrentImg.Location = (CType(resources.GetObject("btnGetCurrentImg.Location"), System.Drawing.Point))
        Me.btnGetCurrentImg.Name = "btnGetCurrentImg"
        Me.btnGetCurrentImg.RightToLeft = CType(resources.GetObject("btnGetCurrentImg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnGetCurrentImg.Size = (CType(resources.GetObject("btnGetCurrentImg.Size"), System.Drawing.Size))
        Me.btnGetCurrentImg.TabIndex = CType(resources.GetObject("btnGetCurrentImg.TabIndex"), Integer)
        Me.btnGetCurrentImg.Text = resources.GetString("btnGetCurrentImg.Text")
        Me.btnGetCurrentImg.TextAlign = CType(resources.GetObject("btnGetCurrentImg.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip.SetToolTip(Me.btnGetCurrentImg, resources.GetString("btnGetCurrentImg.ToolTip"))
        Me.btnGetCurrentImg.Visible = CType(resources.GetObject("btnGetCurrentImg.Visible"), Boolean)
        '
        'backPanel
        '
        Me.backPanel.AccessibleDescription = resources.GetString("backPanel.AccessibleDescription")
        Me.backPanel.AccessibleName = resources.GetString("backPanel.AccessibleName")
        Me.backPanel.Anchor = CType(resources.GetObject("backPanel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.backPanel.AutoScroll = CType(resources.GetObject("backPanel.AutoScroll"), Boolean)
        Me.backPanel.AutoScrollMargin = (CType(resources.GetObject("backPanel.AutoScrollMargin"), System.Drawing.Size))
        Me.backPanel.AutoScrollMinSize = (CType(resources.GetObject("backPanel.AutoScrollMinSize"), System.Drawing.Size))
        Me.backPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.backPanel.BackgroundImage = CType(resources.GetObject("backPanel.BackgroundImage"), System.Drawing.Image)
        Me.backPanel.Controls.Add(Me.panelDisplay)
        Me.backPanel.Controls.Add(Me.Splitter1)
        Me.backPanel.Controls.Add(Me.imgControlPanel)
        Me.backPanel.Dock = CType(resources.GetObject("backPanel.Dock"), System.Windows.Forms.DockStyle)
        Me.backPanel.Enabled = CType(resources.GetObject("backPanel.Enabled"), Boolean)
        Me.backPanel.Font = CType(resources.GetObject("backPanel.Font"), System.Drawing.Font)
        Me.backPanel.ImeMode = CType(resources.GetObject("backPanel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.backPanel.Location = (CType(resources.GetObject("backPanel.Location"), System.Drawing.Point))
        Me.backPanel.Name = "backPanel"
        Me.backPanel.RightToLeft = CType(resources.GetObject("backPanel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.backPanel.Size = (CType(resources.GetObject("backPanel.Size"), System.Drawing.Size))
        Me.backPanel.TabIndex = CType(resources.GetObject("backPanel.TabIndex"), Integer)
        Me.backPanel.Text = resources.GetString("backPanel.Text")
        Me.ToolTip.SetToolTip(Me.backPanel, resources.GetString("backPanel.ToolTip"))
        Me.backPanel.Visible = CType(resources.GetObject("backPanel.Visible"), Boolean)
        '
        'Splitter1
        '
        Me.Splitter1.AccessibleDescription = resources.GetString("Splitter1.AccessibleDescription")
        Me.Splitter1.AccessibleName = resources.GetString("Splitter1.AccessibleName")
        Me.Splitter1.Anchor = CType(resources.GetObject("Splitter1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Splitter1.BackColor = System.Drawing.Color.Gainsboro
        Me.Splitter1.BackgroundImage = CType(resources.GetObject("Splitter1.BackgroundImage"), System.Drawing.Image)
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter1.Dock = CType(resources.GetObject("Splitter1.Dock"), System.Windows.Forms.DockStyle)
        Me.Splitter1.Enabled = CType(resources.GetObject("Splitter1.Enabled"), Boolean)
        Me.Splitter1.Font = CType(resources.GetObject("Splitter1.Font"), System.Drawing.Font)
        Me.Splitter1.ImeMode = CType(resources.GetObject("Splitter1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Splitter1.Location = (CType(resources.GetObject("Splitter1.Location"), System.Drawing.Point))
        Me.Splitter1.MinExtra = CType(resources.GetObject("Splitter1.MinExtra"), Integer)
        Me.Splitter1.MinSize = CType(resources.GetObject("Splitter1.MinSize"), Integer)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.RightToLeft = CType(resources.GetObject("Splitter1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Splitter1.Size = (CType(resources.GetObject("Splitter1.Size"), System.Drawing.Size))
        Me.Splitter1.TabIndex = CType(resources.GetObject("Splitter1.TabIndex"), Integer)
        Me.Splitter1.TabStop = False
        Me.ToolTip.SetToolTip(Me.Splitter1, resources.GetString("Splitter1.ToolTip"))
        Me.Splitter1.Visible = CType(resources.GetObject("Splitter1.Visible"), Boolean)
        '
        'MenuItem43
        '
        Me.MenuItem43.Enabled = CType(resources.GetObject("MenuItem43.Enabled"), Boolean)
        Me.MenuItem43.Index = -1
        Me.MenuItem43.Shortcut = CType(resources.GetObject("MenuItem43.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem43.ShowShortcut = CType(resources.GetObject("MenuItem43.ShowShortcut"), Boolean)
        Me.MenuItem43.Text = resources.GetString("MenuItem43.Text")
        Me.MenuItem43.Visible = CType(resources.GetObject("MenuItem43.Visible"), Boolean)
        '
        'imageList
        '
        Me.imageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imageList.ImageSize = (CType(resources.GetObject("imageList.ImageSize"), System.Drawing.Size))
        Me.imageList.ImageStream = CType(resources.GetObject("imageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'timerEvent
        '
        Me.timerEvent.Interval = 500
        '
        'MainForm
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = (CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size))
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = (CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size))
        Me.AutoScrollMinSize = (CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size))
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = (CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size))
        Me.Controls.Add(Me.backPanel)
        Me.Controls.Add(Me.statusBar)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = (CType(resources.GetObject("$this.Location"), System.Drawing.Point))
        Me.MaximumSize = (CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size))
        Me.Menu = Me.ticMainMenu
        Me.MinimumSize = (CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size))
        Me.Name = "MainForm"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.statusBarConnectInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.statusBarComms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.statusBarProgInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.statusBarProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.statusBarCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.imgControlPanel.ResumeLayout(False)
        Me.grpFileImg.ResumeLayout(False)
        Me.grpCameraImg.ResumeLayout(False)
        CType(Me.imgNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.backPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
