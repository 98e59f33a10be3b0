Imports CommonPrj.Common

''' <summary>
''' The preset sensor curves the sensor pages copy into BigConfig_1106, and the formatting of
''' monitor readings kept in the event log.
''' </summary>
Module Curve_X400
    ''' <summary>
    ''' Indexed (0 X / 1 Y, curve type of the sensor page). Each string holds eight fields of five
    ''' characters, point 1 first: X is the sensor resistance in ohm with one decimal, Y the reading
    ''' (°C, kPa, %). Only the preset types are filled: 2 to 8, for the level sensor 2 and 3.
    ''' </summary>
    Public Edit_TemIn_Curve(1, 12) As String
    Public Edit_OilIn_Curve(1, 12) As String
    Public Edit_FuelIn_Curve(1, 7) As String

    Public Sub Initial_CurvePoint()
        Edit_TemIn_Curve(0, 2) = " 19.0 26.0 36.0 51.0 74.0112.0178.0291.0" : Edit_TemIn_Curve(1, 2) = "  130  115  100   85   70   55   40   25"
        Edit_TemIn_Curve(0, 3) = " 22.0 29.0 38.0 51.0 69.0 97.0134.0190.0" : Edit_TemIn_Curve(1, 3) = "  120  110  100   90   80   70   60   50"
        Edit_TemIn_Curve(0, 4) = " 15.0 22.0 32.0 48.0 75.0121.0203.0355.0" : Edit_TemIn_Curve(1, 4) = "  140  120  100   80   60   40   20    0"
        Edit_TemIn_Curve(0, 5) = " 30.0 45.0 65.0 95.0140.0210.0320.0500.0" : Edit_TemIn_Curve(1, 5) = "  130  115  100   85   70   55   40   25"
        Edit_TemIn_Curve(0, 6) = " 40.0 60.0 90.0130.0190.0280.0420.0640.0" : Edit_TemIn_Curve(1, 6) = "  125  110   95   80   65   50   35   20"
        Edit_TemIn_Curve(0, 7) = " 25.0 34.0 46.0 62.0 85.0118.0165.0235.0" : Edit_TemIn_Curve(1, 7) = "  120  105   90   75   60   45   30   15"
        Edit_TemIn_Curve(0, 8) = " 12.0 17.0 25.0 37.0 55.0 84.0130.0205.0" : Edit_TemIn_Curve(1, 8) = "  150  130  110   90   70   50   30   10"

        Edit_OilIn_Curve(0, 2) = " 10.0 31.0 52.0 71.0 90.0107.0124.0140.0" : Edit_OilIn_Curve(1, 2) = "    0  100  200  300  400  500  600  700"
        Edit_OilIn_Curve(0, 3) = "  0.0 20.0 40.0 60.0 80.0100.0120.0140.0" : Edit_OilIn_Curve(1, 3) = "    0  140  280  420  550  690  830 1000"
        Edit_OilIn_Curve(0, 4) = " 10.0 25.0 40.0 55.0 70.0 85.0100.0115.0" : Edit_OilIn_Curve(1, 4) = "    0  100  200  300  400  500  600  700"
        Edit_OilIn_Curve(0, 5) = " 10.0 45.0 80.0115.0150.0175.0200.0240.0" : Edit_OilIn_Curve(1, 5) = "    0  100  200  300  400  500  600  700"
        Edit_OilIn_Curve(0, 6) = " 10.0 20.0 35.0 50.0 70.0 90.0120.0180.0" : Edit_OilIn_Curve(1, 6) = "    0   70  140  210  280  350  420  500"
        Edit_OilIn_Curve(0, 7) = " 10.0 30.0 50.0 70.0 90.0110.0130.0150.0" : Edit_OilIn_Curve(1, 7) = "    0  150  300  450  600  750  900 1000"
        Edit_OilIn_Curve(0, 8) = "  5.0 15.0 25.0 35.0 45.0 55.0 65.0 75.0" : Edit_OilIn_Curve(1, 8) = "    0   70  140  210  280  350  420  500"

        Edit_FuelIn_Curve(0, 2) = "  0.0 25.0 50.0 75.0100.0125.0150.0180.0" : Edit_FuelIn_Curve(1, 2) = "    0   14   28   42   56   70   83  100"
        Edit_FuelIn_Curve(0, 3) = " 10.0 30.0 50.0 70.0 90.0120.0150.0180.0" : Edit_FuelIn_Curve(1, 3) = "  100   86   71   57   43   29   14    0"
    End Sub

    ''' <summary>
    ''' A monitor register as text: Point is the number of decimals of an unsigned value (1 gives
    ''' 245 as "24.5"); a negative Point reads the register as a signed whole number, as the sensor
    ''' readings are (a temperature can be below zero).
    ''' </summary>
    Public Function GetMonitorValue(ByVal Data As UShort, ByVal Point As Integer) As String
        If Point < 0 Then Return CStr(Cint16(Data))
        Return Format(Data / 10 ^ Point, "0." & New String("0"c, Point)).TrimEnd("."c)
    End Function
End Module
