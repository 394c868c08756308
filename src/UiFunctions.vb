' Keeps the airline list and per-flight files under a folder in My Documents. AddVA and DeleteVa
' rewrite AirlineData.xml, then refresh the management grid and rebuild the airline menu. Each
' menu item stores its airline's fields, which VaItem_Click loads into PublicVariables.
' startflight resets the flight's text log and XML report, writes the report skeleton, fills it
' field by field and starts the form timers. The remaining routines are helpers for rounding,
' distance, time parsing and HTTP fetches.
Option Compare Text
Imports System.Xml
Imports System.Xml.Linq
Imports System.IO
Imports System.Net
Module UiFunctions
    ''' <summary>
    ''' Module fields initialize in declaration order, so VAfolder must stay above path; every file
    ''' name in this module is appended straight after path's trailing backslash.
    ''' </summary>
    Public VAfolder = "\EvraTec2\",
    path As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & VAfolder
    ''' <summary>
    ''' Adds one Airline entry with the name in both the Id attribute and VaName. The children must
    ''' stay in VaName, VaWebsite, VaApi order because CreateVaDropDown reads them by position.
    ''' Duplicates are not checked. On any exception it shows the error and returns Nothing instead
    ''' of True.
    ''' </summary>
    Function AddVA(ByVal VaNamestring As String, ByVal VaWebsitestring As String,
                       ByVal VaApistring As String)
        Try
            Dim xml As XmlDocument = New XmlDocument
            xml.Load(path & "AirlineData\AirlineData.xml")
            Dim selectSingleNode As XmlNode = xml.SelectSingleNode("//Airlines")

            Dim CreAirline As XmlNode = xml.CreateElement("Airline")
            Dim Airlineid As XmlAttribute = xml.CreateAttribute("Id")
            Dim CreVaName As XmlNode = xml.CreateElement("VaName")
            Dim CreVaWebsite As XmlNode = xml.CreateElement("VaWebsite")
            Dim CreVaApi As XmlNode = xml.CreateElement("VaApi")


            CreVaName.InnerText = VaNamestring
            CreVaWebsite.InnerText = VaWebsitestring
            CreVaApi.InnerText = VaApistring
            selectSingleNode.AppendChild(CreAirline)
            Airlineid.Value = VaNamestring
            CreAirline.Attributes.Append(Airlineid)
            CreAirline.AppendChild(CreVaName)
            CreAirline.AppendChild(CreVaWebsite)
            CreAirline.AppendChild(CreVaApi)
            xml.Save(path & "AirlineData\AirlineData.xml")
            FrmManageVa.DataGridAllVas.DataSource = DBFunctions.ViewVas()

            CreateVaDropDown(FrmMain.SelectVAToolStripMenuItem)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Removes every Airline whose VaName equals Name, ignoring case under Option Compare Text; the
    ''' Id attribute is not consulted. With no match the file is saved unchanged, and errors are not
    ''' caught here.
    ''' </summary>
    Public Sub DeleteVa(Name)
        Dim airlines = XDocument.Load(path & "AirlineData\AirlineData.xml")
        airlines.Elements("Airlines").Elements("Airline").
            Where(Function(m) m.Elements("VaName").Value = Name).Remove()

        airlines.Save(path & "AirlineData\AirlineData.xml")
        FrmManageVa.DataGridAllVas.DataSource = DBFunctions.ViewVas()

        CreateVaDropDown(FrmMain.SelectVAToolStripMenuItem)
    End Sub
    ''' <summary>
    ''' Clears the menu, then adds one item per Airline element in file order. There is no Catch, so
    ''' a missing or malformed file leaves the menu empty and the error propagates; Finally still
    ''' closes the stream.
    ''' </summary>
    Public Sub CreateVaDropDown(ByRef ToolStripName)

        Dim fs As FileStream = Nothing
        Try
            Dim strpath As String
            Dim xml As XmlDocument = New XmlDocument()
            ToolStripName.DropDownItems.clear()
            fs = New FileStream(path & "AirlineData\AirlineData.xml", FileMode.Open, FileAccess.Read)
            xml.Load(fs)
            Dim ndlist As XmlNodeList = xml.GetElementsByTagName("Airline")
            For x As Integer = 0 To ndlist.Count - 1
                strpath = ndlist(x).ChildNodes.Item(0).InnerText.Trim
                Dim newToolStripMenuItem As New ToolStripMenuItem(strpath)
                ' Tag packs name, website and key, tab-separated, for VaItem_Click to split;
                ' values A, B, C give A tab B tab C, so a tab inside any value would shift the
                ' fields.
                newToolStripMenuItem.Tag = strpath & vbTab & ndlist(x).ChildNodes.Item(1).InnerText.Trim & vbTab & ndlist(x).ChildNodes.Item(2).InnerText.Trim
                ToolStripName.DropDownItems.Add(newToolStripMenuItem)
                AddHandler newToolStripMenuItem.Click, AddressOf VaItem_Click
            Next x

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Makes the clicked airline current, then fetches and parses its user record; UserResult is
    ''' typed Object, so data.name, CurrAirport and bids resolve at run time and a missing member
    ''' throws.
    ''' </summary>
    Private Sub VaItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim clickedItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)

        Dim datatext As String = (clickedItem.Tag.ToString())
        Dim output() As String
        output = datatext.Split(vbTab)
        PublicVariables.VaName = output(0)
        PublicVariables.VaAddress = (output(1))
        PublicVariables.VaApiKey = (output(2))
        PublicVariables.UserResult = JsonHelper.ToClass(Of JsonResults)(Functions.GetPageAsStringByFunction(PublicVariables.VaAddress, PublicVariables.VaApiKey, "user", ""), Nothing)
        FrmMain.ToolStripStatusNameLabel.Text = PublicVariables.UserResult.data.name & " located at " & PublicVariables.UserResult.data.CurrAirport
        PublicVariables.PilotBids = PublicVariables.UserResult.data.bids
        FrmMain.DataGridBids.DataSource = DBFunctions.GetAllBids()
        FrmMain.DataGridBids.Columns(0).Visible = False
    End Sub
    ''' <summary>
    ''' Rounds half up by adding 0.5 and flooring with Int: 3.14159 at 2 places gives 314.659, then
    ''' 314, then 3.14; -2.5 at 0 places gives -2, not -3. Any run-time error returns 0.
    ''' </summary>
    Function RoundIt(ByVal aNumberToRound As Double, Optional ByVal aDecimalPlaces As Double = 2) As Double
        Dim CorrectionFactor As Double
        Dim NumberTimesFactor As Double

        On Error GoTo ErrorHandler

        CorrectionFactor = 10 ^ aDecimalPlaces
        NumberTimesFactor = (aNumberToRound * CorrectionFactor) + 0.5
        RoundIt = Int(NumberTimesFactor) / CorrectionFactor

EarlyExit:
        Exit Function

ErrorHandler:
        RoundIt = 0
        Resume EarlyExit
    End Function
    Sub readLog()
        ' Reads the file named by the FsuipcData airport pair; the file must already exist or
        ' StreamReader throws.
        Dim logfile As String = logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr)
        Dim rd As StreamReader = New StreamReader(logfile)
        FrmMain.TxtMainFlightLog.Text = rd.ReadToEnd
        rd.Close()
    End Sub
    Function logname(departure, arrival)
        ' For EGLL to LFPG the name is path, then Flightlog.ymd, then -EGLL-LFPG.txt; reportname
        ' uses the same base under reports with an .xml extension.
        Dim logfilename As String = path & Flightlog.ymd & "-" & departure & "-" & arrival & ".txt"
        Return logfilename
    End Function
    Function reportname(departure, arrival)
        Dim logfilename As String = path & "reports\" & Flightlog.ymd & "-" & departure & "-" & arrival & ".xml"
        Return logfilename
    End Function
    ''' <summary>
    ''' Order matters: checktextlog empties both files, CreateFlightXml appends one skeleton, and
    ''' only then can FillXmlReport load it. Filling first would fail on an empty file, and without
    ''' the truncation an older report would leave two root elements. flightstarted is set only
    ''' after the log has been read back.
    ''' </summary>
    Sub startflight()

        FsuipcData.tookof = False
        FsuipcData.departed = False
        Dim logtext As String

        checktextlog(logname(PublicVariables.dpt_airport_id, PublicVariables.arr_airport_id))
        checktextlog(reportname(PublicVariables.dpt_airport_id, PublicVariables.arr_airport_id))

        FsuipcData.FpFlightLevel = FrmMain.TxtFlightBriefingSchedAltitide.Text
        FrmMain.TmrGetDataFromFs.Start()
        FrmMain.TmrAcars.Start()
        FrmMain.TmrCheckPause.Start()
        FsuipcData.stopwatch.Restart()

        CreateFlightXml()

        ' The flight number is the airline ICAO code and FlightNumber joined without a separator,
        ' and this header is appended to the log.
        logtext = "Flight Number= " & PublicVariables.FlightInfo.data.airline.icao & PublicVariables.FlightInfo.data.FlightNumber &
                        vbNewLine & "Departure=" & " "c & FsuipcData.IcaoDep & vbNewLine & "Destination=" & " "c & FsuipcData.IcaoArr & vbNewLine

        My.Computer.FileSystem.WriteAllText(logname(FsuipcData.IcaoDep, FsuipcData.IcaoArr), logtext, True)

        FillXmlReport("ApiKey", PublicVariables.VaApiKey)
        FillXmlReport("PirepId", PublicVariables.PirepID)
        FillXmlReport("Departure", PublicVariables.dpt_airport_id)
        FillXmlReport("Destination", PublicVariables.arr_airport_id)
        FillXmlReport("AircraftUsed", FsuipcData.getairplaneused())
        FillXmlReport("Route", FrmMain.TxtFlightBriefingtRoute.Text)


        ' FlightLog entries end with an asterisk, and the whole accumulated string is copied into
        ' the report's log element.
        PublicVariables.FlightLog = PublicVariables.FlightLog & "Aircraft Used in flight is " & FsuipcData.getairplaneused() & "*"
        FillXmlReport("log", PublicVariables.FlightLog)

        PublicVariables.startcoordlat = FsuipcData.getlatitude()
        PublicVariables.startcoordlon = FsuipcData.getlongitude()

        readLog()

        FrmMain.CombSubFleet.Enabled = False
        FrmMain.CombAircraft.Enabled = False
        FrmMain.BtnStartFlight.Visible = False
        FsuipcData.flightstarted = True
        FrmMain.RichDepMetar.Text = DBFunctions.downloadmetar(FsuipcData.IcaoDep)
        FrmMain.RichArrMetar.Text = DBFunctions.downloadmetar(FsuipcData.IcaoArr)
        FrmMain.TxtMainSchDepTime.Text = PublicVariables.FlightInfo.data.DptTime
        FrmMain.TxtMainSchArrivalTime.Text = PublicVariables.FlightInfo.data.ArrTime
        FrmMain.TxtMainSchFlightTime.Text = PublicVariables.FlightInfo.data.FlightTime
        PublicVariables.airline_id = PublicVariables.FlightInfo.data.airline.Id
        FrmMain.TxtMainFlightNo.Text = PublicVariables.FlightInfo.data.airline.icao & PublicVariables.FlightInfo.data.FlightNumber
        FrmMain.TxtMainDepartureIcao.Text = PublicVariables.FlightInfo.data.DptAirportId
        FrmMain.TxtMainArrivalIcao.Text = PublicVariables.FlightInfo.data.ArrAirportId

        FrmMain.NaviGationTabs.SelectedTab = FrmMain.TabLiveFlight
    End Sub
    ''' <summary>
    ''' Both branches write an empty string without appending, so the file is created or truncated,
    ''' but only if the base folder exists. di.Create() runs afterwards either way, so on a first
    ''' run the folder appears and the file does not. Inside this method the parameter shadows the
    ''' logname function.
    ''' </summary>
    Sub checktextlog(ByRef logname)
        Dim di As New IO.DirectoryInfo(path)
        Try
            If di.Exists Then
                Dim logfileexists As Boolean = My.Computer.FileSystem.FileExists(logname)

                If logfileexists = False Then

                    My.Computer.FileSystem.WriteAllText(logname, String.Empty, False)

                ElseIf logfileexists = True Then

                    My.Computer.FileSystem.WriteAllText(logname, String.Empty, False)

                End If
            End If


            di.Create()
        Catch ex As Exception


            MsgBox(ex.Message)


        End Try
    End Sub


    ''' <summary>
    ''' Uses the spherical law of cosines. Clamping the cosine to 1 keeps Acos from returning NaN
    ''' when rounding pushes it past 1 for identical points. Degrees of arc become statute miles via
    ''' 60 nautical miles times 1.1515: one degree gives 69.09 miles, 111.19 for K and 60.0 for N,
    ''' and any other unit stays in miles.
    ''' </summary>
    Function Calculatedistance(ByVal lat1 As Double, ByVal lon1 As Double, ByVal lat2 As Double, ByVal lon2 As Double, ByVal unit As Char) As Double

        Dim theta = lon1 - lon2
        Dim dist As Double = Math.Sin(deg2rad(lat1)) *
            Math.Sin(deg2rad(lat2)) +
            Math.Cos(deg2rad(lat1)) *
            Math.Cos(deg2rad(lat2)) *
            Math.Cos(deg2rad(theta))
        dist = Math.Acos(Math.Min(dist, 1))
        dist = rad2deg(dist)
        dist = dist * 60 * 1.1515
        If (unit = "K") Then
            dist = dist * 1.609344
        ElseIf (unit = "N") Then
            dist = dist * 0.8684
        End If

        Return dist
    End Function
    Private Function deg2rad(ByVal deg As Double) As Double
        Return (deg * Math.PI / 180.0)
    End Function
    Private Function rad2deg(ByVal rad As Double) As Double
        Return rad / Math.PI * 180.0
    End Function
    ''' <summary>
    ''' Display and value pair for combo-box binding; the constructor takes the long name first.
    ''' </summary>
    Public Class Values
        Private myShortName As String
        Private myLongName As String

        ' The constructor is called when an Item is created.
        Public Sub New(ByVal strLongName As String, ByVal strShortName As String)
            myShortName = strShortName
            myLongName = strLongName
        End Sub

        Public ReadOnly Property ShortName() As String
            Get
                Return myShortName
            End Get
        End Property

        Public ReadOnly Property LongName() As String
            Get
                Return myLongName
            End Get
        End Property
    End Class

    ''' <summary>
    ''' SelectedValue becomes the ShortName, so choosing Cargo yields 1.
    ''' </summary>
    Sub ValueSelect() 'this will insert 3 items into the combobox
        Dim myList As New ArrayList()
        myList.Add(New Values("Passenger", "0"))
        myList.Add(New Values("Cargo", "1"))
        myList.Add(New Values("Charter", "2"))
        FrmMain.combflighttype.DataSource = myList
        FrmMain.combflighttype.DisplayMember = "LongName"
        FrmMain.combflighttype.ValueMember = "ShortName"
    End Sub
    ''' <summary>
    ''' Appends the empty report skeleton and relies on checktextlog having emptied the file first.
    ''' Source is the only preset field; the others start empty for FillXmlReport.
    ''' </summary>
    Sub CreateFlightXml()
        Dim flightdata As String = "
       <xmlreport>
      <ApiKey></ApiKey>
      <PirepId></PirepId>
      <Departure></Departure>
      <Destination></Destination>
      <AircraftUsed></AircraftUsed>
      <Source>EvraTec2</Source>
      <Route></Route>
      <log></log>
      <FuelUsed></FuelUsed>
      <Flighttime></Flighttime>
      <Landingrate></Landingrate>
      <AcarsCoords></AcarsCoords>
      <PirepFiled></PirepFiled>
      </xmlreport>"

        My.Computer.FileSystem.WriteAllText(reportname(PublicVariables.dpt_airport_id, PublicVariables.arr_airport_id), flightdata, True)

    End Sub
    ''' <summary>
    ''' Each call loads, edits and saves the whole report. Field becomes the path xmlreport/Field,
    ''' so an unknown name matches nothing and the file stays unchanged without any error.
    ''' </summary>
    Sub FillXmlReport(ByVal Field, ByVal Value)
        Dim document = New XmlDocument()
        document.Load(reportname(PublicVariables.dpt_airport_id, PublicVariables.arr_airport_id))
        Dim nodeXPath As XmlNode
        nodeXPath = document.SelectSingleNode(String.Format("xmlreport/" & Field))
        If nodeXPath IsNot Nothing Then
            nodeXPath.InnerText = Value
            document.Save(reportname(PublicVariables.dpt_airport_id, PublicVariables.arr_airport_id))
        End If

    End Sub
    ''' <summary>
    ''' Converts hours:minutes to total minutes as a string: 2:30 gives 150. Parts after the second
    ''' are ignored, and input without a colon throws.
    ''' </summary>
    Function ConvertTimeToMinutes(ByVal time)

        Dim timesplit() As String
        timesplit = Split(time, ":")
        Dim Minutes = (CDbl(timesplit(0)) * 60 + CDbl(timesplit(1)))

        Return Format(Minutes, "0")
    End Function
    ''' <summary>
    ''' Returns the response body, or the string 0 on any failure because exceptions are swallowed;
    ''' Finally closes the response either way.
    ''' </summary>
    Function DirectURL(ByVal address) As String
        Dim result As String = "0"
        Dim request As HttpWebRequest
        Dim response As HttpWebResponse = Nothing
        Dim reader As StreamReader
        Try
            request = DirectCast(WebRequest.Create(address), HttpWebRequest)
            response = DirectCast(request.GetResponse(), HttpWebResponse)
            reader = New StreamReader(response.GetResponseStream())
            result = reader.ReadToEnd()
            reader.Dispose()
        Catch ex As Exception
        Finally
            If response IsNot Nothing Then
                response.Close()
            End If
        End Try

        Return result
    End Function
End Module
