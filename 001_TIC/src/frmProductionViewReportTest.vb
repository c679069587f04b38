' Collects and shows a device report for an operator to check, then records whether the operator
' accepted it. On load the form refreshes temperature and DSP parameters and fills its text boxes
' from the status report, the build status and the MAC address bytes. testResult says whether that
' loading finished. viewReportVerdict holds the operator's Pass or Fail choice once the form
' closes.
Option Strict Off
Imports Utilities.Conversion
Public Class frmProductionViewReportTest
    Inherits System.Windows.Forms.Form

    Private serialNumber As Decimal
    Private buildStatus As New TicBuildStatus
    ''' <summary>
    ''' Backs testResult and is set only in the Load handler: True after both reads finish, False
    ''' after a SiLabsException.
    ''' </summary>
    Private test As Boolean

    ''' <summary>
    ''' Stays False unless Pass is pressed, so closing the form any other way reads as a fail.
    ''' </summary>
    Private m_viewReportVerdcit As Boolean = False

    Dim LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property testResult() As Boolean
        Get
            Return test
        End Get
        Set(ByVal Value As Boolean)
            test = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads fixed positions of the status report. Entries 12/13 and 6/7 are each combined into one
    ''' word. The other values come from a single entry each.
    ''' </summary>
    Private Sub readStatus()
        Dim msg As New ArrayList
        Dim temp As New TemperatureParameters

        temp.refresh()
        msg = Notify.TicCmdObj.getStatusReport()

        serialNumber = DataType.unsignedWordToInt(msg(12), msg(13))
        txtSerialNum.Text = serialNumber.ToString

        txtHumidityTemp.Text = Convert.ToString(msg(1))
        txtHeatsinkTemp.Text = Temperature.tempOffsetToInt(msg(3)).ToString()
        txtAmpientTemp.Text = DataType.signedWordToInt(msg(6), msg(7)).ToString
        txtInternalTemp.Text = Temperature.tempOffsetToInt(msg(9)).ToString()

        txtLensTemp.Text = Temperature.tempOffsetToInt(msg(21)).ToString()

        txtSensorTemp.Text = Temperature.tempOffsetToInt(msg(19))

        buildStatus = Notify.TicCmdObj.getBuildStatus()
        ' The minor version is joined by string concatenation, so a major of 2 and a minor of 5
        ' shows as "2.5".
        txtMicroCodeVersion.Text = buildStatus.microCodeMajorVersion.ToString + "." + buildStatus.microCodeMinorVersion
        txtDspCodeVerson.Text = buildStatus.DSPCodeMajorVersion.ToString + "." + buildStatus.DSPCodeMinorVersion
        txtFPGAversion.Text = buildStatus.FPGACodeVersion.ToString
    End Sub
    Private Sub readNetworkSettings()
        Dim value As New ArrayList
        Dim status As New ArrayList

        Dim dspSettings As New DSPParameters
        dspSettings.refresh()

        ' Each byte becomes uppercase hex with a leading zero below 16, so 10 shows as "0A" and
        ' 171 as "AB". This keeps every group two digits wide between the colons.
        txtMACaddress.Text = IIf(dspSettings.Mac_address_byte0_MSB < 16, "0", "") + dspSettings.Mac_address_byte0_MSB.ToString("x").ToUpper & ":" & _
                             IIf(dspSettings.Mac_address_byte1 < 16, "0", "") + dspSettings.Mac_address_byte1.ToString("x").ToUpper & ":" & _
                             IIf(dspSettings.Mac_address_byte2 < 16, "0", "") + dspSettings.Mac_address_byte2.ToString("x").ToUpper & ":" & _
                             IIf(dspSettings.Mac_address_byte3 < 16, "0", "") + dspSettings.Mac_address_byte3.ToString("x").ToUpper & ":" & _
                             IIf(dspSettings.Mac_address_byte4 < 16, "0", "") + dspSettings.Mac_address_byte4.ToString("x").ToUpper & ":" & _
                             IIf(dspSettings.Mac_address_byte5_LSB < 16, "0", "") + dspSettings.Mac_address_byte5_LSB.ToString("x").ToUpper
    End Sub

    ''' <summary>
    ''' The wait cursor is reset on both paths. Only SiLabsException is caught: it shows the error,
    ''' sets testResult False and closes the form.
    ''' </summary>
    Private Sub frmReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            richtxtViewReportVerdict.Text = "            Report Verified ?"
            readStatus()
            readNetworkSettings()
            Cursor.Current = Cursors.Default
            test = True
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            test = False
            Me.Close()
        End Try
    End Sub
    Public ReadOnly Property viewReportVerdict()
        Get
            Return m_viewReportVerdcit
        End Get
    End Property

    ''' <summary>
    ''' Stores the verdict before closing so the caller can read it afterwards.
    ''' </summary>
    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        m_viewReportVerdcit = True
        Me.Close()
    End Sub

    Private Sub btnFail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFail.Click
        m_viewReportVerdcit = False
        Me.Close()
    End Sub
End Class
