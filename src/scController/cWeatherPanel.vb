''' <summary>
''' Shows temperature, wind, light and rain readings that arrive as text. Each init method shows or
''' hides an icon and label pair, then fills the label through the matching update method. The
''' update methods put "??" in place of empty input and trim digits after a comma. Rain only toggles
''' its icon. zoomMe switches the four icons and the three label fonts between the small and big
''' sets.
''' </summary>
Public Class cWeatherPanel

    Private zoom As Integer = 1

    ''' <summary>
    ''' Both fonts are built once per panel and shared by the three labels; the 2x font is twice the
    ''' 9-point size.
    ''' </summary>
    Private FontText1x As Font = New System.Drawing.Font(New System.Drawing.FontFamily("Arial"), 9.0!, System.Drawing.FontStyle.Bold)
    Private FontText2x As Font = New System.Drawing.Font(New System.Drawing.FontFamily("Arial"), 18.0!, System.Drawing.FontStyle.Bold)

    Public Sub initTemp(ByVal show As Boolean, ByVal data As String)
        I_temp.Visible = show
        L_temp.Visible = show
        updateTemp(data)
    End Sub
    Public Sub initWind(ByVal show As Boolean, ByVal data As String)
        I_wind.Visible = show
        L_wind.Visible = show
        updateWind(data)
    End Sub
    Public Sub initLight(ByVal show As Boolean, ByVal data As String)
        I_light.Visible = show
        L_light.Visible = show
        updateLight(data)
    End Sub
    Public Sub updateTemp(ByVal data As String)
        If data = "" Then
            data = "??"
        Else
            If data.Contains(",") Then
                ' Keeps the comma and one decimal, so "21,37" becomes "21,3°C".
                data = data.Substring(0, data.IndexOf(",") + 2)
            End If
        End If
        L_temp.Text = data & Chr(176) & "C"
    End Sub
    Public Sub updateWind(ByVal data As String)
        If data = "" Then
            data = "??"
        End If
        L_wind.Text = data & " m/s"
    End Sub
    Public Sub updateLight(ByVal data As String)
        If data = "" Then
            data = "??"
        Else
            If data.Contains(",") Then
                ' Drops the comma and all decimals, so "350,8" becomes "350 lux".
                data = data.Substring(0, data.IndexOf(","))
            End If
        End If
        L_light.Text = data & " lux"
    End Sub
    Public Sub updateRain(ByVal data As String)
        ' Only the exact string "1" shows the rain icon; any other value, including empty, hides
        ' it.
        If data = "1" Then
            I_rain.Visible = True
        Else
            I_rain.Visible = False
        End If
    End Sub
    Public Sub zoomMe(ByVal size As Integer)
        Me.zoom = size
        ' Other sizes still update zoom but leave the images and fonts unchanged.
        Select Case size
            Case 1

                Me.I_temp.Image = My.Resources.Icon_temp_small
                Me.I_wind.Image = My.Resources.Icon_wind_small
                Me.I_light.Image = My.Resources.Icon_sun_small
                Me.I_rain.Image = My.Resources.Icon_rain_small

                Me.L_temp.Font = FontText1x
                Me.L_wind.Font = FontText1x
                Me.L_light.Font = FontText1x

            Case 2
                Me.I_temp.Image = My.Resources.Icon_temp_big
                Me.I_wind.Image = My.Resources.Icon_wind_big
                Me.I_light.Image = My.Resources.Icon_sun_big
                Me.I_rain.Image = My.Resources.Icon_rain_big

                Me.L_temp.Font = FontText2x
                Me.L_wind.Font = FontText2x
                Me.L_light.Font = FontText2x

        End Select

    End Sub
End Class
