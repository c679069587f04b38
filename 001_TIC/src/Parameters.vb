' Base class for the camera parameter groups: a subclass overrides refresh, pulls a numbered table
' from the camera through the shared command object on Notify, and unpacks the table's bytes. The
' helpers combine two bytes into a 16-bit word and mask single bits. The constants and enums name
' page, byte and bit positions for subclasses to index with.
Imports System.Resources


Public Class Parameters

    Protected Const PAGE_ZER0 As Integer = 0
    Protected Const PAGE_ONE As Integer = 1
    Protected Const PAGE_TWO As Integer = 2
    Protected Const PAGE_THREE As Integer = 3
    Protected Const PAGE_FOUR As Integer = 4
    Protected Const PAGE_FIVE As Integer = 5
    Protected Const PAGE_SIX As Integer = 6
    Protected Const PAGE_SEVEN As Integer = 7

    Protected Enum BIT_NUM
        BIT_0 = 0
        BIT_1 = 1
        BIT_2 = 2
        BIT_3 = 3
        BIT_4 = 4
        BIT_5 = 5
        BIT_6 = 6
        BIT_7 = 7
    End Enum

    Protected Enum BYTE_NUM
        BYTE_0 = 0
        BYTE_1 = 1
        BYTE_2 = 2
        BYTE_3 = 3
        BYTE_4 = 4
        BYTE_5 = 5
        BYTE_6 = 6
        BYTE_7 = 7
        BYTE_8 = 8
        BYTE_9 = 9
        BYTE_10 = 10
        BYTE_11 = 11
        BYTE_12 = 12
        BYTE_13 = 13
        BYTE_14 = 14
        BYTE_15 = 15
        BYTE_16 = 16
    End Enum

    ''' <summary>The camera's parameter tables that TemperatureParameters reads.</summary>
    Protected Enum TABLE_ID
        TEMPARATURE = PAGE_ZER0
        TEMPERATURE_CONTROL = PAGE_ONE
        MAIN_PARAMETERS = PAGE_TWO
        ULIS_PARAMETERS = PAGE_SIX
    End Enum


    ''' <summary>
    ''' Does nothing here; each subclass supplies its own table reads.
    ''' </summary>
    Public Overridable Sub refresh()


    End Sub

    Protected Function getTableData(ByVal tableNum As Integer) As ArrayList

        Dim resp As ArrayList = New ArrayList

        ' Notify.TicCmdObj is Nothing until Notify.connect has built the command object, so a call
        ' before then throws NullReferenceException; the empty list is passed in for the command
        ' object to fill.
        Notify.TicCmdObj.getParameterTable(tableNum, resp)
        Return resp

    End Function

    Protected Function getWord(ByVal hiByte As Integer, ByVal loByte As Integer) As Integer
        ' Example: hiByte 1 and loByte 44 give 1*256+44 = 300. Inputs are not masked, so a value
        ' above 255 spills into the neighbouring byte.
        Return hiByte * 256 + loByte
    End Function

    Protected Function getBitVal(ByVal byteVal As Integer, ByVal bitPos As BIT_NUM) As Integer


        ' Returns the masked bit in place rather than 0 or 1, so callers should test for nonzero;
        ' for example, bit 5 of &H2F gives &H20 = 32. A bitPos outside 0 to 7 matches no case, and
        ' the function returns 0.
        Select Case bitPos

            Case 0
                Return byteVal And &H1
            Case 1
                Return byteVal And &H2
            Case 2
                Return byteVal And &H4
            Case 3
                Return byteVal And &H8
            Case 4
                Return byteVal And &H10
            Case 5
                Return byteVal And &H20
            Case 6
                Return byteVal And &H40
            Case 7
                Return byteVal And &H80
        End Select

    End Function

End Class
