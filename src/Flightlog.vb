' Reads a flight log XML document into module-level string fields, one per known element name,
' which the rest of the program reads after pirepdecode returns. Option Compare Text makes the
' element-name comparisons case-insensitive, so "pilotid" matches "PilotID". Fields keep their
' earlier values for any element the document lacks. A parse error is shown in a message box, and
' fields already read keep their new values.
Option Compare Text

Imports System.Xml
Imports System.IO

Module Flightlog

    ''' <summary>
    ''' Both values are set once, when the module is first used. ymd is that day in yyyyMMdd form, a
    ''' four-digit year followed by two-digit month and day, and nothing here refreshes either
    ''' value.
    ''' </summary>
    Public theDate As DateTime = DateTime.Today
    Public ymd As String = theDate.ToString("yyyyMMdd")
    Public arpt As String = ""
    ''' <summary>
    ''' Each xml field receives the inner XML of the matching element in pirepdecode.
    ''' </summary>
    Public xmlpilotid As String
    Public xmlflightnumber As String
    Public xmldeparture As String
    Public xmldestination As String
    Public xmlAircraftid As String
    Public xmlroute As String
    Public xmlLandingRate As String
    Public xmllog As String
    Public xmlflighttime As String
    Public xmlfuelused As String
    Public xmlpap As String
    Public xmlDepApp As String
    Public xmlDepLat As String
    Public xmlDepLng As String
    Public xmlArrApp As String
    Public xmlArrLat As String
    Public xmlArrLng As String
    Public xmlAircraftUsed As String
    Public xmlAcarsCoords As String
    Public pilotUserName As String
    Public pilotpassword As String
    Public DepApp As String
    Public ArrApp As String

    ''' <summary>
    ''' The argument goes to the XmlTextReader(String) constructor, which treats it as a file path
    ''' or URL to load, not as XML text. Each element whose name is listed below stores its inner
    ''' XML in its field; a name that appears twice keeps the later value.
    ''' </summary>
    Sub pirepdecode(ByVal data As String)

        Dim textReader As XmlTextReader = Nothing
        Try
            textReader = New XmlTextReader(data)
            ' DTDs are skipped rather than processed, so a DOCTYPE does not stop the read.
            textReader.DtdProcessing = DtdProcessing.Ignore
            Dim reader As XmlReader = textReader
            ' Set by the position check at the end of each pass; while it is True the loop
            ' condition short-circuits past Read.
            Dim moved As Boolean = False
            While (moved OrElse reader.Read())
                ' ReadInnerXml leaves the reader on the node after the element's end tag, which
                ' may be the next element: the loop then handles that node instead of reading past it.
                Dim at = textReader.LineNumber & ":" & textReader.LinePosition
                Select Case reader.NodeType
                    Case XmlNodeType.Element

                        ' After a match the reader is on the following node, so the later checks
                        ' in this pass test that node. An element that directly follows can
                        ' therefore be read in the same pass.
                        If reader.Name = "PilotID" Then
                            ' ReadInnerXml returns child markup as well as text.
                            xmlpilotid = reader.ReadInnerXml()
                        End If

                        If reader.Name = "Flightnumber" Then
                            xmlflightnumber = reader.ReadInnerXml()
                        End If

                        If reader.Name = "Departure" Then
                            xmldeparture = reader.ReadInnerXml()
                        End If

                        If reader.Name = "Destination" Then
                            xmldestination = reader.ReadInnerXml()
                        End If

                        If reader.Name = "AircraftRegistration" Then
                            xmlAircraftid = reader.ReadInnerXml()
                        End If

                        If reader.Name = "Route" Then
                            xmlroute = reader.ReadInnerXml()
                        End If

                        If reader.Name = "Flighttime" Then
                            xmlflighttime = reader.ReadInnerXml()
                        End If

                        If reader.Name = "FuelUsed" Then
                            xmlfuelused = reader.ReadInnerXml()
                        End If

                        If reader.Name = "Passengers" Then
                            xmlpap = reader.ReadInnerXml()
                        End If
                        If reader.Name = "Landingrate" Then
                            xmlLandingRate = reader.ReadInnerXml()
                        End If
                        If reader.Name = "log" Then
                            xmllog = reader.ReadInnerXml()
                        End If

                        If reader.Name = "DepApp" Then
                            xmlDepApp = reader.ReadInnerXml()
                        End If
                        If reader.Name = "DepLat" Then
                            xmlDepLat = reader.ReadInnerXml()
                        End If
                        If reader.Name = "DepLng" Then
                            xmlDepLng = reader.ReadInnerXml()
                        End If
                        If reader.Name = "ArrApp" Then
                            xmlArrApp = reader.ReadInnerXml()
                        End If
                        If reader.Name = "ArrLat" Then
                            xmlArrLat = reader.ReadInnerXml()
                        End If
                        If reader.Name = "ArrLng" Then
                            xmlArrLng = reader.ReadInnerXml()
                        End If


                        If reader.Name = "AircraftUsed" Then
                            xmlAircraftUsed = reader.ReadInnerXml()
                        End If
                        If reader.Name = "AcarsCoords" Then
                            xmlAcarsCoords = reader.ReadInnerXml()
                        End If

                End Select
                ' Compares line and column before and after the pass, where a change means
                ' ReadInnerXml consumed an element. For example, 3:2 before and 4:2 after make
                ' moved True.
                moved = (textReader.LineNumber & ":" & textReader.LinePosition) <> at
            End While
            reader.Close()


        Catch ex As Exception
            ' Any load or XML error ends parsing here.
            MsgBox("Flight Log is not corect" & ex.Message)
        Finally
            If textReader IsNot Nothing Then textReader.Close()
        End Try

    End Sub

End Module
