Partial Class gui
    Inherits System.Windows.Forms.Form
#Region " Designer "

    Friend WithEvents statusBarComms As System.Windows.Forms.StatusBarPanel
    Friend WithEvents panelDisplay As System.Windows.Forms.Panel
    Friend WithEvents timerEvent As System.Windows.Forms.Timer
    Friend WithEvents mnuItemNewSubassembly As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItemSealedCamera As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItemFinalTest As System.Windows.Forms.MenuItem
    Friend WithEvents mItmCameraSetup As System.Windows.Forms.MenuItem
    Friend WithEvents mItmUsbSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mItmLanguage As System.Windows.Forms.MenuItem
    Friend WithEvents menuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mItmEnglish As System.Windows.Forms.MenuItem
    Friend WithEvents mItmFrench As System.Windows.Forms.MenuItem
    Friend WithEvents mItmGerman As System.Windows.Forms.MenuItem
    Friend WithEvents mItmLog As System.Windows.Forms.MenuItem
    Friend WithEvents mItmViewLog As System.Windows.Forms.MenuItem
    Friend WithEvents mItmAbout As System.Windows.Forms.MenuItem
    Friend WithEvents btnShowImg As System.Windows.Forms.Button
    Friend WithEvents btnDelImg As System.Windows.Forms.Button
    Friend WithEvents btnShowSplash As System.Windows.Forms.Button
    Friend WithEvents grpFileImg As System.Windows.Forms.GroupBox
    Friend WithEvents btnClrSelectedThumb As TicControlLibrary.TicButton
    Friend WithEvents btnClrThumbs As TicControlLibrary.TicButton
    Friend WithEvents btnLoadImgFile As TicControlLibrary.TicButton
    Friend WithEvents btnLoadImgFolder As TicControlLibrary.TicButton
    Friend WithEvents grpCameraImg As System.Windows.Forms.GroupBox
    Friend WithEvents mnuItm1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItm2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItemChangeVideoPlayer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItemFinalTestLite As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFixSenorHeatsinkTemperature As System.Windows.Forms.MenuItem

#End Region
End Class
