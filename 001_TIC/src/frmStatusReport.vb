''' <summary>
''' This form reads the camera once per createReport call and shows the results in five read-only,
''' two-column grids, one per tab. The same grids feed the CSV export and the printouts.
''' </summary>
Public Class frmStatusReport

    ' Constants and variable for the name of tabs to be cycled through
    Private Const REPORT_STATUS_INFO_TABLE As String = "Report Status Info"
    ''' <summary>
    ''' Each name is used both for the DataTable and as the SetDataBinding data member, so the two
    ''' always agree. The customer and factory grids share REPORT_DISPLAY_SETTINGS_TABLE without
    ''' clashing, because each table lives in its own DataSet.
    ''' </summary>
    Private Const REPORT_SENSOR_BIASES_TABLE As String = "Report Sensor Biases"
    Private Const REPORT_DISPLAY_SETTINGS_TABLE As String = "Report Display Settings"
    Private Const REPORT_GUI_TABLE As String = "Report GUI"

    ' Constanst and variables that determine which TAB to select
    Private Const STATUS_INFO As Integer = 0
    ''' <summary>
    ''' These values are written into each tab's TabIndex on load. They must follow the order the
    ''' tabs are added to tabCtrlStatusReport (status, customer, sensor, GUI, factory), because
    ''' cycleTabs turns a position into a tab and the print code turns a TabIndex back into a grid.
    ''' </summary>
    Private Const CUSTOMER_SETTINGS As Integer = 1
    Private Const SENSOR_BIASES As Integer = 2
    Private Const GUI_SETTINGS As Integer = 3
    Private Const FACTORY_SETTINGS As Integer = 4

    ' Constants and variable for the column heading
    Dim COLUMN_NAME, COLUMN_VALUE As String

    ' Constants that describe the number of rows in each datagrid
    Private Const STATUS_INFO_TABLE_ENTRIES As Integer = 23
    ''' <summary>
    ''' Each count is the number of rows built for its grid and must equal the length of both its
    ''' name list and its value list. A larger count makes ArrayList.Item throw
    ''' ArgumentOutOfRangeException; a smaller one silently drops the last rows. The CSV export uses
    ''' the same counts to decide how many grid rows to read.
    ''' </summary>
    Private Const SENSOR_BIASES_TABLE_ENTRIES As Integer = 10
    Private Const CUSTOMER_DISPLAY_SETTINGS_TABLE_ENTRIES As Integer = 12
    ''' <summary>
    ''' 18 is the 12 rows shared with the customer grid plus the 6 factory-only authorisation rows.
    ''' </summary>
    Private Const FACTORY_DISPLAY_SETTINGS_TABLE_ENTRIES As Integer = 18
    Private Const GUI_TABLE_ENTRIES As Integer = 6

    ' Variable for the language resource strings
    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ' DLL build object
    Private buildStatus As New TicBuildStatus
    ''' <summary>
    ''' These fields are filled by readStatus and hold current values only after createReport has
    ''' called it.
    ''' </summary>
    Private serialNum, numColdStarts, camRunTimeHrs, camRunTimeMin As Integer
    Private maxHumidityEver, humidityNow, maxHeatsinkTempEver, heatsinkTempNow, maxAmbientTempEver, ambientTempNow As Integer
    Private maxInternalTempEver, internalTempNow, maxLensTempEver, lensTempNow, numPicsStored As Integer
    Private maxSensorTempEver, sensorTempNow, peltierSetPoint As Integer
    ''' <summary>
    ''' Nothing leaves the enum at its zero value until createReport copies the units from the
    ''' customer settings.
    ''' </summary>
    Private currentTempUnits As DisplaySettings.TEMP_UNITS = Nothing

    ' Print object
    Private PrintC As PrinterClass

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Initialization and Clean up "

    '------------------------------------------------------------------------------------------------
    'Form Load
    '
    ' The correct language strings to display
    '------------------------------------------------------------------------------------------------
    Private Sub frmStatusReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Display the correct language strings on the GUI
        mnuFile.Text = LocRM.GetString("mnuFile")
        mnuFileSaveAs.Text = LocRM.GetString("mnuFileSaveAs")
        mnuFilePrint.Text = LocRM.GetString("mnuFilePrint")
        mnuFilePrintAll.Text = LocRM.GetString("mnuFilePrintAll")
        mnuFilePrintPreview.Text = LocRM.GetString("mnuFilePrintPreview")
        mnuRefreshStatusReport.Text = LocRM.GetString("mnuRefreshStatusReport")

        ' Tab titles
        tabStatusInfo.Text = LocRM.GetString("tabStatusInfo")
        tabCustomerDisplaySettings.Text = LocRM.GetString("tabCustomerDisplaySettings")
        tabSensorBiases.Text = LocRM.GetString("StatusReportBiases")
        tabGUISettings.Text = LocRM.GetString("tabGUISettings")
        tabFactoryDisplaySettings.Text = LocRM.GetString("tabFactoryDisplaySettings")

        ' Data grid heading
        grdStatusInfo.CaptionText = LocRM.GetString("grdStatusInfo")
        grdCustomerDisplaySettings.CaptionText = LocRM.GetString("grdCustomerDisplaySettings")
        grdSensorBiases.CaptionText = LocRM.GetString("grdSensorBiases")
        grdGUISettings.CaptionText = LocRM.GetString("grdGUISettings")
        grdFactoryDisplaySettings.CaptionText = LocRM.GetString("grdFactoryDisplaySettings")

        ' Initialise the table index
        tabStatusInfo.TabIndex = STATUS_INFO
        ' The designer gives these tabs TabIndex values 0, 3, 1, 4, 2. They are reassigned here to
        ' match the tab order, because printing picks the grid from the selected tab's TabIndex.
        ' This must run before anything is printed or previewed.
        tabCustomerDisplaySettings.TabIndex = CUSTOMER_SETTINGS
        tabSensorBiases.TabIndex = SENSOR_BIASES
        tabGUISettings.TabIndex = GUI_SETTINGS
        tabFactoryDisplaySettings.TabIndex = FACTORY_SETTINGS

        ' Load column heaings for datagrid
        COLUMN_NAME = LocRM.GetString("Name")
        ' Both headings must be loaded before the report is created, since they become the
        ' DataColumn names and the keys for every row's Item lookup. If the two localised strings
        ' were equal, adding the second column would throw DuplicateNameException.
        COLUMN_VALUE = LocRM.GetString("Value")

        ' Creatre the report
        createReport()

    End Sub

    '------------------------------------------------------------------------------------------------
    'createReport
    '
    ' Show the report on screen with a time stamp on the left side
    '------------------------------------------------------------------------------------------------
    Public Sub createReport()
        Dim myCustomerSettings As DisplaySettings
        Dim myFactorySettings As DisplaySettings
        Dim startTime As DateTime = DateTime.Now

        ' Only SiLabsException is caught here; any other exception propagates to the caller.
        Try

            ' Populate the data sets with the various setting and status info data
            Cursor.Current = New Cursor(Cursors.WaitCursor.Handle)
            myCustomerSettings = TicCmdObj.getDisplaySettings(True)
            myFactorySettings = TicCmdObj.getDisplaySettings(False)
            ' The units are copied before any table is built, because the status info and sensor
            ' bias temperatures are shown in the customer's chosen units, not the factory's.
            currentTempUnits = myCustomerSettings.TempUnits
            ' readStatus and readBuild fill the fields that getStatusInfoValue and
            ' getSensorBiasesValue read, so both must run before the tables are built.
            readStatus()
            readBuild()

            'Display the settings on screen
            setReportStatusInfo() ' Status Info.
            setReportSensorBiases() ' Sensor Biases
            setReportDisplaySettings(myCustomerSettings, True) ' Customer settings
            setReportDisplaySettings(myFactorySettings, False) ' Factory settings
            setGUI() ' GUI Settings
            ' The timestamp goes into status bar panel 0, which the CSV file and every printed
            ' page copy. Those outputs therefore show when the camera was last read, not when the
            ' file or printout was made.
            getTimeStamp()
            Cursor.Current = New Cursor(Cursors.Default.Handle)

        Catch e As SiLabsException
            Cursor.Current = New Cursor(Cursors.Default.Handle)
            MsgBox(e.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------
    'readStatus
    '------------------------------------------------------------------------------------------------
    Private Sub readStatus()
        ' The empty list is replaced at once by the returned one. It must hold at least 22 items
        ' (indexes 0 to 21); a shorter list makes Item throw ArgumentOutOfRangeException.
        Dim myData As New ArrayList ' List of integers

        ' Get the status report and put into an array
        myData = TicCmdObj.getStatusReport()

        ' Read live values
        maxHumidityEver = CInt(myData.Item(0))
        humidityNow = CInt(myData.Item(1))
        ' Single-byte temperatures go through tempOffsetToInt. The result is treated as °C, since
        ' the display code either appends "°C" or passes it to celsiusToFahrenheit.
        maxHeatsinkTempEver = Utilities.Conversion.Temperature.tempOffsetToInt(CType(myData.Item(2), Byte))
        heatsinkTempNow = Utilities.Conversion.Temperature.tempOffsetToInt(CType(myData.Item(3), Byte))
        ' Ambient temperatures take two bytes each (items 4-5 and 6-7) and are read as signed, so
        ' values below zero keep their sign.
        maxAmbientTempEver = Utilities.Conversion.DataType.signedWordToInt(CType(myData.Item(4), Byte), CType(myData.Item(5), Byte))
        ambientTempNow = Utilities.Conversion.DataType.signedWordToInt(CType(myData.Item(6), Byte), CType(myData.Item(7), Byte))
        maxInternalTempEver = Utilities.Conversion.Temperature.tempOffsetToInt(CType(myData.Item(8), Byte))
        internalTempNow = Utilities.Conversion.Temperature.tempOffsetToInt(CType(myData.Item(9), Byte))
        camRunTimeMin = CInt(myData.Item(11))

        ' Read RTC values
        serialNum = Utilities.Conversion.DataType.unsignedWordToInt(CType(myData.Item(12), Byte), CType(myData.Item(13), Byte))
        ' Serial number, cold starts and run-time hours are unsigned two-byte values taken from
        ' items 12 to 17.
        numColdStarts = Utilities.Conversion.DataType.unsignedWordToInt(CType(myData.Item(14), Byte), CType(myData.Item(15), Byte))
        camRunTimeHrs = Utilities.Conversion.DataType.unsignedWordToInt(CType(myData.Item(16), Byte), CType(myData.Item(17), Byte))


        ' Read live values
        maxSensorTempEver = Utilities.Conversion.Temperature.tempOffsetToInt(CType(myData.Item(18), Byte))
        ' Sensor and lens temperatures use the same offset conversion. The sensor values appear on
        ' the Sensor Biases tab, not on Status Info.
        sensorTempNow = Utilities.Conversion.Temperature.tempOffsetToInt(CType(myData.Item(19), Byte))
        maxLensTempEver = Utilities.Conversion.Temperature.tempOffsetToInt(CType(myData.Item(20), Byte))
        lensTempNow = Utilities.Conversion.Temperature.tempOffsetToInt(CType(myData.Item(21), Byte))

        ' Obtain the number of pictures stored in memory
        numPicsStored = TicCmdObj.getnumPics()
    End Sub

    '------------------------------------------------------------------------------------------------
    'readBuild
    '------------------------------------------------------------------------------------------------
    Private Sub readBuild()

        ' Get the build status structure
        buildStatus = TicCmdObj.getBuildStatus()

    End Sub

    '------------------------------------------------------------------------------------------------
    'colThemeToString
    ' 
    ' Colour Theme is output as a string for this enumeration
    ' /// <param name="settings"> Image settings
    ' /// <return> Colour theme as a string
    '------------------------------------------------------------------------------------------------
    Private Function colThemeToString(ByVal settings As DisplaySettings) As String

        colThemeToString = settings.getColourThemeString()

    End Function

    '------------------------------------------------------------------------------------------------
    ' boolToString
    ' 
    ' Change bool to a string
    ' 
    ' // <param name="state">  A setting to change to a string
    ' <return>  The appropriate string for the setting
    '------------------------------------------------------------------------------------------------
    Private Function boolToString(ByVal state As Boolean) As String

        If state Then
            boolToString = LocRM.GetString("StatusReportOn")
        Else
            boolToString = LocRM.GetString("StatusReportOff")
        End If

    End Function

    '------------------------------------------------------------------------------------------------
    ' setReportStatusInfo
    ' 
    ' Display the new data in the DataGrid, add a table (pie chart style).
    ' It does the dataset creation in sperate function
    '------------------------------------------------------------------------------------------------
    Private Sub setReportStatusInfo()
        ' A new DataSet is built on every refresh, so rows from an earlier report are never kept.
        Dim newDataSet As New DataSet


        newDataSet = New DataSet()
        Cursor.Current = Cursors.WaitCursor
        ' Add newly created DataTable
        newDataSet.Tables.Add(statusInfoDataSet())

        ' Identify the table to bind to, on prev.newDataSet
        grdStatusInfo.SetDataBinding(newDataSet, REPORT_STATUS_INFO_TABLE)

        ' Only the styling below is guarded; a failure while building or binding the table escapes
        ' this method.
        Try
            ' Set up data grid table settings & id'd by its mapping name
            grdStatusInfo.DataSource = newDataSet.Tables(0).DefaultView

            Dim dgTable As DataTable
            Dim tableStyle As DataGridTableStyle
            For Each dgTable In newDataSet.Tables
                tableStyle = New DataGridTableStyle
                tableStyle.MappingName = dgTable.TableName
                ' A width of 190 overrides the designer's PreferredColumnWidth of 180 once the
                ' style is active.
                tableStyle.PreferredColumnWidth = 190
                tableStyle.RowHeadersVisible = False
                ' Styles are cleared before the new one is added, because the collection rejects a
                ' second style with the same mapping name. Without this, the second refresh would
                ' fail.
                grdStatusInfo.TableStyles.Clear()
                grdStatusInfo.TableStyles.Add(tableStyle)
            Next

            ' Repaints the form so the new rows appear while the wait cursor is still shown.
            Me.Refresh()
            Cursor.Current = Cursors.Default

        Catch dsEX As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(dsEX.Message)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------
    ' statusInfoDataSet
    ' 
    ' Staus info table
    ' // <return>  The newly created DataTable
    '------------------------------------------------------------------------------------------------
    Private Function statusInfoDataSet() As DataTable
        ' loopCount runs one behind i, so row i takes list item i - 1.
        Dim loopCount As Integer = 0
        Dim newDataRow As DataRow
        Dim newDataTable As DataTable
        Dim newDataColumn As DataColumn
        Dim statusInfoName, statusInfoValue As ArrayList

        ' New table for the DataSet
        newDataTable = New DataTable(REPORT_STATUS_INFO_TABLE)

        ' New column for the DataTable
        newDataColumn = New DataColumn(COLUMN_NAME)
        ' Both columns are read-only strings, so every value is formatted to text before it
        ' reaches the table.
        newDataColumn.ReadOnly = True
        newDataColumn.DataType = Type.GetType("System.String")
        newDataTable.Columns.Add(newDataColumn)

        ' Second column for data
        newDataColumn = New DataColumn(COLUMN_VALUE)
        newDataColumn.ReadOnly = True
        newDataColumn.DataType = Type.GetType("System.String")
        newDataTable.Columns.Add(newDataColumn)

        ' Create new ArrayList (base size of zero)
        statusInfoName = New ArrayList
        statusInfoValue = New ArrayList

        ' Retrieve instrument name and values
        statusInfoName = getStatusInfoName()
        ' Rows pair names and values by position, so both lists must add their items in the same
        ' order.
        statusInfoValue = getStatusInfoValue()

        ' Loop through, creating DataRow's from the DataTable
        Dim i As Integer = 0
        For i = 1 To STATUS_INFO_TABLE_ENTRIES
            newDataRow = newDataTable.NewRow()
            newDataRow.Item(COLUMN_NAME) = statusInfoName.Item(loopCount)
            newDataRow.Item(COLUMN_VALUE) = statusInfoValue.Item(loopCount)
            newDataTable.Rows.Add(newDataRow)
            loopCount += 1
        Next
        Return newDataTable

    End Function

    '------------------------------------------------------------------------------------------------
    ' getStatusInfoName
    ' 
    ' Populate ArrayList with Status info names (currently DSP Code Version & Checksum & Micro settings)
    ' returns ArrayList result
    '------------------------------------------------------------------------------------------------
    Private Function getStatusInfoName() As ArrayList
        ' The order here is the row order and must match getStatusInfoValue item for item.
        Dim statusInfoName As New ArrayList

        ' Serial Number
        statusInfoName.Add(LocRM.GetString("StatusReportserialNum"))

        ' Microprocessor Code Version
        statusInfoName.Add(LocRM.GetString("StatusReportmicroCodeVersion"))

        ' Microprocessor Code Check
        statusInfoName.Add(LocRM.GetString("StatusReportmicroChecksum"))

        ' DSP Code Version
        statusInfoName.Add(LocRM.GetString("StatusReportDSPCodeVersion"))

        ' DSP Code Check
        statusInfoName.Add(LocRM.GetString("StatusReportDSPChecksum"))

        ' FPGA Code version
        statusInfoName.Add(LocRM.GetString("StatusReportFPGACodeVersion"))

        ' MAC address
        statusInfoName.Add(LocRM.GetString("StatusMACaddress"))

        ' IP address
        statusInfoName.Add(LocRM.GetString("StatusIPaddress"))

        ' RTC registers
        statusInfoName.Add(LocRM.GetString("StatusReportColdStarts"))
        statusInfoName.Add(LocRM.GetString("StatusReportRunTimeHrs"))
        statusInfoName.Add(LocRM.GetString("StatusReportRunTimeMin"))
        statusInfoName.Add(LocRM.GetString("StatusReportHumidityEver"))
        statusInfoName.Add(LocRM.GetString("StatusReporthumidityNow"))
        statusInfoName.Add(LocRM.GetString("StatusReportmaxHeatsinkTempEver"))
        statusInfoName.Add(LocRM.GetString("StatusReportheatsinkTempNow"))
        statusInfoName.Add(LocRM.GetString("StatusReportmaxAmbientTempEver"))
        statusInfoName.Add(LocRM.GetString("StatusReportambientTempNow"))
        statusInfoName.Add(LocRM.GetString("StatusReportmaxInternalTempEver"))
        statusInfoName.Add(LocRM.GetString("StatusReportinternalTempNow"))
        statusInfoName.Add(LocRM.GetString("StatusReportmaxLensTempEver"))
        statusInfoName.Add(LocRM.GetString("StatusReportLensTempNow"))
        statusInfoName.Add(LocRM.GetString("StatusReportnumPicsStored"))

        ' Current bias value for the Ulis 30 degree reference point
        statusInfoName.Add(LocRM.GetString("StatusUlis30DegRef"))

        Return statusInfoName

    End Function

    '------------------------------------------------------------------------------------------------
    ' getStatusInfoValue
    ' 
    ' Retrieve classes that contain required settings, apply the settings to ArrayList (currently 
    ' DSP Code Version & Checksum && Micro settings) returns ArrayList (result)
    '------------------------------------------------------------------------------------------------
    Private Function getStatusInfoValue() As ArrayList
        ' Builds the 23 display strings in exactly the order of getStatusInfoName. Checksums
        ' become upper-case hex with no padding, so 255 gives "FF". A version is the major number,
        ' a dot, then the minor, so 2 and 5 give "2.5".
        Dim statusInfoValue As New ArrayList
        Dim refPoint As New Utilities.Conversion.UlisRefPoint
        Dim myTempParams As TemperatureParameters
        Dim dspCodes As DSPParameters

        ' New temperature execution class
        myTempParams = New TemperatureParameters
        ' New parameter objects are created and refreshed on every call, so nothing carries over
        ' between reports. myTempParams supplies the Ulis reference value that UlisRefPoint turns
        ' into millivolts for the last row.
        myTempParams.refresh()
        ' New DSP execution class
        dspCodes = New DSPParameters
        ' dspCodes supplies the MAC and IP rows below. Each MAC byte under 16 gets a leading zero,
        ' so every octet is two upper-case hex digits: 10 gives "0A" and 171 gives "AB". IP bytes
        ' are plain decimals joined by dots.
        dspCodes.refresh()

        ' The serial number
        statusInfoValue.Add(serialNum.ToString())

        ' Microprocessor Code Version
        statusInfoValue.Add(buildStatus.microCodeMajorVersion.ToString() + "." + buildStatus.microCodeMinorVersion)

        ' Microprocessor Code Check
        statusInfoValue.Add(buildStatus.microChecksum.ToString("x").ToUpper)

        ' DSP Code Version
        statusInfoValue.Add(buildStatus.DSPCodeMajorVersion.ToString() + "." + buildStatus.DSPCodeMinorVersion)

        ' DSP Code Check
        statusInfoValue.Add(buildStatus.DSPChecksum.ToString("x").ToUpper)

        ' FPGA Code version
        statusInfoValue.Add(buildStatus.FPGACodeVersion.ToString())

        ' MAC address
        statusInfoValue.Add(IIf(dspCodes.Mac_address_byte0_MSB < 16, "0", "") + _
                            (dspCodes.Mac_address_byte0_MSB).ToString("x").ToUpper & _
                             ":" & _
                            IIf(dspCodes.Mac_address_byte1 < 16, "0", "") + _
                            (dspCodes.Mac_address_byte1).ToString("x").ToUpper & _
                            ":" & _
                            IIf(dspCodes.Mac_address_byte2 < 16, "0", "") + _
                            (dspCodes.Mac_address_byte2).ToString("x").ToUpper & _
                            ":" & _
                            IIf(dspCodes.Mac_address_byte3 < 16, "0", "") + _
                            (dspCodes.Mac_address_byte3).ToString("x").ToUpper & _
                            ":" & _
                            IIf(dspCodes.Mac_address_byte4 < 16, "0", "") + _
                            (dspCodes.Mac_address_byte4).ToString("x").ToUpper & _
                            ":" & _
                            IIf(dspCodes.Mac_address_byte5_LSB < 16, "0", "") + _
                            (dspCodes.Mac_address_byte5_LSB).ToString("x").ToUpper)

        ' IP address
        statusInfoValue.Add(dspCodes.IP_address_byte0_MSB.ToString + _
                            "." + _
                            dspCodes.IP_address_byte1.ToString + _
                            "." + _
                            dspCodes.IP_address_byte2.ToString + _
                            "." + _
                            dspCodes.IP_address_byte3_LSB.ToString)

        ' RTC registers
        statusInfoValue.Add(numColdStarts.ToString())
        statusInfoValue.Add(camRunTimeHrs.ToString())
        statusInfoValue.Add(camRunTimeMin.ToString())
        statusInfoValue.Add(maxHumidityEver.ToString() + "%")
        statusInfoValue.Add(humidityNow.ToString() + "%")

        ' Take into account the current temperature units
        If (currentTempUnits = DisplaySettings.TEMP_UNITS.CENTIGRADE) Then
            ' Heatsink, ambient, internal and lens temperatures follow, each as the maximum ever
            ' and then the current value, matching the name list.
            statusInfoValue.Add(maxHeatsinkTempEver.ToString() + "°C")
            statusInfoValue.Add(heatsinkTempNow.ToString() + "°C")
            statusInfoValue.Add(maxAmbientTempEver.ToString() + "°C")
            statusInfoValue.Add(ambientTempNow.ToString() + "°C")
            statusInfoValue.Add(maxInternalTempEver.ToString() + "°C")
            statusInfoValue.Add(internalTempNow.ToString() + "°C")
            statusInfoValue.Add(maxLensTempEver.ToString() + "°C")
            statusInfoValue.Add(lensTempNow.ToString() + "°C")
        Else
            ' Fahrenheit is derived only for display; the stored fields stay in °C.
            statusInfoValue.Add(Utilities.Conversion.Temperature.celsiusToFahrenheit(maxHeatsinkTempEver).ToString() + "°F")
            statusInfoValue.Add(Utilities.Conversion.Temperature.celsiusToFahrenheit(heatsinkTempNow).ToString() + "°F")
            statusInfoValue.Add(Utilities.Conversion.Temperature.celsiusToFahrenheit(maxAmbientTempEver).ToString() + "°F")
            statusInfoValue.Add(Utilities.Conversion.Temperature.celsiusToFahrenheit(ambientTempNow).ToString() + "°F")
            statusInfoValue.Add(Utilities.Conversion.Temperature.celsiusToFahrenheit(maxInternalTempEver).ToString() + "°F")
            statusInfoValue.Add(Utilities.Conversion.Temperature.celsiusToFahrenheit(internalTempNow).ToString() + "°F")
            statusInfoValue.Add(Utilities.Conversion.Temperature.celsiusToFahrenheit(maxLensTempEver).ToString() + "°F")
            statusInfoValue.Add(Utilities.Conversion.Temperature.celsiusToFahrenheit(lensTempNow).ToString() + "°F")
        End If

        ' Number of pictures
        statusInfoValue.Add(numPicsStored.ToString())

        ' Current bias value for the Ulis 30 degree reference point
        statusInfoValue.Add((refPoint.calcMilliVolts(myTempParams.Ulis_30deg_ref_val)).ToString())

        Return statusInfoValue

    End Function

    '------------------------------------------------------------------------------------------------
    ' setReportSensorBiases
    ' 
    ' Display the new dataset in the DataGrid, add a table (bar chart style)
    ' It does the dataset creation in separate function
    '------------------------------------------------------------------------------------------------
    Private Sub setReportSensorBiases()
        Dim newDataSet As New DataSet


        newDataSet = New DataSet()
        Cursor.Current = Cursors.WaitCursor
        ' Add newly created DataTable
        newDataSet.Tables.Add(sensorBiasesDataSet())

        ' Identify the table to bind to, on prev.newDataSet
        grdSensorBiases.SetDataBinding(newDataSet, REPORT_SENSOR_BIASES_TABLE)

        Try
            ' Set up data grid table settings & id'd by its mapping name
            grdSensorBiases.DataSource = newDataSet.Tables(0).DefaultView

            Dim dgTable As DataTable
            Dim tableStyle As DataGridTableStyle
            For Each dgTable In newDataSet.Tables
                tableStyle = New DataGridTableStyle
                tableStyle.MappingName = dgTable.TableName
                tableStyle.PreferredColumnWidth = 190
                tableStyle.RowHeadersVisible = False
                grdSensorBiases.TableStyles.Clear()
                grdSensorBiases.TableStyles.Add(tableStyle)
            Next

            Me.Refresh()
            Cursor.Current = Cursors.Default

        Catch dsEX As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(dsEX.Message)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------
    ' sensorBiasesDataSet
    ' 
    ' Populate Dataset with instrument sensor biases values
    ' // <return>The newly created DataTable
    '------------------------------------------------------------------------------------------------
    Private Function sensorBiasesDataSet() As DataTable
        Dim loopCount As Integer = 0
        Dim newDataRow As DataRow
        Dim newDataTable As DataTable
        Dim newDataColumn As DataColumn
        Dim biasesName, biasesValue As ArrayList

        ' New table for the DataSet
        newDataTable = New DataTable(REPORT_SENSOR_BIASES_TABLE)

        ' Column for the DataSet
        newDataColumn = New DataColumn(COLUMN_NAME)
        newDataColumn.ReadOnly = True
        newDataColumn.DataType = Type.GetType("System.String")
        newDataTable.Columns.Add(newDataColumn)

        ' Second column for data
        newDataColumn = New DataColumn(COLUMN_VALUE)
        newDataColumn.ReadOnly = True
        newDataColumn.DataType = Type.GetType("System.String")
        newDataTable.Columns.Add(newDataColumn)

        ' Create new ArrayList (base size of zero)
        biasesName = New ArrayList
        biasesValue = New ArrayList

        ' Retrieve instrument name and values
        biasesName = getSensorBiasesName()
        ' A new ModeParameters is passed in and refreshed inside getSensorBiasesValue.
        biasesValue = getSensorBiasesValue(New ModeParameters)

        ' Loop through, creating DataRow's from the DataTable
        Dim i As Integer = 0
        For i = 1 To SENSOR_BIASES_TABLE_ENTRIES
            newDataRow = newDataTable.NewRow()
            newDataRow.Item(COLUMN_NAME) = biasesName.Item(loopCount)
            newDataRow.Item(COLUMN_VALUE) = biasesValue.Item(loopCount)
            newDataTable.Rows.Add(newDataRow)
            loopCount += 1
        Next

        Return newDataTable

    End Function

    '------------------------------------------------------------------------------------------------
    'getSensorBiasesName
    ' 
    ' Populate ArrayList with sensor biases names
    '
    ' returns        The sensor biases names (result) ArrayList 
    '------------------------------------------------------------------------------------------------
    Private Function getSensorBiasesName() As ArrayList
        Dim sensorBiasesName As New ArrayList

        ' Fid and skimming for each instrument mode
        sensorBiasesName.Add("F " + LocRM.GetString("StatusReportMode") + " 0 (mV)")
        ' The "F" and "S" prefixes and "(mV)" are fixed text; only the word for mode is localised.
        ' F rows pair with the Vfid values and S rows with the Vskimming values.
        sensorBiasesName.Add("S " + LocRM.GetString("StatusReportMode") + " 0 (mV)")

        sensorBiasesName.Add("F " + LocRM.GetString("StatusReportMode") + " 1 (mV)")
        sensorBiasesName.Add("S " + LocRM.GetString("StatusReportMode") + " 1 (mV)")

        sensorBiasesName.Add("F " + LocRM.GetString("StatusReportMode") + " 2 (mV)")
        sensorBiasesName.Add("S " + LocRM.GetString("StatusReportMode") + " 2 (mV)")

        sensorBiasesName.Add("F " + LocRM.GetString("StatusReportMode") + " 3 (mV)")
        sensorBiasesName.Add("S " + LocRM.GetString("StatusReportMode") + " 3 (mV)")

        sensorBiasesName.Add(LocRM.GetString("StatusReportmaxSensorTempEver"))
        sensorBiasesName.Add(LocRM.GetString("StatusReportsensorTempNow"))

        Return sensorBiasesName

    End Function

    '------------------------------------------------------------------------------------------------
    'getSensorBiasesValue
    ' 
    ' Retrieve classes that contain required settings, apply the settings to ArrayList
    ' // <param:name="mode"> Instrument mode
    '
    ' returns        The resulting ArrayList
    '------------------------------------------------------------------------------------------------
    Private Function getSensorBiasesValue(ByVal mode As ModeParameters) As ArrayList
        ' Values follow getSensorBiasesName: F then S for modes 0 to 3, then the maximum and
        ' current sensor temperature.
        Dim sensorBiasesValue As New ArrayList
        Dim myConversionFid As New Utilities.Conversion.Fid
        Dim myConversionSkim As New Utilities.Conversion.Skimming
        ' This is declared as the CountsToVolts base so that one calcMilliVolts call can switch
        ' between the Fid and Skimming conversions by reassignment. Each line uses whichever
        ' object was assigned just before it.
        Dim myConversion As Utilities.Conversion.CountsToVolts

        ' Refresh to update the live data
        mode.refresh()

        ' Fid and skimming for each instrument mode
        myConversion = myConversionFid
        sensorBiasesValue.Add(myConversion.calcMilliVolts(mode.Vfid_mode0).ToString())
        myConversion = myConversionSkim
        sensorBiasesValue.Add(myConversion.calcMilliVolts(mode.Vskimming_mode0).ToString())

        myConversion = myConversionFid
        sensorBiasesValue.Add(myConversion.calcMilliVolts(mode.Vfid_mode1).ToString())
        myConversion = myConversionSkim
        sensorBiasesValue.Add(myConversion.calcMilliVolts(mode.Vskimming_mode1).ToString())

        myConversion = myConversionFid
        sensorBiasesValue.Add(myConversion.calcMilliVolts(mode.Vfid_mode2).ToString())
        myConversion = myConversionSkim
        sensorBiasesValue.Add(myConversion.calcMilliVolts(mode.Vskimming_mode2).ToString())

        myConversion = myConversionFid
        sensorBiasesValue.Add(myConversion.calcMilliVolts(mode.Vfid_mode3).ToString())
        myConversion = myConversionSkim
        sensorBiasesValue.Add(myConversion.calcMilliVolts(mode.Vskimming_mode3).ToString())

        ' Take into account the current temperature units
        If (currentTempUnits = DisplaySettings.TEMP_UNITS.CENTIGRADE) Then
            sensorBiasesValue.Add(maxSensorTempEver.ToString() + "°C")
            sensorBiasesValue.Add(sensorTempNow.ToString() + "°C")
        Else
            sensorBiasesValue.Add(Utilities.Conversion.Temperature.celsiusToFahrenheit(maxSensorTempEver).ToString() + "°F")
            sensorBiasesValue.Add(Utilities.Conversion.Temperature.celsiusToFahrenheit(sensorTempNow).ToString() + "°F")
        End If

        Return sensorBiasesValue

    End Function

    '------------------------------------------------------------------------------------------------
    ' setReportDisplaySettings
    ' 
    ' Display the new dataset in the DataGrid, add a table (pieChart style)
    ' It does the dataset creation in a separate function
    ' // <param:name="settings">  Image display settings 
    ' /// <param:name="customer">  Customer settings if true
    '------------------------------------------------------------------------------------------------
    Private Sub setReportDisplaySettings(ByVal settings As DisplaySettings, ByVal customer As Boolean)
        ' One routine serves both grids; customer picks the target grid and, through
        ' displaySettingsDataSet, the row count.
        Dim newDataSet As New DataSet


        newDataSet = New DataSet()
        Cursor.Current = Cursors.WaitCursor
        ' Add newly created DataTable
        newDataSet.Tables.Add(displaySettingsDataSet(settings, customer))

        ' Identify the table to bind to, on prev.newDataSet
        If customer Then
            grdCustomerDisplaySettings.SetDataBinding(newDataSet, REPORT_DISPLAY_SETTINGS_TABLE)
        Else
            grdFactoryDisplaySettings.SetDataBinding(newDataSet, REPORT_DISPLAY_SETTINGS_TABLE)
        End If

        Try

            ' Set up data grid table settings & id'd by its mapping name
            If customer Then
                grdCustomerDisplaySettings.DataSource = newDataSet.Tables(0).DefaultView
            Else
                grdFactoryDisplaySettings.DataSource = newDataSet.Tables(0).DefaultView
            End If

            Dim dgTable As DataTable
            Dim tableStyle As DataGridTableStyle
            For Each dgTable In newDataSet.Tables
                tableStyle = New DataGridTableStyle
                tableStyle.MappingName = dgTable.TableName
                tableStyle.PreferredColumnWidth = 190
                tableStyle.RowHeadersVisible = False


                If customer Then
                    grdCustomerDisplaySettings.TableStyles.Clear()
                    grdCustomerDisplaySettings.TableStyles.Add(tableStyle)
                Else
                    grdFactoryDisplaySettings.TableStyles.Clear()
                    grdFactoryDisplaySettings.TableStyles.Add(tableStyle)
                End If

            Next


            Me.Refresh()
            Cursor.Current = Cursors.Default

        Catch dsEX As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(dsEX.Message)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------
    'displaySettingsDataSet
    ' 
    ' Populate DataSet with DisplaySettings default values
    ' // <param:name="settings">       Image settings 
    ' /// <param:name="customer">      Customer settings if true
    ' /// <return>             The newly created DataTable
    '------------------------------------------------------------------------------------------------
    Private Function displaySettingsDataSet(ByVal settings As DisplaySettings, ByVal customer As Boolean) As DataTable
        Dim loopCount As Integer = 0
        Dim newDataRow As DataRow
        Dim newDataTable As DataTable
        Dim newDataColumn As DataColumn
        Dim displaySettingName, displaySettingsValue As ArrayList
        Dim endCount As Integer


        ' New table for the DataSet
        newDataTable = New DataTable(REPORT_DISPLAY_SETTINGS_TABLE)

        ' Column for the DataTable
        newDataColumn = New DataColumn(COLUMN_NAME)
        newDataColumn.ReadOnly = True
        newDataColumn.DataType = Type.GetType("System.String")
        newDataTable.Columns.Add(newDataColumn)

        ' Second column for data
        newDataColumn = New DataColumn(COLUMN_VALUE)
        newDataColumn.ReadOnly = True
        newDataColumn.DataType = Type.GetType("System.String")
        newDataTable.Columns.Add(newDataColumn)

        ' Create new ArrayList (base size of zero)
        displaySettingName = New ArrayList
        displaySettingsValue = New ArrayList

        ' Retrieve settings and apply to ArrayList
        displaySettingName = getDisplaySettingsName(customer)
        displaySettingsValue = getDisplaySettingsValue(settings, customer)

        ' Loop through, creating DataRow's from the DataTable
        If customer Then
            ' 12 rows for the customer grid and 18 for the factory grid, matching the list lengths
            ' built for each case.
            endCount = CUSTOMER_DISPLAY_SETTINGS_TABLE_ENTRIES
        Else
            endCount = FACTORY_DISPLAY_SETTINGS_TABLE_ENTRIES
        End If

        Dim i As Integer = 0
        For i = 1 To endCount
            newDataRow = newDataTable.NewRow()
            newDataRow.Item(COLUMN_NAME) = displaySettingName.Item(loopCount)
            newDataRow.Item(COLUMN_VALUE) = displaySettingsValue.Item(loopCount)
            newDataTable.Rows.Add(newDataRow)
            loopCount += 1
        Next

        Return newDataTable

    End Function

    '------------------------------------------------------------------------------------------------
    'getDisplaySettingsName
    ' 
    ' Populate ArrayList with setting names (currently display settings)
    ' // <param:name="customer">  Customer settings if true
    ' /// <return>         The result ArrayList
    '------------------------------------------------------------------------------------------------
    Private Function getDisplaySettingsName(ByVal customer As Boolean) As ArrayList
        Dim statusInfoName As New ArrayList

        ' The first 12 names are shared by the customer and factory grids, and their order must
        ' match getDisplaySettingsValue.
        statusInfoName.Add(LocRM.GetString("StatusReportColScheme"))
        statusInfoName.Add(LocRM.GetString("StatusReportBrightness"))
        statusInfoName.Add(LocRM.GetString("StatusReportTempUnits"))
        statusInfoName.Add(LocRM.GetString("StatusReportZoomx2"))
        statusInfoName.Add(LocRM.GetString("StatusReportSpotSensor"))
        statusInfoName.Add(LocRM.GetString("StatusReportAmbientSensor"))
        statusInfoName.Add(LocRM.GetString("StatusReportTempBar"))
        statusInfoName.Add(LocRM.GetString("StatusReportTimeDate"))
        statusInfoName.Add(LocRM.GetString("StatusReportCustomSplash"))
        statusInfoName.Add(LocRM.GetString("StatusReportTextColour"))
        statusInfoName.Add(LocRM.GetString("StatusReportDateFormat"))
        statusInfoName.Add(LocRM.GetString("StatusReportModeSymbol"))

        ' These display settings only apply to the factory setttings
        If Not customer Then

            ' The factory-only rows reuse the labels of the matching customer rows, but their
            ' values are authorisation states, not on and off. Their order must match the Not
            ' customer block in getDisplaySettingsValue.
            statusInfoName.Add(LocRM.GetString("StatusReportZoomx2"))
            statusInfoName.Add(LocRM.GetString("StatusReportSpotSensor"))
            statusInfoName.Add(LocRM.GetString("StatusReportAmbientSensor"))
            statusInfoName.Add(LocRM.GetString("StatusReportTimeDate"))

            statusInfoName.Add(LocRM.GetString("StatusReportIRColourScheme"))
            statusInfoName.Add(LocRM.GetString("StatusReportIRImageScroll"))
        End If

        Return statusInfoName

    End Function

    '------------------------------------------------------------------------------------------------
    'getDisplaySettingsValue
    ' 
    ' Retrieve classes that contain required settings, apply the settings to ArrayList
    ' // <param:name="settings">  Image settings
    ' /// <param:name="customer">  Customer settings if true 
    ' /// <return>          The result ArrayList
    '------------------------------------------------------------------------------------------------
    Private Function getDisplaySettingsValue(ByVal settings As DisplaySettings, ByVal customer As Boolean) As ArrayList
        ' Builds 12 values, or 18 when customer is False.
        Dim statusInfoValue As New ArrayList


        ' Colour Scheme theme
        statusInfoValue.Add(colThemeToString(settings))

        ' Brightness
        statusInfoValue.Add(settings.Brightness.ToString())

        ' Temp Units
        statusInfoValue.Add(IIf(settings.TempUnits = DisplaySettings.TEMP_UNITS.CENTIGRADE, _
                                LocRM.GetString("StatusReportTempUnitsCel"), LocRM.GetString("StatusReportTempUnitsFahr")))

        ' ZoomX2
        statusInfoValue.Add(boolToString(settings.ZoomX2))

        ' Spot Sensor
        statusInfoValue.Add(boolToString(settings.SpotSensor))

        ' Ambient Sensor
        statusInfoValue.Add(boolToString(settings.AmbientSensor))

        ' Temperature Bar
        statusInfoValue.Add(boolToString(settings.TempBar))

        ' Date & Time
        statusInfoValue.Add(boolToString(settings.DateTime))

        ' Custom Splash screen
        statusInfoValue.Add(boolToString(settings.CustomSplash))

        ' Text Colour
        statusInfoValue.Add(IIf(settings.TextColour = DisplaySettings.COLOUR.BLACK, _
                                LocRM.GetString("TextColourWhite"), LocRM.GetString("TextColourBlack")))


        ' Date Format
        statusInfoValue.Add(boolToString(settings.DateFormatUS))

        ' Mode symbol
        statusInfoValue.Add(boolToString(settings.ModeSymbolAuthorisation))

        ' These states are the authorised resolutions and so are only indicated for the factory settings

        If Not customer Then
            ' ZoomX2 Authorisation
            statusInfoValue.Add(IIf(settings.ZoomX2Authorisation, LocRM.GetString("StatusReportAuth"), LocRM.GetString("StatusReportNotAuth")))

            ' Spot Sensor
            statusInfoValue.Add(IIf(settings.SpotSensorAuthorisation, LocRM.GetString("StatusReportAuth"), LocRM.GetString("StatusReportNotAuth")))

            ' Ambient Sensor
            statusInfoValue.Add(IIf(settings.AmbientSensorAuthorisation, LocRM.GetString("StatusReportAuth"), LocRM.GetString("StatusReportNotAuth")))

            ' Date & Timestamp
            statusInfoValue.Add(IIf(settings.DateTimeAuthorisation, LocRM.GetString("StatusReportAuth"), LocRM.GetString("StatusReportNotAuth")))

            ' IR Colour Scheme
            statusInfoValue.Add(IIf(settings.IRColourSchemeAuthorisation, LocRM.GetString("StatusReportAuth"), LocRM.GetString("StatusReportNotAuth")))

            ' IR Image Scroll
            statusInfoValue.Add(IIf(settings.IRImageScrollAuthorisation, LocRM.GetString("StatusReportAuth"), LocRM.GetString("StatusReportNotAuth")))

        End If

        Return statusInfoValue

    End Function

    '------------------------------------------------------------------------------------------------
    'setGUI
    ' 
    ' Display the new dataset in the DataGrid, add a table (bar style)
    '------------------------------------------------------------------------------------------------
    Private Sub setGUI()
        Dim newDataSet As New DataSet


        newDataSet = New DataSet()
        Cursor.Current = Cursors.WaitCursor
        ' Add newly created DataTable
        newDataSet.Tables.Add(guiDataSet())

        ' Identify the table to bind to, on prev.newDataSet
        grdGUISettings.SetDataBinding(newDataSet, REPORT_GUI_TABLE)

        Try

            ' Set up data grid table settings & id'd by its mapping name
            grdGUISettings.DataSource = newDataSet.Tables(0).DefaultView

            Dim dgTable As DataTable
            Dim tableStyle As DataGridTableStyle
            For Each dgTable In newDataSet.Tables
                tableStyle = New DataGridTableStyle
                tableStyle.MappingName = dgTable.TableName
                tableStyle.PreferredColumnWidth = 190
                tableStyle.RowHeadersVisible = False
                grdGUISettings.TableStyles.Clear()
                grdGUISettings.TableStyles.Add(tableStyle)
            Next

            Me.Refresh()
            Cursor.Current = Cursors.Default

        Catch dsEX As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(dsEX.Message)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------
    '  guiDataSet
    '
    ' Populate dataset with GUI settings
    ' // <return>  The newly created DataTable
    '------------------------------------------------------------------------------------------------
    Private Function guiDataSet() As DataTable
        Dim loopCount As Integer = 0
        Dim newDataRow As DataRow
        Dim newDataTable As DataTable
        Dim newDataColumn As DataColumn
        Dim guiName, guiValue As ArrayList

        ' New table for the DataSet
        newDataTable = New DataTable(REPORT_GUI_TABLE)

        ' First column for the DataTable
        newDataColumn = New DataColumn(COLUMN_NAME)
        newDataColumn.ReadOnly = True
        newDataColumn.DataType = Type.GetType("System.String")
        newDataTable.Columns.Add(newDataColumn)

        ' Second column for data
        newDataColumn = New DataColumn(COLUMN_VALUE)
        newDataColumn.ReadOnly = True
        newDataColumn.DataType = Type.GetType("System.String")
        newDataTable.Columns.Add(newDataColumn)

        ' Create new ArrayList (base size of zero)
        guiName = New ArrayList
        guiValue = New ArrayList

        ' Retrieve instrument name and values
        guiName = getGUIName()
        guiValue = getGUIValue()

        ' Loop through, creating DataRow's from the DataTable
        Dim i As Integer = 0
        For i = 1 To GUI_TABLE_ENTRIES
            newDataRow = newDataTable.NewRow()
            newDataRow.Item(COLUMN_NAME) = guiName.Item(loopCount)
            newDataRow.Item(COLUMN_VALUE) = guiValue.Item(loopCount)
            newDataTable.Rows.Add(newDataRow)
            loopCount += 1
        Next

        Return newDataTable

    End Function

    '------------------------------------------------------------------------------------------------
    ' getGUIName
    ' 
    ' Populate ArrayList with GUI setting names (currently GUI version)
    ' // <return>  The result ArrayList
    '------------------------------------------------------------------------------------------------
    Private Function getGUIName() As ArrayList
        ' The order here is the row order and must match getGUIValue.
        Dim statusInfoName As New ArrayList

        ' OS version
        statusInfoName.Add(LocRM.GetString("OSVersion"))

        ' GUI version
        statusInfoName.Add(LocRM.GetString("GUIVersion"))

        ' Issue date 
        statusInfoName.Add(LocRM.GetString("ISSUE_REFERENCE"))

        ' Release date 
        statusInfoName.Add(LocRM.GetString("RELEASE_DATE"))

        ' Framework version
        statusInfoName.Add(LocRM.GetString("FrameworkVersion"))

        ' DLL version
        statusInfoName.Add(LocRM.GetString("DLLVersion"))

        Return statusInfoName

    End Function

    '------------------------------------------------------------------------------------------------
    'getGUIValue
    ' 
    ' Retrieve classes that contain required settings, apply the settings to ArrayList
    ' // <return>  The result ArrayList
    '------------------------------------------------------------------------------------------------
    Private Function getGUIValue() As ArrayList
        Dim statusInfoValue As New ArrayList

        ' OS version 
        Dim osVer As String = System.Convert.ToString(Version.GetWindowsRunningMode())

        ' The about form is constructed with False only to read its issue reference and release
        ' date.
        Dim aboutDlg As New frmAbout(False)
        Dim issueRef As String = aboutDlg.issueReference
        Dim releaseDate As String = aboutDlg.aboutControl.releaseDate
        aboutDlg.Dispose()
        aboutDlg = Nothing

        ' GUI version
        ' GetOSVersion gives Nothing for a system it does not list, so it is joined without ToString.
        statusInfoValue.Add(Version.GetOSVersion() + " (" + osVer + "-bit)")
        ' Values follow getGUIName: OS, GUI version, issue reference, release date, framework,
        ' DLL.
        statusInfoValue.Add(Version.getGUIVersion.ToString())
        statusInfoValue.Add(issueRef)
        statusInfoValue.Add(releaseDate)
        statusInfoValue.Add(Version.getFrameworkVersion.ToString)
        statusInfoValue.Add(Version.getDLLVersion.ToString)

        Return statusInfoValue

    End Function
#End Region

#Region "Save and Print information"
    '------------------------------------------------------------------------------------------------
    '  generateCsvFile
    '
    '  Open and write data to .csv file
    ' // <params>  FileNumber - File to printout
    ' // <params>  dataGrid - Data grid
    ' // <params>  rowCount- Number of entries for each tab
    '------------------------------------------------------------------------------------------------
    Private Sub generateCsvFile(ByVal FileNumber As Integer, ByVal dataGrid As System.Windows.Forms.DataGrid, ByVal rowCount As Decimal)
        ' Writes one grid as a block: a spacer line, the grid caption, another spacer, then one
        ' "name,value" line per row. Cells are read back from the grid, not the DataTable, so the
        ' grid must already be bound.
        Dim myRowBuffer As String

        Dim column1 As Integer = 0
        Dim column2 As Integer = 1
        Dim row As Integer

        Dim myDataCell1, myDataCell2 As String

        ' A line holding only a comma opens as an empty two-cell row in a spreadsheet and serves
        ' as spacing.
        PrintLine(FileNumber, ",")
        PrintLine(FileNumber, dataGrid.CaptionText)
        PrintLine(FileNumber, ",")

        ' Loop thru the data grid contents
        For row = 0 To rowCount - 1
            myDataCell1 = dataGrid.Item(row, column1)
            myDataCell2 = dataGrid.Item(row, column2)
            myRowBuffer = myDataCell1 + "," + myDataCell2

            ' Obtain GUI data from the row of the data grid
            PrintLine(FileNumber, myRowBuffer)

        Next

    End Sub

    '------------------------------------------------------------------------------------------------
    '  mnuFileSaveAs_Click
    '
    '  Place configuration settings in a .csv file
    '------------------------------------------------------------------------------------------------
    Private Sub mnuFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveAs.Click
        Dim currentPathName As String
        Dim FileNumber As Integer
        Dim CurrentTab As Integer
        Dim myIOException As System.IO.IOException
        Dim tabIndex As Integer
        Dim defaultFileName As String = "c:\Argus4_Status_Report.csv"

        ' Set dialogue box options
        With SaveFileDialog1
            .DefaultExt = "csv"
            .FileName = defaultFileName
            .Filter = LocRM.GetString("CSVFileFormat") + " (*.csv)|*.csv"

            ' Specifies which item is initially displayed by the open file dialog
            .FilterIndex = 1
            .InitialDirectory = "C:\"
            ' FileOpen in Output mode replaces an existing file, so the dialog asks before
            ' overwriting.
            .OverwritePrompt = True
            .Title = LocRM.GetString("SaveStatusReport")

        End With

        ' Launch dialogue box
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Try
                ' User view
                Cursor.Current = Cursors.WaitCursor

                ' Cycle though all of the tabs and generate entries
                CurrentTab = tabCtrlStatusReport.SelectedIndex
                ' Each tab is selected once before any grid is read, and afterwards the user's tab
                ' is selected again. cycleTabs only changes the selection.
                For tabIndex = 0 To tabCtrlStatusReport.TabCount - 1
                    cycleTabs(tabIndex)
                Next
                tabCtrlStatusReport.SelectedIndex = CurrentTab

                ' Obtain file name and ensure that it iss not already in use
                currentPathName = SaveFileDialog1.FileName
                ' FreeFile returns a file number not already open in this program, so no other
                ' open file is touched.
                FileNumber = FreeFile()

                ' Open the file
                FileOpen(FileNumber, currentPathName, OpenMode.Output)

                ' Initial spacing
                PrintLine(FileNumber, ",")

                ' General heading for the file
                PrintLine(FileNumber, LocRM.GetString("ApplicationName") + " " + LocRM.GetString("frmStatusReport"))

                ' Spacing
                PrintLine(FileNumber, ",")

                ' Spacing
                PrintLine(FileNumber, ",")

                ' Timestamp heading
                PrintLine(FileNumber, LocRM.GetString("TimeStamp") + "," + Chr(34) + statusBar.Panels(0).Text + Chr(34))

                ' Spacing
                PrintLine(FileNumber, ",")

                ' Cycle though the tabs, extract and save data
                generateCsvFile(FileNumber, grdStatusInfo, STATUS_INFO_TABLE_ENTRIES)
                ' This order fixes the block order in the file: status, customer, sensor, GUI,
                ' factory. Each count must match the rows of its grid.
                generateCsvFile(FileNumber, grdCustomerDisplaySettings, CUSTOMER_DISPLAY_SETTINGS_TABLE_ENTRIES)
                generateCsvFile(FileNumber, grdSensorBiases, SENSOR_BIASES_TABLE_ENTRIES)
                generateCsvFile(FileNumber, grdGUISettings, GUI_TABLE_ENTRIES)
                generateCsvFile(FileNumber, grdFactoryDisplaySettings, FACTORY_DISPLAY_SETTINGS_TABLE_ENTRIES)

                ' Close file
                FileClose(FileNumber)
                Cursor.Current = Cursors.Default

            Catch myIOException
                ' Only IOException is handled, and it always shows the file-locked message
                ' whatever the IO cause. Any other exception leaves this method.
                Cursor.Current = Cursors.Default
                MsgBox(LocRM.GetString("MsgBoxFileLocked"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, LocRM.GetString("MsgBoxFileAccessErr"))
            End Try

        End If ' If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

    End Sub

    '------------------------------------------------------------------------------------------------
    ' printDocumentPrintPage
    ' 
    ' Generate print file
    ' // <param:name="sender">  Source of the event
    ' /// <param:name="e">  PrintPageEvent data
    '------------------------------------------------------------------------------------------------
    Private Sub printDocumentPrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prntStatusReportDocument.PrintPage

        ' Draws one page: the title, the selected grid's caption and the report timestamp, then as
        ' much of the grid as PrinterClass fits. The header is redrawn on every page, because each
        ' PrintPage event starts from the top.
        Dim yPosition As Single = e.MarginBounds.Top
        Dim xPosition As Single
        Dim result As Boolean

        Dim tempString As String
        Dim tempFont As Font
        Dim tempRect As RectangleF

        Dim myDataGrid As New DataGrid
        Dim myTabPage As New TabPage

        ' Extract the correct data grid for the tab
        myTabPage = tabCtrlStatusReport.SelectedTab
        ' The caption printed belongs to the selected tab. Every caller also passes that same
        ' tab's grid to PrinterClass, so the header and the rows agree. If no case matches, the
        ' caption comes from the new empty DataGrid and is blank.
        Select Case myTabPage.TabIndex
            Case STATUS_INFO : myDataGrid = grdStatusInfo
            Case CUSTOMER_SETTINGS : myDataGrid = grdCustomerDisplaySettings
            Case SENSOR_BIASES : myDataGrid = grdSensorBiases
            Case GUI_SETTINGS : myDataGrid = grdGUISettings
            Case FACTORY_SETTINGS : myDataGrid = grdFactoryDisplaySettings
        End Select

        ' The spacing at the start of the new sheet
        yPosition += 1
        ' X positions are fixed values and do not follow MarginBounds.Left. Only the vertical
        ' start comes from the margins.
        xPosition = 220

        ' Print the main page title
        tempString = LocRM.GetString("ApplicationName") + " " + LocRM.GetString("frmStatusReport")
        tempFont = New Font("Times New Roman", 30, FontStyle.Underline, GraphicsUnit.Point)
        ' The rectangle is sized with MeasureString, so DrawString neither wraps nor clips the
        ' title.
        tempRect = New RectangleF(xPosition, _
                                  yPosition, _
                                  e.Graphics.MeasureString(tempString, tempFont).Width, _
                                  e.Graphics.MeasureString(tempString, tempFont).Height)
        e.Graphics.DrawString(tempString, tempFont, Brushes.Black, tempRect)
        tempFont.Dispose()

        ' Increment the print point for the next line
        yPosition += tempRect.Height

        ' The spacing at the start of the new sheet
        yPosition += 10
        ' The caption, the timestamp and the grid rows all share x = 100.
        xPosition = 100

        ' Print the heading of each data grid
        tempString = myDataGrid.CaptionText
        tempFont = New Font("Times New Roman", 20, FontStyle.Italic, GraphicsUnit.Point)
        tempRect = New RectangleF(xPosition, _
                                  yPosition, _
                                  e.Graphics.MeasureString(tempString, tempFont).Width, _
                                  e.Graphics.MeasureString(tempString, tempFont).Height)
        e.Graphics.DrawString(tempString, tempFont, Brushes.Black, tempRect)
        tempFont.Dispose()

        ' Increment the print point for the next line
        yPosition += tempRect.Height

        ' The spacing at the start of the new sheet
        yPosition += 10

        ' Print the time data that printout was generated
        tempString = statusBar.Panels(0).Text
        tempFont = New Font("Times New Roman", 15, FontStyle.Italic, GraphicsUnit.Point)
        tempRect = New RectangleF(xPosition, _
                                  yPosition, _
                                  e.Graphics.MeasureString(tempString, tempFont).Width, _
                                  e.Graphics.MeasureString(tempString, tempFont).Height)
        e.Graphics.DrawString(tempString, tempFont, Brushes.Black, tempRect)
        tempFont.Dispose()

        ' Increment the print point for the next line
        yPosition += tempRect.Height

        ' The spacing at the start of the new sheet
        yPosition += 10

        ' Print the data grid
        result = PrintC.Print(e.Graphics, xPosition, yPosition)

        ' PrintC.Print returns True while rows remain; setting HasMorePages raises PrintPage again
        ' for the next page. PrintC must already exist, so printing has to start through printTab
        ' or printReports.
        If result Then
            e.HasMorePages = True
        End If

    End Sub

    '------------------------------------------------------------------------------------------------
    '  Name - printSelectedTab        
    '------------------------------------------------------------------------------------------------
    Private Function printSelectedTab(ByVal selectedTab As TabPage, ByVal printPreview As Boolean) As Boolean
        ' Maps a tab to its grid by TabIndex, names the print job after the tab, and prints or
        ' previews it. Returns False only when printTab reports an error.
        Dim myDataGrid As New DataGrid
        Dim myDataGridType As String
        Dim result As Boolean

        ' Extract the correct data grid to show as a tab
        Select Case selectedTab.TabIndex
            Case STATUS_INFO : myDataGridType = tabStatusInfo.Text : myDataGrid = grdStatusInfo
            Case CUSTOMER_SETTINGS : myDataGridType = tabCustomerDisplaySettings.Text : myDataGrid = grdCustomerDisplaySettings
            Case SENSOR_BIASES : myDataGridType = tabSensorBiases.Text : myDataGrid = grdSensorBiases
            Case GUI_SETTINGS : myDataGridType = tabGUISettings.Text : myDataGrid = grdGUISettings
            Case FACTORY_SETTINGS : myDataGridType = tabFactoryDisplaySettings.Text : myDataGrid = grdFactoryDisplaySettings
        End Select

        ' DocumentName is the job name shown in the print queue and in the preview.
        prntStatusReportDocument.DocumentName = selectedTab.Text

        ' Print tab
        result = printTab(myDataGridType, myDataGrid, printPreview)
        If result Then
            printSelectedTab = True
        Else
            printSelectedTab = False
        End If

    End Function

    '------------------------------------------------------------------------------------------------
    '  Name - printTab        
    '------------------------------------------------------------------------------------------------
    Private Function printTab(ByVal dataGridType As String, ByVal dataGrid As System.Windows.Forms.DataGrid, ByVal printPreview As Boolean) As Boolean
        ' Each job gets a new PrinterClass bound to this grid. Both printing and preview then draw
        ' through printDocumentPrintPage.
        Dim result As Boolean
        Dim myWin32Exception As System.ComponentModel.Win32Exception
        Dim controller As System.Drawing.Printing.PrintController

        ' New printer object
        PrintC = New PrinterClass(prntStatusReportDocument, dataGrid)

        Try
            ' Print preview or just print
            If Not printPreview Then
                prntStatusReportDocument.Print()
            Else
                ' PrintPreviewDialog1 is tied to prntStatusReportDocument in the designer, so the
                ' preview renders through the same PrintPage handler. Mono's preview prints through
                ' a controller that the print dialog left on the document, so it is given none, and
                ' the printing one comes back after.
                controller = prntStatusReportDocument.PrintController
                prntStatusReportDocument.PrintController = Nothing
                PrintPreviewDialog1.ShowDialog()
                prntStatusReportDocument.PrintController = controller
            End If

            printTab = True

        Catch myWin32Exception

            ' Win32Exception and InvalidPrinterException are caught here; other exceptions
            ' propagate to the caller.
            MsgBox(LocRM.GetString("MsgBoxPrinterNotConnected"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, LocRM.GetString("MsgBoxPrinterAccessErr"))
            printTab = False

        Catch myInvalidPrinterException As System.Drawing.Printing.InvalidPrinterException

            MsgBox(LocRM.GetString("MsgBoxPrinterNotConnected"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, LocRM.GetString("MsgBoxPrinterAccessErr"))
            printTab = False
        End Try

    End Function

    '------------------------------------------------------------------------------------------------
    '  mnuFilePrint_Click
    '
    ' Show the print dialogue box with required settings
    ' // <param:name="sender"  Source of event 
    ' /// <param:name="e"  PrintPageEventdata 
    '------------------------------------------------------------------------------------------------
    Private Sub mnuFilePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilePrint.Click
        Dim myDialogResult As DialogResult

        ' Make printDialog show the selected page range
        printDialog.AllowSomePages = True

        ' Show the help button.
        printDialog.ShowHelp = True


        ' Set the printDialog document and the print controller to the
        ' printDocument to connect the printDialog to the printDocument.
        printDialog.Document = prntStatusReportDocument
        ' Linking the dialog to the document makes the printer and options chosen here land in
        ' prntStatusReportDocument's PrinterSettings, which the Print calls then use.
        myDialogResult = printDialog.ShowDialog()

        ' Fire print routine if user has pressed OK, otherwise do nothing
        ' (i.e. the cancel button has been pressed

        If myDialogResult = DialogResult.OK Then
            printSelectedTab(tabCtrlStatusReport.SelectedTab, False)
        End If

    End Sub

    '------------------------------------------------------------------------------------------------
    '  mnuFilePrint_All_Click
    '
    ' Show the print dialogue box with required settings
    ' // <param:name="sender"  Source of event 
    ' /// <param:name="e"  PrintPageEventdata 
    '------------------------------------------------------------------------------------------------
    Private Sub mnuFilePrintAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilePrintAll.Click
        Dim myDialogResult As DialogResult
        Dim loopCount As Integer
        Dim pntIndex As Integer

        ' Make printDialog show the selected page range
        printDialog.AllowSomePages = True

        ' Show the help button.
        printDialog.ShowHelp = True


        ' Set the printDialog document and the print controller to the
        ' printDocument to connect the printDialog to the printDocument.
        printDialog.Document = prntStatusReportDocument
        myDialogResult = printDialog.ShowDialog()

        If myDialogResult = DialogResult.OK Then
            ' One dialog covers all tabs; each tab is then sent as its own print job.
            pntIndex = tabCtrlStatusReport.SelectedIndex
            For loopCount = 0 To tabCtrlStatusReport.TabCount - 1
                cycleTabs(loopCount)
                ' Stops at the first failure, so an unreachable printer produces one message
                ' rather than one per tab.
                If Not printSelectedTab(tabCtrlStatusReport.SelectedTab, False) Then
                    Exit For
                End If
            Next
            ' Puts back the tab the user had selected before the loop.
            tabCtrlStatusReport.SelectedIndex = pntIndex
        End If

    End Sub

    '------------------------------------------------------------------------------------------------
    '  Name - printReports        
    ' Called when OK to print from printDialog
    '------------------------------------------------------------------------------------------------
    Private Function printReports(ByVal dataGridType As String, ByVal dataGrid As System.Windows.Forms.DataGrid) As Boolean
        ' Prints a grid straight to the printer with no preview. Unlike printTab, it catches every
        ' exception and returns False.
        Dim result As Boolean

        ' New printer object
        PrintC = New PrinterClass(prntStatusReportDocument, dataGrid)

        Try

            prntStatusReportDocument.Print()
            printReports = True

        Catch eX As Exception

            MsgBox(LocRM.GetString("MsgBoxPrinterNotConnected"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, LocRM.GetString("MsgBoxPrinterAccessErr"))
            printReports = False

        End Try

    End Function

    '------------------------------------------------------------------------------------------------
    '  mnuFilePrintPreview_Click
    '
    ' Print preview
    ' // <param:name="sender">  Source of event
    ' /// <param:name="e">  PrintPageEvent data
    '------------------------------------------------------------------------------------------------
    Private Sub mnuFilePrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilePrintPreview.Click

        ' The print dialog is not shown for a preview, so the document's current printer settings
        ' are used.
        printSelectedTab(tabCtrlStatusReport.SelectedTab, True)

    End Sub

#End Region

#Region "Printing and time routines"

    '------------------------------------------------------------------------------------------------
    'getTimeStamp
    ' 
    ' Get the timestamp and add it to the status bar 
    '------------------------------------------------------------------------------------------------
    Private Sub getTimeStamp()

        ' Get the current time properties
        ' ============================================================================
        Dim myDateTime As DateTime = DateTime.Now

        ' Stamp the display, using the panels defined for the statusBar control
        statusBar.Panels(0).Text = (myDateTime.ToLongDateString() & " " & myDateTime.ToLongTimeString())

    End Sub

    '------------------------------------------------------------------------------------------------
    ' cycleTabs
    ' 
    ' Cycle through all of the tabs i.e. generate the correct information in the table
    ' // <param:name="selectTab">  The tab to proccess
    '------------------------------------------------------------------------------------------------
    Private Sub cycleTabs(ByVal selectTab As Integer)

        ' ============================================================================

        Select Case selectTab
            ' The integer is a position in the tab order and matches the tab constants; this
            ' routine only changes the selection.
            Case STATUS_INFO : tabCtrlStatusReport.SelectedTab = tabStatusInfo
            Case CUSTOMER_SETTINGS : tabCtrlStatusReport.SelectedTab = tabCustomerDisplaySettings
            Case SENSOR_BIASES : tabCtrlStatusReport.SelectedTab = tabSensorBiases
            Case GUI_SETTINGS : tabCtrlStatusReport.SelectedTab = tabGUISettings
            Case FACTORY_SETTINGS : tabCtrlStatusReport.SelectedTab = tabFactoryDisplaySettings
        End Select

    End Sub
#End Region

    Private Sub mnuRefreshStatusReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshStatusReport.Click

        ' The report is re-read only while the camera is connected. Otherwise the popup is shown
        ' and the old report stays on screen.
        If TicThreading.ConnectionState.CurrentState = TicThreading.ConnectionState.State.connected Then
            createReport()
        Else
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If

    End Sub

End Class ' Public Class frmStatusReport
