Namespace MyApplication

    ''' <summary>
    ''' Converts between Maidenhead grid locators and latitude/longitude, and gives the great-circle
    ''' bearing and distance between two points. Longitude is negative west, latitude negative
    ''' south.
    ''' </summary>
    Public Class MaidenheadLocator

        Public Structure LatLong
            Public Lat As Double
            Public [Long] As Double
        End Structure

        ' Mean earth radius in km, so Distance is in km.
        Private Const EarthRadius As Double = 6371.0

        ''' <summary>
        ''' Returns the centre of the square, e.g. "FN31" gives 41.5, -73.0 and "FN31pr" gives
        ''' 41.729167, -72.708333. Case is ignored. Pairs are read while they are whole and valid,
        ''' so "FN31p" counts as "FN31". Text whose field is not a locator ("" included) gives 0, 0.
        ''' </summary>
        Public Shared Function LocatorToLatLong(ByVal grid As String) As LatLong
            Dim ll As New LatLong
            Dim g As String
            Dim lon As Double
            Dim lat As Double
            Dim lonSize As Double
            Dim latSize As Double

            If grid Is Nothing Then Return ll
            g = grid.Trim.ToUpper
            If g.Length < 2 OrElse g(0) < "A"c OrElse g(0) > "R"c OrElse g(1) < "A"c OrElse g(1) > "R"c Then
                Return ll
            End If

            ' Field: 20 by 10 degrees.
            lonSize = 20
            latSize = 10
            lon = (AscW(g(0)) - AscW("A"c)) * lonSize - 180
            lat = (AscW(g(1)) - AscW("A"c)) * latSize - 90

            ' Square: 2 by 1 degrees.
            If g.Length >= 4 AndAlso Char.IsDigit(g(2)) AndAlso Char.IsDigit(g(3)) Then
                lonSize = 2
                latSize = 1
                lon += (AscW(g(2)) - AscW("0"c)) * lonSize
                lat += (AscW(g(3)) - AscW("0"c)) * latSize

                ' Subsquare: 5 by 2.5 minutes.
                If g.Length >= 6 AndAlso g(4) >= "A"c AndAlso g(4) <= "X"c AndAlso g(5) >= "A"c AndAlso g(5) <= "X"c Then
                    lonSize = 2 / 24
                    latSize = 1 / 24
                    lon += (AscW(g(4)) - AscW("A"c)) * lonSize
                    lat += (AscW(g(5)) - AscW("A"c)) * latSize
                End If
            End If

            ll.Lat = lat + latSize / 2
            ll.Long = lon + lonSize / 2
            Return ll
        End Function

        Public Shared Function LatLongToLocator(ByVal ll As LatLong) As String
            Return LatLongToLocator(ll.Lat, ll.Long)
        End Function

        ''' <summary>
        ''' Gives six characters, field and square upper case and subsquare lower case, e.g.
        ''' 41.714775, -72.727260 gives "FN31pr".
        ''' </summary>
        Public Shared Function LatLongToLocator(ByVal lat As Double, ByVal lon As Double) As String
            Dim x As Double
            Dim y As Double
            Dim fx As Integer
            Dim fy As Integer
            Dim sx As Integer
            Dim sy As Integer
            Dim ssx As Integer
            Dim ssy As Integer

            ' Longitude is wrapped into 0..360 from 180 W, latitude held inside 0..180 from the
            ' south pole.
            x = ((lon + 180) Mod 360 + 360) Mod 360
            y = Math.Min(Math.Max(lat + 90, 0), 179.999999)

            fx = CInt(Math.Floor(x / 20))
            fy = CInt(Math.Floor(y / 10))
            sx = CInt(Math.Floor((x - fx * 20) / 2))
            sy = CInt(Math.Floor(y - fy * 10))
            ssx = CInt(Math.Floor((x - fx * 20 - sx * 2) * 12))
            ssy = CInt(Math.Floor((y - fy * 10 - sy) * 24))
            ssx = Math.Min(ssx, 23)
            ssy = Math.Min(ssy, 23)

            Return ChrW(AscW("A"c) + fx) & ChrW(AscW("A"c) + fy) & sx.ToString & sy.ToString &
                ChrW(AscW("a"c) + ssx) & ChrW(AscW("a"c) + ssy)
        End Function

        ''' <summary>
        ''' Initial great-circle bearing from one point to the other, in degrees 0 to 360 from true
        ''' north.
        ''' </summary>
        Public Shared Function Azimuth(ByVal fromPos As LatLong, ByVal toPos As LatLong) As Double
            Dim lat1 As Double = ToRad(fromPos.Lat)
            Dim lat2 As Double = ToRad(toPos.Lat)
            Dim dlon As Double = ToRad(toPos.Long - fromPos.Long)
            Dim y As Double = Math.Sin(dlon) * Math.Cos(lat2)
            Dim x As Double = Math.Cos(lat1) * Math.Sin(lat2) - Math.Sin(lat1) * Math.Cos(lat2) * Math.Cos(dlon)
            Dim az As Double = Math.Atan2(y, x) * 180 / Math.PI
            Return (az + 360) Mod 360
        End Function

        Public Shared Function Azimuth(ByVal fromGrid As String, ByVal toGrid As String) As Double
            Return Azimuth(LocatorToLatLong(fromGrid), LocatorToLatLong(toGrid))
        End Function

        ''' <summary>
        ''' Great-circle distance in km (haversine).
        ''' </summary>
        Public Shared Function Distance(ByVal fromPos As LatLong, ByVal toPos As LatLong) As Double
            Dim lat1 As Double = ToRad(fromPos.Lat)
            Dim lat2 As Double = ToRad(toPos.Lat)
            Dim dlat As Double = lat2 - lat1
            Dim dlon As Double = ToRad(toPos.Long - fromPos.Long)
            Dim a As Double = Math.Sin(dlat / 2) ^ 2 + Math.Cos(lat1) * Math.Cos(lat2) * Math.Sin(dlon / 2) ^ 2
            Return 2 * EarthRadius * Math.Asin(Math.Min(1, Math.Sqrt(a)))
        End Function

        Public Shared Function Distance(ByVal fromGrid As String, ByVal toGrid As String) As Double
            Return Distance(LocatorToLatLong(fromGrid), LocatorToLatLong(toGrid))
        End Function

        Private Shared Function ToRad(ByVal deg As Double) As Double
            Return deg * Math.PI / 180
        End Function

    End Class

End Namespace
