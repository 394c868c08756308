' Converts objects to Newtonsoft.Json strings and back, with null or empty input giving an empty
' string or T's default instead of calling the serializer.
Option Compare Text
Imports Newtonsoft.Json
Public Module JsonHelper

    Public Function FromClass(Of T)(data As T, Optional isEmptyToNull As Boolean = False, Optional jsonSettings As JsonSerializerSettings = Nothing) As String

        Dim retVal As String = String.Empty

        ' Default values count as missing: for Integer, 0 equals Nothing, so FromClass(0) returns
        ' "" rather than "0".
        If Not EqualityComparer(Of T).Default.Equals(data, Nothing) Then
            retVal = JsonConvert.SerializeObject(data, jsonSettings)
        End If

        If isEmptyToNull = True Then
            ' Only the exact "{}" becomes "null"; an empty result stays "".
            Return If(retVal = "{}", "null", retVal)
        End If

        Return retVal
    End Function

    Public Function ToClass(Of T)(data As String, Optional jsonSettings As JsonSerializerSettings = Nothing) As T

        Dim retVal = Nothing

        ' Null or empty text skips deserialization and returns Nothing cast to T.
        If Not String.IsNullOrEmpty(data) Then
            retVal = If(jsonSettings Is Nothing, JsonConvert.DeserializeObject(Of T)(data), JsonConvert.DeserializeObject(Of T)(data, jsonSettings))
        End If

        Return DirectCast(retVal, T)
    End Function
End Module
