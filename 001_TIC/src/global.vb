' Gathers the program's shared constants into one module: product variant codes, fixed paths, file
' extensions and delimiters, bit weights, and text labels for settings and setting groups. Option
' Strict and Option Explicit make the compiler reject implicit narrowing conversions and
' undeclared variables here.
Option Strict On
Option Explicit On

''' <summary>
''' The brackets are needed because Global is a reserved word in Visual Basic. Members can be used
''' without naming the module.
''' </summary>
Module [global]

#Region " Constants "

   Public Const ARGUS4_STANDARD As String = "P7030" ' original Argus4
   Public Const ARGUS4_9HERTZ As String = "P7009"
   ''' <summary>
   ''' The LT codes all begin with the standard code's text, so a StartsWith test for the standard
   ''' code also matches them; compare whole strings to tell the variants apart.
   ''' </summary>
   Public Const ARGUS4_LT As String = "P7030_LT" ' Standard Argus 4 - Same tech as original but different cores. Lowest cost. LT version name required for initialisation.
   ' Parallel version of initialisation
   Public Const ARGUS4_LT_S As String = "P7030_LT_S" ' Argus LT with different splash.
   Public Const ARGUS4_LT_C As String = "P7030_LT_C" ' Argus LT "Commercial" variant with different add-ons and splash.
   Public Const ARGUS4_LT_SC As String = "P7030_LT_SC" ' Argus LT "Commercial" variant with different add-ons and splash.
   Public Const ARGUS4_CUSTOM As String = "P7030CUSTOM"

   Public Const VELLATIX_DEFAULT_IP_ADDRESS As String = "\tordeLix_ip"
   ''' <summary>
   ''' The value begins and ends with a backslash, so a base folder, this path and a file name can
   ''' be joined without adding separators.
   ''' </summary>
   Public Const PRODUCTION_PATH As String = "\Production\Initialisation\"

   Public Const NO_PLAYER As String = "NO PLAYER"

   'file extensions
   Public Const EXTENTION_CSV As String = ".csv"
   Public Const EXTENTION_EXE As String = ".exe"
   Public Const EXTENTION_INI As String = ".ini"
   Public Const EXTENTION_BMP As String = ".bmp"
   Public Const DELIMINATOR_CSV As String = "," ' comma for CSV
   Public Const DELIMINATOR_DOT As String = "."

   ''' <summary>
   ''' Each BIT_n_FACTOR is 2^n, the weight of bit n; for example, bits 0 and 3 set give 1 + 8 = 9.
   ''' They are Doubles, so under Option Strict a sum needs an explicit conversion before it goes
   ''' into an Integer.
   ''' </summary>
   Public Const BIT_0_FACTOR As Double = 1
   Public Const BIT_1_FACTOR As Double = 2
   Public Const BIT_2_FACTOR As Double = 4
   Public Const BIT_3_FACTOR As Double = 8
   Public Const BIT_4_FACTOR As Double = 16
   Public Const BIT_5_FACTOR As Double = 32
   Public Const BIT_6_FACTOR As Double = 64
   Public Const BIT_7_FACTOR As Double = 128

   Public Const DATE_TIME As String = "Date and Time"
   Public Const SPOT_TEMP_SENSOR As String = "Spot Temperature Sensor"
   Public Const AMBIENT_TEMP_SENSOR As String = "Ambient Temperature Sensor"
   Public Const TRAINING_BAR As String = "Training Bar"
   Public Const CUSTOM_SPLASH As String = "Custom Splash"
   Public Const US_DATE_FORMAT As String = "US Date Format"
   Public Const ZOOM_X2_ENABLE As String = "Zoom x2 Enable"
   Public Const ZOOM_X2 As String = "Zoom x2"
   Public Const SPOT_FUNCTION As String = "Spot Function"
   Public Const AMBIENT_FUNCTION As String = "Ambient Function"
   Public Const MODE_SYMBOL As String = "Mode Symbol"
   Public Const IR_COLOUR_SCHEME As String = "IR Colour Scheme"
   Public Const IR_IMAGE_SCROLL As String = "IR Image Scroll"
   Public Const COLOUR_THEME As String = "Colour Theme"
   Public Const BRIGHTNESS As String = "Brightness"
   Public Const TEXT_COLOUR As String = "Text Colour"
   Public Const TEMP_UNIT As String = "Temperature Units"
   ''' <summary>
   ''' Labels starting with "Group - " name groups of settings; the labels above them name single
   ''' settings.
   ''' </summary>
   Public Const SHOW_ON_CAMERA_DISPLAY As String = "Group - Show on Camera Display"
   Public Const SCREEN_COLOUR_SETTINGS As String = "Group - Screen Colour Settings"
   Public Const AUTHORISATION_FLAGS As String = "Group - Authorisation"
   Public Const MISC As String = "Group - Misc"

#End Region

End Module
