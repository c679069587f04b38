' Shows the serial number read from the status report in a control limited to 1 to 65535. Clicking
' OK validates the entry and records whether it is in range as the verdict, then closes the form.
' Callers read TestVerdict after the form closes.
Imports System.Resources
Imports TicControlLibrary

Public Class frmProductionSerialNumTest

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Local Variables "
    Private serialNumber As Decimal
    Private buildStatus As New TicBuildStatus
    ''' <summary>
    ''' Only btnOK_Click sets this, so closing the form any other way leaves the verdict False.
    ''' </summary>
    Private m_testVerdict As Boolean = False


#End Region

#Region " Property Communication Routines "
    Public ReadOnly Property TestVerdict() As Boolean
        Get
            Return m_testVerdict
        End Get
    End Property
#End Region
#Region "Resources"

    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(TIC.gui).Assembly)

#End Region
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        numSerialNum.doValidate()
        ' True only when validation finds the entry inside the limits set at load.
        m_testVerdict = Not numSerialNum.IsOutofRange
        Me.Close()
    End Sub
    Private Sub frmCameraSerialNum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rdBuff As New ArrayList

        numSerialNum.UpperLimit = 65535
        numSerialNum.LowerLimit = 1

        rdBuff = Notify.TicCmdObj.getStatusReport()
        ' The serial number is built from bytes 12 and 13 of the status report.
        serialNumber = Utilities.Conversion.DataType.unsignedWordToInt(CByte(rdBuff(12)), CByte(rdBuff(13)))
        Cursor.Current = Cursors.Default

        numSerialNum.Value = serialNumber
    End Sub
End Class
