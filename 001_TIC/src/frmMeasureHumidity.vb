' Reads the humidity value from the camera's status report when the form loads and shows it, then
' lets the operator record a pass or fail verdict that the caller reads through TestResult after
' the form closes.
Imports TicControlLibrary
Imports System.Resources
Imports Utilities

Public Class frmMeasureHumidity

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Stays False, the Boolean default, unless btnPass is clicked, so closing the form any other
    ''' way reports a failure.
    ''' </summary>
    Dim m_testResult As Boolean
    Private Sub frmMeasureHumidity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim temperature As TicBuildStatus
        Dim humidityReading As Integer
        Dim result As New ArrayList
        Try
            Cursor.Current = Cursors.WaitCursor

            ' setup temperature parameters
            Dim tempParameters As New TemperatureParameters
            tempParameters.refresh()


            TicMessage.PopupMsgBox("Reading Humidity...", 1000)

            ' the HTU21D sensor values are held in the thermistorADC.... variables for some reason in the firmware...
            result = Notify.TicCmdObj.getStatusReport()
            ' Index 1 of the status report list is taken as the humidity value and converted to
            ' Integer on assignment.
            humidityReading = result(1)

            lblHumidityTemp.Text = humidityReading.ToString

            Cursor.Current = Cursors.Default
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString(), MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        m_testResult = True
        Close()
    End Sub

    Private Sub btnFail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFail.Click
        m_testResult = False
        Close()
    End Sub

    Public ReadOnly Property TestResult() As Boolean
        Get
            Return m_testResult
        End Get
    End Property

End Class
