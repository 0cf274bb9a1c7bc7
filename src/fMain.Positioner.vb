' Keeps the positioner and location controls consistent with each other as the user edits them.
' The DiSEqC 1.1 checkbox follows its numeric field. Each latitude and longitude number and its
' hemisphere combo drive each other, so changing either updates the other. The motor-type radio
' buttons switch between the USALS group and the DiSEqC 1.2 position field. Picking a country
' refills the city list, and picking a city fills in its coordinates.
Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    Public Delegate Sub AddTextDelegate(ByVal [text] As String)

    Private Sub nDiseqc11_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nDiseqc11.ValueChanged
        ' Any non-zero port number turns DiSEqC 1.1 on, so the checkbox cannot disagree with the
        ' value.
        If nDiseqc11.Value = 0 Then
            chkDiseqc11.Checked = False
        Else
            chkDiseqc11.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The country list is refilled every time the drop-down opens.
    ''' </summary>
    Private Sub cCountryList_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cCountryList.DropDown
        GetCountryList(cCountryList)
    End Sub

    Private Sub nLat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nLat.ValueChanged
        ' Setting the index raises cLat_SelectedIndexChanged, which then adjusts the sign of the
        ' value to match.
        If nLat.Value < 0 Then
            cLat.SelectedIndex = 1
        Else
            cLat.SelectedIndex = 0
        End If
    End Sub

    Private Sub nLong_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nLong.ValueChanged
        If nLong.Value < 0 Then
            cLong.SelectedIndex = 1
        Else
            cLong.SelectedIndex = 0
        End If
    End Sub

    Private Sub cLat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cLat.SelectedIndexChanged
        If cLat.SelectedIndex = 0 Then
            ' Replace turns the Decimal into text, strips the minus and converts it back, so -45.5
            ' becomes 45.5.
            nLat.Value = Replace(nLat.Value, "-", "")
        Else
            ' The minus is added only when it is missing, so re-selecting the southern entry does
            ' not produce "--".
            If nLat.Value.ToString().Substring(0, 1) <> "-" Then
                nLat.Value = "-" & nLat.Value
            End If
        End If
    End Sub

    Private Sub cLong_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cLong.SelectedIndexChanged
        If cLong.SelectedIndex = 0 Then
            nLong.Value = Replace(nLong.Value, "-", "")
        Else
            If nLong.Value.ToString().Substring(0, 1) <> "-" Then
                nLong.Value = "-" & nLong.Value
            End If
        End If
    End Sub

    Private Sub rDisabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rDisabled.CheckedChanged
        ' CheckedChanged also fires when this button is unchecked, so nWait is re-enabled whenever
        ' another motor type is chosen.
        boxUSALS.Enabled = False
        nD12Pos.Enabled = False
        If rDisabled.Checked = True Then
            nWait.Enabled = False
        Else
            nWait.Enabled = True
        End If
    End Sub

    Private Sub rSTABUSALS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rSTABUSALS.CheckedChanged
        boxUSALS.Enabled = True
        nD12Pos.Enabled = False
    End Sub

    Private Sub rSG2100_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rSG2100.CheckedChanged
        boxUSALS.Enabled = True
        nD12Pos.Enabled = False
    End Sub

    Private Sub rDISEQC12pos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rDISEQC12pos.CheckedChanged
        boxUSALS.Enabled = False
        nD12Pos.Enabled = True
    End Sub

    Private Sub cCountryList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cCountryList.SelectedIndexChanged
        GetCityList(cCityList, cCountryList.Text)
    End Sub

    Private Sub cCityList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cCityList.SelectedIndexChanged
        ' City coordinates use "." as the decimal mark; swapping in the culture's separator lets
        ' FormatNumber parse them. For example, "52.37" becomes "52,37" and then "52,4". The
        ' SelectedIndex lookup relies on the coordinate lists matching the combo order filled by
        ' GetCityList.
        Dim vLat As Object = Replace(CityListLat(cCityList.SelectedIndex), ".", Application.CurrentCulture.NumberFormat.NumberDecimalSeparator)
        vLat = FormatNumber(vLat, 1, TriState.True, TriState.False, TriState.True)
        DebugLog("Latitude:", "RAW: " & CityListLat(cCityList.SelectedIndex) & ", FORMATED: " & vLat)
        ' Assigning the value raises nLat_ValueChanged, which sets the hemisphere from the sign.
        nLat.Value = vLat
        Dim vLong As Object = Replace(CitylistLong(cCityList.SelectedIndex), ".", Application.CurrentCulture.NumberFormat.NumberDecimalSeparator)
        vLong = FormatNumber(vLong, 1, TriState.True, TriState.False, TriState.True)
        DebugLog("Longitude:", "RAW: " & CitylistLong(cCityList.SelectedIndex) & ", FORMATED: " & vLong)
        nLong.Value = vLong
    End Sub

End Class
