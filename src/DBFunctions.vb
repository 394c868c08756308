' Builds data tables and lookups for the UI. Sources are an airline list from a local XML file,
' the pilot's bids expanded with flight details from the API, a schedule search, single-flight
' lookups and METAR text from a configured web service. API calls go through
' GetPageAsStringByFunction with PublicVariables.VaAddress and VaApiKey, and the replies are
' parsed into JsonResults. AirplanesDataTable is module-wide state: CreateAirplaneDatatable gives
' it its columns and ViewVas clears its rows. Several functions return either a DataTable or an
' error value, so callers must check the type they get.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Xml

''' <summary>
''' Columns appear in the order they are added.
''' </summary>
Module DBFunctions
    ''' <summary>
    ''' Shared by the whole program; only CreateAirplaneDatatable adds its columns.
    ''' </summary>
    Public AirplanesDataTable As New DataTable("Airplanes")

    ''' <summary>
    ''' Adds the eight airplane columns to the shared table and returns that same table. Call it
    ''' once: a second call would add column names already present, which DataColumnCollection
    ''' rejects with an exception. The columns are untyped, so they hold strings.
    ''' </summary>
    Function CreateAirplaneDatatable()


        Dim IdColumn As New DataColumn("id")
        Dim SubfleetIdColumn As New DataColumn("subfleet_id")
        Dim IcaoColumn As New DataColumn("icao")
        Dim AirportIdColumn As New DataColumn("airport_id")
        Dim NameColumn As New DataColumn("name")

        Dim RegistrationColumn As New DataColumn("registration")
        Dim TailNumberColumn As New DataColumn("tail_number")
        Dim ActiveColumn As New DataColumn("active")

        AirplanesDataTable.Columns.Add(IdColumn)
        AirplanesDataTable.Columns.Add(SubfleetIdColumn)
        AirplanesDataTable.Columns.Add(IcaoColumn)
        AirplanesDataTable.Columns.Add(AirportIdColumn)
        AirplanesDataTable.Columns.Add(NameColumn)
        AirplanesDataTable.Columns.Add(RegistrationColumn)
        AirplanesDataTable.Columns.Add(TailNumberColumn)
        AirplanesDataTable.Columns.Add(ActiveColumn)

        Return AirplanesDataTable

    End Function

    ''' <summary>
    ''' Turns each entry of PublicVariables.PilotBids into a row, making one API request per bid
    ''' through GetFlightInfo. On any exception the exception text is returned instead of the table,
    ''' so the result is either a DataTable or a String.
    ''' </summary>
    Function GetAllBids()
        Try

            Dim BidsFlightsDataTable As New DataTable("bids")

            Dim FlightIdColumn As New DataColumn("FlightID")
            Dim FlightNumberColumn As New DataColumn("Flight Number")
            Dim AircraftColumn As New DataColumn("Aircraft")
            Dim DepartureColumn As New DataColumn("Departure")
            Dim ArrivalColumn As New DataColumn("Arrival")
            Dim FlightTimeColumn As New DataColumn("Flight Time")

            Dim Results As String = ""

            BidsFlightsDataTable.Columns.Add(FlightIdColumn)
            BidsFlightsDataTable.Columns.Add(FlightNumberColumn)
            BidsFlightsDataTable.Columns.Add(AircraftColumn)
            BidsFlightsDataTable.Columns.Add(DepartureColumn)
            BidsFlightsDataTable.Columns.Add(ArrivalColumn)
            BidsFlightsDataTable.Columns.Add(FlightTimeColumn)

            For Each Bid In PublicVariables.PilotBids
                Dim Flight = GetFlightInfo(Bid.FlightId)

                Dim row As DataRow = BidsFlightsDataTable.NewRow
                row("FlightID") = Bid.FlightId
                ' Joins the airline ICAO to the flight number, so "ABC" and 123 give "ABC123".
                row("Flight Number") = Flight.data.airline.icao & Flight.data.FlightNumber

                ' Each type is put in front of what is already there, so subfleets A then B give
                ' "B - A - ": reverse order, with a trailing separator.
                For Each Subfleet In Flight.data.Subfleets
                    Results = Subfleet.Type & " - " & Results
                Next

                row("Aircraft") = Results
                row("Departure") = Flight.data.DptAirportId
                row("Arrival") = Flight.data.ArrAirportId
                row("Flight Time") = Flight.data.FlightTime
                BidsFlightsDataTable.Rows.Add(row)

                ' Reset so the next bid's aircraft list does not carry this bid's types.
                Results = ""

            Next

            Return BidsFlightsDataTable
        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Reads the airline list from AirlineData\AirlineData.xml under UiFunctions.path into a
    ''' three-column table. Any failure returns False instead of a table. Failures include a missing
    ''' file, or an Airline element lacking one of the three children, since the indexer then yields
    ''' Nothing.
    ''' </summary>
    Function ViewVas()
        Try

            ' Empties the rows of the shared airplane table; its columns stay.
            AirplanesDataTable.Clear()


            Dim doc As New XmlDocument
            Dim docroot As XmlElement = Nothing
            Dim docRows As XmlNodeList = Nothing
            Dim row As XmlNode = Nothing
            doc.Load(UiFunctions.path & "AirlineData\AirlineData.xml")
            docroot = doc.DocumentElement
            ' Selects every Airline element whose parent is an Airlines element, at any depth of
            ' the document.
            docRows = docroot.SelectNodes("//Airlines/Airline")

            Dim data As New DataTable("Airlines")
            Dim VaNameColumn As New DataColumn("VaName")
            Dim VaWebsiteColumn As New DataColumn("VaWebsite")
            Dim VaapiColumn As New DataColumn("VaApi")

            data.Columns.Add(VaNameColumn)
            data.Columns.Add(VaWebsiteColumn)
            data.Columns.Add(VaapiColumn)

            Dim d As DataRow
            For Each row In docRows
                d = data.NewRow
                ' The XmlNode indexer picks the first child element with the given name.
                d("VaName") = row("VaName").InnerText
                d("VaWebsite") = row("VaWebsite").InnerText
                d("VaApi") = row("VaApi").InnerText
                data.Rows.Add(d)
            Next
            Return data
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Searches flights with a fixed departure filter of KAUS and stores the parsed reply in
    ''' PublicVariables.Flights. It then copies each flight into a local schedules table.
    ''' </summary>
    Sub GetAllFlights()

        PublicVariables.Flights = JsonHelper.ToClass(Of JsonResults) _
            (GetPageAsStringByFunction(PublicVariables.VaAddress, PublicVariables.VaApiKey, "flights/search?depicao=KAUS", ""))


        'Create the datable

        Dim Flight As New DataTable("schedules")

        Dim FlightNumberColumn As New DataColumn("Flight No")
        Dim FlightIdColumn As New DataColumn("FlightID")
        Dim DepartureColumn As New DataColumn("Departure")
        Dim ArrivalColumn As New DataColumn("Arrival")
        Dim FlightTimeColumn As New DataColumn("Flight Time")
        Dim DepartureIcao As New DataColumn("DepartureIcao")
        Dim ArrivalIcao As New DataColumn("ArrivalIcao")
        Dim DepartureTime As New DataColumn("Departure Time")
        Dim ArrivalTime As New DataColumn("Arrival Time")

        ' FlightID becomes the first column even though Flight No is declared first, because
        ' position follows the order of Add calls.
        Flight.Columns.Add(FlightIdColumn)
        Flight.Columns.Add(FlightNumberColumn)
        Flight.Columns.Add(DepartureColumn)
        Flight.Columns.Add(ArrivalColumn)
        Flight.Columns.Add(FlightTimeColumn)
        Flight.Columns.Add(DepartureIcao)
        Flight.Columns.Add(ArrivalIcao)
        Flight.Columns.Add(DepartureTime)
        Flight.Columns.Add(ArrivalTime)

        ' Departure, Arrival and Flight Time are never set in this loop, so those cells hold
        ' DBNull in each row.
        For Each sce In PublicVariables.Flights.Data

            Dim row As DataRow = Flight.NewRow
            row("FlightID") = sce.id
            row("Flight No") = sce.FlightNumber
            row("DepartureIcao") = sce.DptAirportId
            row("ArrivalIcao") = sce.ArrAirportId
            row("Departure Time") = sce.DptTime
            row("Arrival Time") = sce.ArrTime
            Flight.Rows.Add(row)


        Next


    End Sub

    ''' <summary>
    ''' Fetches one flight by id, shows the raw reply in FrmMain.RichTextBox1 and returns it parsed;
    ''' GetAllBids calls this once per bid.
    ''' </summary>
    Function GetFlightInfo(FlightID As String)
        Dim PageAsString As String = GetPageAsStringByFunction(PublicVariables.VaAddress, PublicVariables.VaApiKey, "flights/" & FlightID, "")
        FrmMain.RichTextBox1.Text = PageAsString
        Dim Flight As JsonResults = JsonHelper.ToClass(Of JsonResults) _
            (PageAsString)

        Return (Flight)

    End Function

    ''' <summary>
    ''' Returns the service's reply body as text for the given station code. On any failure it
    ''' returns a fixed "No metar available for" message; this includes HTTP error statuses, which
    ''' GetResponse raises as exceptions. The icao argument is read but never changed.
    ''' </summary>
    Public Function downloadmetar(ByRef icao As String)
        Dim reqout As System.Net.HttpWebRequest
        Dim resp As System.Net.HttpWebResponse
        Dim sr As StreamReader
        Dim result As String
        Try
            ' The METAR service's base address is the MetarAddress setting of the program's config file.
            reqout = DirectCast(System.Net.WebRequest.Create(System.Configuration.ConfigurationManager.AppSettings("MetarAddress") & "/metar.php?id=" & icao), System.Net.HttpWebRequest)
            resp = DirectCast(reqout.GetResponse(), System.Net.HttpWebResponse)
            sr = New StreamReader(resp.GetResponseStream())
            result = sr.ReadToEnd
            sr.Close()
            Return result
        Catch ex As Exception
            Return "No metar available for " & icao
        End Try
    End Function


End Module
