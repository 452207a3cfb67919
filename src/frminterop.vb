Partial Public Class frmInterop

    Dim strCrLf As String = vbCrLf

    ' See webreference (proxy) folder to view this methods used by this proxy
    Private Sub cmbDelphi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDelphi.Click
        Dim prx As New DelphiRomanArabic.IRomanservice
        Dim oldCursor As Cursor = Cursor.Current

        Cursor.Current = Cursors.WaitCursor
        ' Lets the wait cursor paint before the blocking web service call.
        Application.DoEvents()

        With txtDelphiReq
            ' Text whose leading digits parse above zero (Val gives 2002 for "2002") goes to
            ' IntToRoman as its number, or as those digits when other characters follow ("12abc"),
            ' while that fits an Integer; anything else, including "0" and "MMII", goes to RomanToInt.
            Dim number As Double = If(IsNumeric(.Text), CDbl(.Text), Val(.Text))
            If Val(.Text) > 0 AndAlso number <= Integer.MaxValue Then

                txtDelphiResp.Text = prx.IntToRoman(CInt(number))

            Else

                ' The box itself is uppercased, so the user sees the exact value sent to
                ' RomanToInt.
                .Text = UCase(.Text)
                txtDelphiResp.Text = CStr(prx.RomanToInt(.Text))

            End If
        End With

        Cursor.Current = oldCursor
    End Sub

    ' See webreference (proxy) folder to view this methods used by this proxy
    Private Sub cmbCapeClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCapeClear.Click
        Dim summary As CapeClearWeather.WeatherSummary
        Dim prxCape As New CapeClearWeather.AirportWeather
        Dim oldCursor As Cursor = Cursor.Current

        Cursor.Current = Cursors.WaitCursor
        ' Uppercased once here so both getSummary and getSkyConditions receive the same
        ' identifier.
        txtCapeReq.Text = UCase(txtCapeReq.Text)
        Application.DoEvents()

        With txtCapeResp
            summary = prxCape.getSummary(txtCapeReq.Text)

            .Text = "Location: " & summary.location & strCrLf
            .Text &= "Temperature: " & summary.temp & strCrLf
            .Text &= "Sky condition: " & summary.sky & strCrLf
            .Text &= "Wind: " & summary.wind & strCrLf
            .Text &= "Visibility: " & summary.visibility & strCrLf
            .Text &= "Barometric pressure: " & summary.pressure & strCrLf
            .Text &= "Humidity: " & summary.humidity

            txtSky.Text = prxCape.getSkyConditions(txtCapeReq.Text)
        End With

        Cursor.Current = oldCursor
    End Sub

    ' See webreference (proxy) folder to view this methods used by this proxy
    Private Sub cmbApache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbApache.Click
        Dim prxApache As New ChicagoTraffic.ChicagoTravelTimesService
        Dim oldCursor As Cursor = Cursor.Current

        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' A multiline TextBox only breaks lines on CrLf, so bare Lf line ends from the service are
        ' expanded.
        txtApacheResp.Text = Replace(prxApache.GetTravelTimes(), vbLf, strCrLf)

        Cursor.Current = oldCursor
    End Sub

    ' See webreference (proxy) folder to view this methods used by this proxy
    Private Sub cmbApache2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbApache2.Click
        Dim prxApache2 As New CaliforniaTraffic.CATrafficService
        Dim oldCursor As Cursor = Cursor.Current

        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        txtApacheCA.Text = "Traffic restrictions" & Replace(prxApache2.getTraffic(txtHighway.Text), vbLf, strCrLf)

        Cursor.Current = oldCursor
    End Sub
End Class
