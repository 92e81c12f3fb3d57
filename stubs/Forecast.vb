' Part of the stand-in for the forecast site (see Program.vb): renders the forecast page from the
' plain-text forecast file, in the shape that FormWeather.GetWeather reads.
Imports System.Collections.Generic
Imports System.Text

Public Module Forecast
    Public Const PageUrl As String = "http://www.mapion.co.jp/weather/admi/21/21404.html"
    Public Const ImageUrl As String = "http://www.mapion.co.jp/weather/img/"
    Private ReadOnly DayNames() As String = {"日", "月", "火", "水", "木", "金", "土"}

    ''' <summary>
    ''' The page for the forecast file's lines: the satellite image, today's and tomorrow's eight
    ''' 3-hour slots under their date headings, and the weekly table for the seven days after today.
    ''' </summary>
    Public Function Page(ByVal forecastLines As String(), ByVal today As Date) As String
        Dim sections = Read(forecastLines)
        Dim html As New StringBuilder()
        html.Append("<html>" & vbLf & "<head><meta charset=""utf-8"" /></head>" & vbLf & "<body>" & vbLf)
        html.Append("<img src=""" & ImageUrl & "gms.png"" alt=""気象衛星"" />" & vbLf)
        For offset = 0 To 1
            Dim slots = sections(If(offset = 0, "today", "tomorrow"))
            Dim d = today.AddDays(offset)
            html.Append("<table>" & vbLf & "<tr>" & vbLf)
            html.Append("<th colspan=""9""><strong>" & d.Month & "月" & d.Day & "日" & Marker(d) & "</strong></th>" & vbLf & "</tr>" & vbLf)
            Row(html, "<th>天気</th>", slots, Function(s) If(s(0) = "-", "-", Icon("tenki", s(0))))
            Row(html, "<th>気温</th>", slots, Function(s) If(s(1) = "-", "-", s(1) & "℃"))
            Row(html, "<th>降水量</th>", slots, Function(s) If(s(2) = "-", "-", s(2) & "ミリ"))
            Row(html, "<th>風向<br />風速</th>", slots, Function(s) If(s(3) = "-", "-", Icon("kaze", s(3)) & "<br />" & s(4) & "メートル"))
            html.Append("</table>" & vbLf)
        Next
        Dim week = sections("week")
        html.Append("<table id=""weekly"">" & vbLf & "<tr>" & vbLf & "<th>日付</th>" & vbLf)
        For offset = 1 To week.Count
            Dim d = today.AddDays(offset)
            html.Append("<td>" & vbLf & d.ToString("MM") & "月" & d.ToString("dd") & "日<br />" & vbLf & Marker(d) & vbLf & "</td>" & vbLf)
        Next
        html.Append("</tr>" & vbLf)
        Row(html, "<th>天気</th>", week, Function(s) Icon("tenki", s(0)))
        Row(html, "<th>気温</th>", week, Function(s) "<span class=""max"">" & s(1) & "</span><br /><span class=""min"">" & s(2) & "</span>")
        html.Append("<tr>" & vbLf & "<th>降水確率</th>" & vbLf)
        For Each s In week
            html.Append("<td>" & vbLf & s(3) & "%" & vbLf & "</td>" & vbLf)
        Next
        html.Append("</tr>" & vbLf & "</table>" & vbLf & "</body>" & vbLf & "</html>" & vbLf)
        Return html.ToString()
    End Function

    ''' <summary>
    ''' The sections [today], [tomorrow] and [week], each a list of lines split into five fields;
    ''' a missing field is "-".
    ''' </summary>
    Private Function Read(ByVal forecastLines As String()) As Dictionary(Of String, List(Of String()))
        Dim sections As New Dictionary(Of String, List(Of String()))
        Dim current As List(Of String()) = Nothing
        For Each line In forecastLines
            line = line.Trim()
            If line = "" OrElse line.StartsWith("#") Then Continue For
            If line.StartsWith("[") Then
                current = New List(Of String())
                sections(line.Trim("["c, "]"c)) = current
            Else
                Dim fields = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                Array.Resize(fields, 5)
                current.Add(Array.ConvertAll(fields, Function(f) If(f, "-")))
            End If
        Next
        Return sections
    End Function

    Private Sub Row(ByVal html As StringBuilder, ByVal header As String, ByVal cells As List(Of String()), ByVal cell As Func(Of String(), String))
        html.Append("<tr>" & vbLf & header & vbLf)
        For Each s In cells
            html.Append("<td>" & cell(s) & "</td>" & vbLf)
        Next
        html.Append("</tr>" & vbLf)
    End Sub

    Private Function Marker(ByVal d As Date) As String
        Return "（" & DayNames(d.DayOfWeek) & "）"
    End Function

    Private Function Icon(ByVal image As String, ByVal name As String) As String
        Return "<img src=""" & ImageUrl & image & ".png?name=" & Uri.EscapeDataString(name) & """ alt=""" & name & """ />"
    End Function
End Module
