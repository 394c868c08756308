Imports FSUIPC

''' <summary>
''' The simulator's state read through FSUIPC offsets, and the state of the flight being recorded.
''' The getters convert the raw values of the last FSUIPCConnection.Process.
''' </summary>
Module FsuipcData
    Public fsconectionstatus As Boolean
    Public flightstarted, tookof, departed As Boolean
    Public simraterep, Engine1Started, Engine2Started, Engine3Started, Engine4Started As Integer
    Public LandingRate As Integer
    ''' <summary>Fuel burnt since the flight started: kilograms as text, and pounds.</summary>
    Public fuelconsumed As String = "0"
    Public fuelconsumedlbs As Double
    Public endtime As DateTime
    Public FpFlightLevel, IcaoDep, IcaoArr As String
    Public stopwatch As New Stopwatch

    Public latitude As New Offset(Of Long)(&H560)
    Public longitude As New Offset(Of Long)(&H568)
    Public altitude As New Offset(Of Long)(&H570)
    Public heading As New Offset(Of UInteger)(&H580)
    Public airspeed As New Offset(Of Integer)(&H2BC)
    Public groundspeed As New Offset(Of Integer)(&H2B4)
    Public verticalspeed As New Offset(Of Integer)(&H2C8)
    Public touchdownrate As New Offset(Of Integer)(&H30C)
    Public onground As New Offset(Of Short)(&H366)
    Public paused As New Offset(Of Short)(&H264)
    Public slew As New Offset(Of Short)(&H5DC)
    Public crashed As New Offset(Of Short)(&H840)
    Public stall As New Offset(Of Byte)(&H36C)
    Public overspeed As New Offset(Of Byte)(&H36D)
    Public simrate As New Offset(Of Short)(&HC1A)
    Public gear As New Offset(Of Integer)(&HBE8)
    Public flaps As New Offset(Of Integer)(&HBDC)
    Public spoilers As New Offset(Of Integer)(&HBCC)
    Public parkingbrake As New Offset(Of Short)(&HBC8)
    Public lights As New Offset(Of Short)(&HD0C)
    Public engine1 As New Offset(Of Short)(&H894)
    Public engine2 As New Offset(Of Short)(&H92C)
    Public engine3 As New Offset(Of Short)(&H9C4)
    Public engine4 As New Offset(Of Short)(&HA5C)
    Public fuel As New Offset(Of Integer)(&H126C)
    Public airplane As New Offset(Of String)(&H3D00, 256)

    ''' <summary>Degrees, north positive.</summary>
    Function getlatitude() As Double
        Return latitude.Value * 90.0 / (10001750.0 * 65536.0 * 65536.0)
    End Function

    ''' <summary>Degrees, east positive.</summary>
    Function getlongitude() As Double
        Return longitude.Value * 360.0 / (65536.0 * 65536.0 * 65536.0 * 65536.0)
    End Function

    ''' <summary>Degrees, 0 to 360.</summary>
    Function getheading() As Integer
        Return CInt(Math.Round(heading.Value * 360.0 / (65536.0 * 65536.0))) Mod 360
    End Function

    ''' <summary>Feet.</summary>
    Function getaltitude() As Integer
        Return CInt(Math.Round(altitude.Value / (65536.0 * 65536.0) * 3.28084))
    End Function

    ''' <summary>Feet per minute, climbing positive.</summary>
    Function getverticalspeed() As Integer
        Return FeetPerMinute(verticalspeed.Value)
    End Function

    ''' <summary>A vertical speed offset (metres per second * 256) in feet per minute.</summary>
    Function FeetPerMinute(raw As Integer) As Integer
        Return CInt(Math.Round(raw / 256.0 * 60 * 3.28084))
    End Function

    ''' <summary>Knots.</summary>
    Function getGroundSpeed() As Integer
        Return CInt(Math.Round(groundspeed.Value / 65536.0 * 3600 / 1852))
    End Function

    ''' <summary>Indicated knots.</summary>
    Function getAirspeed() As Integer
        Return CInt(Math.Round(airspeed.Value / 128.0))
    End Function

    ''' <summary>The aircraft's title as the simulator names it.</summary>
    Function getairplaneused() As String
        Return airplane.Value
    End Function
End Module
