' Shows a weather forecast scraped from one downloaded HTML page: today's and tomorrow's
' conditions by time slot, a satellite image, and, when switched on, the coming Saturday and
' Sunday. GetWeather scans the page line by line and fills the shared string table strTenki, the
' date headings strHizuke and the satellite address strGMS. DrawTenki then copies those strings
' into labels and picture boxes, colouring them through KionSub, RainSub and WindSpeedSub. Load,
' the refresh menu, the weekend menu and a click without a drag each run GetWeather before
' DrawTenki. The weekend block is parsed only while the weekend flag is set. Window position,
' top-most state, opacity choice and weekend flag come from My.Settings at load and are written
' back when the form closes.
Option Explicit On

Imports System.Net
Imports System.Text

''' <summary>
''' Works with FormIkedaMonitor: on load it sets that form's WeatherStatus and MenuWeather check to
''' True. FormClosed clears the menu check, and the Close menu and double-click clear WeatherStatus,
''' so the parent's menu tracks whether this window is open.
''' </summary>
Public Class FormWeather
    ''' <summary>
    ''' Top-most flag: restored from settings in Load, flipped by the menu, saved on close, and
    ''' applied to the form only through FrontViewSet.
    ''' </summary>
    Private WinTopMost As Boolean
    ''' <summary>
    ''' Index 0 to 3 of the opacity menu, not the opacity itself. WinOpacitySet maps 0, 1, 2 and 3
    ''' to 1, 0.8, 0.6 and 0.4, and resets any other value to 0.
    ''' </summary>
    Private WinOpacity As Integer
    ''' <summary>
    ''' Controls the window width, whether GroupBox2 is visible, whether GetWeather parses the
    ''' weekly table, and whether DrawTenki fills the weekend labels.
    ''' </summary>
    Private WeekEnd As Boolean
    ''' <summary>
    ''' For columns 0 to 7 the first index is today (0) or tomorrow (1). The second index there is:
    ''' 0 weather text, 1 weather image address, 2 temperature, 3 rainfall, 4 wind direction text, 5
    ''' wind image address, 6 wind speed. In column 8 the first index is the first or second weekend
    ''' day found, and rows are: 0 date, 1 day marker, 2 weather text, 3 weather image address, 4
    ''' high, 5 low, 6 rain probability.
    ''' </summary>
    Private strTenki(1, 6, 8) As String
    '|<-        今日              ->|<-       明日            ->|   |<-          週末の池田山            ->|
    '| 0 | 1 |2 |3 |4 |5 |6 |7 |8 | 0 | 1 |2 |3 |4 |5 |6 |7 |  |  |  |  |  |  |  |  |  |  |  |  |  |  |  |  |8 |
    '6-9| 9-12  | 12-15 | 15-18 | 18-21 | 21-24 | 24-3  | 3-6   |  -|  -|  -|  -|  -|  -|  -|  -|  -|  -|  -|  -|土/日　|土 日 |  -|  -|
    Private strHizuke(1) As String
    ''' <summary>
    ''' The src value of the page's satellite image. When it is empty, GazoGetsub leaves
    ''' PictureBoxGMS hidden and shows Label00 instead.
    ''' </summary>
    Private strGMS As String
    ''' <summary>
    ''' Where the left button went down, in the coordinates of the control that received the press.
    ''' MouseMove measures each drag step from here.
    ''' </summary>
    Private MousePoint As Point
    ''' <summary>
    ''' Is 0 after load and after every click, and 2 once a drag has moved the window. A click that
    ''' arrives while it is 2 ends a drag and does not refresh.
    ''' </summary>
    Private MouseStatus As Integer

    ''' <summary>
    ''' Runs however the form closes, whether from the menu, a double-click or the system. It
    ''' unchecks the parent's menu item and stores the four preferences and the position that
    ''' Weather_Load reads back next time.
    ''' </summary>
    Private Sub Weather_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '天気ウィンドウのMenu項目をクリア
        FormIkedaMonitor.MenuWeather.Checked = False
        'ウィンドウの最前面表示の状態を記録
        My.Settings.WeatherTopMost = WinTopMost
        '透明度を記録
        My.Settings.WeatherOpacity = WinOpacity
        'ウィンドウの座標を記録
        My.Settings.WeatherWinX = Me.Left
        My.Settings.WeatherWinY = Me.Top
        ' The flag is saved as it stands at close, so a change made through MenuWeekEnd during
        ' this session carries over to the next load.
        My.Settings.WeatherWeekEnd = WeekEnd
    End Sub

    ''' <summary>
    ''' Order matters here. WeekEnd must be read before WindowSizeSet because the width depends on
    ''' it, and the width must be set before the position is clamped because the right-edge check
    ''' uses Me.Width. GetWeather must run before DrawTenki, which only copies the arrays into
    ''' controls. EventHandlerSet is called only here, once per form instance, so the mouse handlers
    ''' are not attached twice.
    ''' </summary>
    Private Sub Weather_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '週末ウィンドウを出すかどうかの状態
        WeekEnd= My.Settings.WeatherWeekEnd
        '表示状態をメニューに反映
        MenuWeekEnd.Checked = WeekEnd
        'ウィンドウサイズ設定
        WindowSizeSet()
        'ウィンドウの座標を設定
        Me.Location = New Point(My.Settings.WeatherWinX, My.Settings.WeatherWinY)
        '決められた座標にウィンドウを移動
        If Location.X < 0 Then
            ' The four checks keep the window on the primary screen. Negative coordinates become 0
            ' first, then an edge beyond the screen pulls the window back inside.
            Me.Location = New Point(0, Me.Location.Y)
        End If
        If Location.Y < 0 Then
            Me.Location = New Point(Me.Location.X, 0)
        End If
        ' For example, on a 1920-pixel-wide screen with the 538-pixel weekend width, a saved X of
        ' 1500 gives 1500 + 538 = 2038, which is more than 1920, so X becomes 1920 - 538 = 1382.
        If Location.X + Me.Width > Screen.PrimaryScreen.Bounds.Width Then
            Me.Location = New Point(Screen.PrimaryScreen.Bounds.Width - Me.Width, Me.Location.Y)
        End If
        If Location.Y + Me.Height > Screen.PrimaryScreen.Bounds.Height Then
            Me.Location = New Point(Me.Location.X, Screen.PrimaryScreen.Bounds.Height - Me.Height)
        End If
        '初期化
        MouseStatus = 0
        '表示状態記録
        FormIkedaMonitor.WeatherStatus = True
        '表示状態をメニューに反映
        FormIkedaMonitor.MenuWeather.Checked = True
        '気象データを取得
        GetWeather()
        '天気データをウィンドウに描く
        DrawTenki()
        'イベントハンドラ設定
        EventHandlerSet()
        '最前面表示の状態復旧
        WinTopMost = My.Settings.WeatherTopMost
        ' FrontViewSet pushes the restored flag to both TopMost and the menu check.
        FrontViewSet()
        '前回の透明度を復旧
        WinOpacity = My.Settings.WeatherOpacity
        ' A stored value outside 0 to 3 is turned into 0, fully opaque, by WinOpacitySet.
        WinOpacitySet()
    End Sub

    '明日からの天気を表示するか
    Private Sub WindowSizeSet()
        ' The group box and the form both grow by 110 pixels when the weekend panel is shown (422
        ' to 532 and 428 to 538), so the form stays 6 pixels wider than GroupBox1 in both layouts.
        If WeekEnd Then
            GroupBox1.Width = 532
            Me.Width = 538
            GroupBox2.Visible = True
        Else
            GroupBox1.Width = 422
            Me.Width = 428
            GroupBox2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Resets every output field, downloads the page as UTF-8, and scans it in passes over
    ''' LF-separated lines. The passes read the satellite image, then the today/tomorrow table, and,
    ''' only when WeekEnd is set, the weekly table's dates followed by its weather, temperature and
    ''' rain-probability rows. The weekly passes share one cursor (StartPos, EndPos), so each starts
    ''' where the previous one stopped, and they rely on the rows appearing in that order. Text
    ''' after the last LF is never examined.
    ''' </summary>
    Private Sub GetWeather()
        Dim strHtml As String
        Dim KonoIchi As Integer
        Dim StartPos As Integer
        Dim EndPos As Integer
        Dim CurrentDay As Integer
        Dim CurrentIdx As Integer
        Dim strWork As String
        Dim strHiduke As String
        Dim wc As New WebClient()
        Dim SundayColumn As Integer
        Dim WeekendSlot As Integer
        Dim SaturdayColumn As Integer
        Dim ItemCount As Integer

        'データ格納データを初期化
        For CurrentDay = 0 To 1
            For CurrentIdx = 0 To 6
                For KonoIchi = 0 To 8
                    strTenki(CurrentDay, CurrentIdx, KonoIchi) = "-"
                Next KonoIchi
            Next CurrentIdx
        Next CurrentDay
        ' The image-address rows 1 and 5 are emptied instead of dashed, because GazoGetsub treats
        ' only an empty string as "no image". A dash would be passed to LoadAsync as an address.
        For CurrentDay = 0 To 1
            For KonoIchi = 0 To 7
                strTenki(CurrentDay, 1, KonoIchi) = ""
                strTenki(CurrentDay, 5, KonoIchi) = ""
            Next KonoIchi
        Next CurrentDay
        ' The weekend weather-image cells are emptied for the same reason; the other weekend rows
        ' keep their dash.
        strTenki(0, 3, 8) = ""
        strTenki(1, 3, 8) = ""
        ' The satellite URL and the date headings too, for a page that lacks them or none at all.
        strGMS = ""
        strHizuke(0) = ""
        strHizuke(1) = ""

        'URLからHTMLを取得
        Dim URL As String
        Dim strBuffer As String
        Dim startBuffer As Integer

        SundayColumn = 0
        SaturdayColumn = 0
        ItemCount = 0
        ' CurrentDay stays -1 until the first date heading moves it to 0, so the data rows must
        ' come after a heading.
        CurrentDay = -1
        KonoIchi = 0

        ' The page is downloaded again on every call; nothing is kept between refreshes.
        URL = "http://www.mapion.co.jp/weather/admi/21/21404.html"
        'UTF-8でエンコード
        wc.Encoding = Encoding.UTF8
        'HTMLを読み込む
        Try
            ' The Encoding set above decides how the downloaded bytes become text, and the
            ' Japanese markers searched below must match that text.
            strHtml = wc.DownloadString(URL)
        Catch ex As WebException
            ' No page (no network, a server error): every field keeps its blank or dash.
            strHtml = ""
        Finally
            ' Disposed in Finally so the client is released whether or not the download succeeds.
            wc.Dispose()
        End Try

        'ひまわり取得
        StartPos = 0
        EndPos = strHtml.IndexOf(vbLf, StartPos)
        Do While EndPos > -1
            strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
            ' A line such as <img alt="気象衛星" src="sat.png"> gives strGMS = sat.png. The +1 skips
            ' the quote after src=, and the next quote ends the address. Only the first matching
            ' line is used, because the loop exits after it.
            startBuffer = strBuffer.IndexOf("alt=""気象衛星""")
            If startBuffer > -1 Then
                '来たところはhimawari
                startBuffer = strBuffer.IndexOf("src=")
                If startBuffer > -1 Then
                    '先頭
                    strWork = strBuffer.Substring(startBuffer + "src=".Length + 1)
                    startBuffer = strWork.IndexOf("""")
                    If startBuffer > -1 Then
                        strGMS = strWork.Substring(0, startBuffer)
                        Exit Do
                    Else
                    End If
                Else
                End If
            Else
            End If
            StartPos = EndPos + 1 '次の開始点へ
            EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる
        Loop


        ' The second pass restarts at the top. Each date heading opens a new day, and the weather,
        ' temperature, rainfall and wind rows that follow are read into that day's columns 0 to 7.
        StartPos = 0
        EndPos = strHtml.IndexOf(vbLf, StartPos)
        '何行も有る文を行毎に分類して、その行を切り出して調べる
        Do While EndPos > -1

            strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)

            '今日の日付だからMapionの場合は0時間目から４文字抽出
            startBuffer = strBuffer.IndexOf("<th colspan=""9""><strong>")
            If startBuffer > -1 Then
                ' The four cuts step past the th tag and the strong tag, then keep the text up to
                ' the next tag. For <th colspan="9"><strong>3日（土）</strong></th> the result is
                ' 3日（土）, which DrawTenki later colours by its day marker.
                startBuffer = strBuffer.IndexOf("<")

                strBuffer = strBuffer.Substring(startBuffer + 1)
                startBuffer = strBuffer.IndexOf(">")

                strBuffer = strBuffer.Substring(startBuffer + 1)
                startBuffer = strBuffer.IndexOf("<")

                strBuffer = strBuffer.Substring(startBuffer + 1)
                startBuffer = strBuffer.IndexOf(">")

                strBuffer = strBuffer.Substring(startBuffer + 1)

                startBuffer = strBuffer.IndexOf("<")
                strBuffer = strBuffer.Substring(0, startBuffer)
                ' The heading text has replaced strBuffer, so the row checks below search only
                ' that text on this line. The heading counts 1 toward the 12 that end the pass.
                CurrentDay = CurrentDay + 1
                strHizuke(CurrentDay) = strBuffer
                ItemCount = ItemCount + 1
            Else
            End If

            '天気画像情報の切り出し
            startBuffer = strBuffer.IndexOf("<th>天気</th>")
            If startBuffer > -1 Then
                ' The row's cells sit on the lines after its header, so the inner loop advances
                ' the shared cursor itself, and the outer loop resumes after the last cell read. A
                ' line without a complete <td>...</td> is skipped and does not use up a slot.
                strBuffer = strBuffer.Substring(startBuffer + "<th>天気</th>".Length)
                KonoIchi = 0
                Do While KonoIchi < 8
                    StartPos = EndPos + 1
                    EndPos = strHtml.IndexOf(vbLf, StartPos)
                    strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
                    startBuffer = strBuffer.IndexOf("<td>")
                    If startBuffer > -1 Then
                        strBuffer = strBuffer.Substring(startBuffer + "<td>".Length)
                        startBuffer = strBuffer.IndexOf("</td>")
                        If startBuffer > -1 Then
                            strBuffer = strBuffer.Substring(0, startBuffer)
                            startBuffer = strBuffer.IndexOf("src=")
                            If startBuffer > -1 Then
                                'imageファイル名
                                strWork = strBuffer.Substring(startBuffer + "src=".Length + 1)
                                startBuffer = strWork.IndexOf("""")
                                strWork = strWork.Substring(0, startBuffer)
                                strTenki(CurrentDay, 1, KonoIchi) = strWork
                                startBuffer = strBuffer.IndexOf("alt=")
                                If startBuffer > -1 Then
                                    strWork = strBuffer.Substring(startBuffer + "alt=".Length + 1)
                                    startBuffer = strWork.IndexOf("""")
                                    strWork = strWork.Substring(0, startBuffer)
                                    strTenki(CurrentDay, 0, KonoIchi) = strWork
                                    'alt名
                                End If
                                KonoIchi = KonoIchi + 1
                            Else
                                '天気データが無かった
                                startBuffer = strBuffer.IndexOf("-")
                                If startBuffer > -1 Then
                                    strTenki(CurrentDay, 0, KonoIchi) = "-"
                                    strTenki(CurrentDay, 1, KonoIchi) = ""
                                    KonoIchi = KonoIchi + 1
                                End If
                            End If
                        Else
                        End If
                    Else
                    End If
                Loop
                ' Each row kind adds to the count. With the heading's 1 and the wind row's 2, one
                ' full day adds 1 + 1 + 1 + 1 + 2 = 6.
                ItemCount = ItemCount + 1
            End If

            '気温情報の切り出し
            startBuffer = strBuffer.IndexOf("<th>気温</th>")
            If startBuffer > -1 Then
                strBuffer = strBuffer.Substring(startBuffer + "<th>気温</th>".Length)
                KonoIchi = 0
                ' Temperature cells are stored as written, unit included; KionSub later reads the
                ' number in front of ℃.
                Do While KonoIchi < 8
                    StartPos = EndPos + 1
                    EndPos = strHtml.IndexOf(vbLf, StartPos)
                    strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
                    startBuffer = strBuffer.IndexOf("<td>")
                    If startBuffer > -1 Then
                        strBuffer = strBuffer.Substring(startBuffer + "<td>".Length)
                        startBuffer = strBuffer.IndexOf("</td>")
                        If startBuffer > -1 Then
                            strBuffer = strBuffer.Substring(0, startBuffer)
                            strTenki(CurrentDay, 2, KonoIchi) = strBuffer
                            KonoIchi = KonoIchi + 1
                        Else
                        End If
                    Else
                    End If
                Loop
                ItemCount = ItemCount + 1
            End If

            '降水量情報の切り出し
            startBuffer = strBuffer.IndexOf("<th>降水量</th>")
            If startBuffer > -1 Then
                strBuffer = strBuffer.Substring(startBuffer + "<th>降水量</th>".Length)
                KonoIchi = 0
                Do While KonoIchi < 8
                    StartPos = EndPos + 1
                    EndPos = strHtml.IndexOf(vbLf, StartPos)
                    strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
                    startBuffer = strBuffer.IndexOf("<td>")
                    If startBuffer > -1 Then
                        strBuffer = strBuffer.Substring(startBuffer + "<td>".Length)
                        startBuffer = strBuffer.IndexOf("</td>")
                        If startBuffer > -1 Then
                            strBuffer = strBuffer.Substring(0, startBuffer)
                            ' ミリ becomes mm because RainSub looks for mm to find the number. For
                            ' example, 0.5ミリ is stored as 0.5mm.
                            strTenki(CurrentDay, 3, KonoIchi) = strBuffer.Replace("ミリ", "mm")
                            KonoIchi = KonoIchi + 1
                        Else
                        End If
                    Else
                    End If
                Loop
                ItemCount = ItemCount + 1
            End If

            '風速情報の切り出し
            startBuffer = strBuffer.IndexOf("風速</th>")
            ' The header is matched on 風速</th> without the opening <th>, so any header text that
            ' ends this way matches.
            If startBuffer > -1 Then
                strBuffer = strBuffer.Substring(startBuffer + "風速</th>".Length)
                KonoIchi = 0
                Do While KonoIchi < 8
                    StartPos = EndPos + 1
                    EndPos = strHtml.IndexOf(vbLf, StartPos)
                    strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
                    startBuffer = strBuffer.IndexOf("<td>")
                    If startBuffer > -1 Then
                        strBuffer = strBuffer.Substring(startBuffer + "<td>".Length)
                        startBuffer = strBuffer.IndexOf("</td>")
                        If startBuffer > -1 Then
                            strBuffer = strBuffer.Substring(0, startBuffer)
                            startBuffer = strBuffer.IndexOf("src=")
                            If startBuffer > -1 Then
                                '風向画像
                                strWork = strBuffer.Substring(startBuffer + "src=".Length + 1)
                                startBuffer = strWork.IndexOf("""")
                                strWork = strWork.Substring(0, startBuffer)
                                strTenki(CurrentDay, 5, KonoIchi) = strWork
                                startBuffer = strBuffer.IndexOf("alt=")
                                If startBuffer > -1 Then
                                    '風向
                                    strWork = strBuffer.Substring(startBuffer + "alt=".Length + 1)
                                    startBuffer = strWork.IndexOf("""")
                                    strWork = strWork.Substring(0, startBuffer)
                                    strTenki(CurrentDay, 4, KonoIchi) = strWork
                                End If
                                '風速
                                startBuffer = strBuffer.IndexOf("<br")
                                If startBuffer > -1 Then
                                    strWork = strBuffer.Substring(startBuffer + "<br".Length)
                                    startBuffer = strWork.IndexOf(">")
                                    If startBuffer > -1 Then
                                        strWork = strWork.Substring(startBuffer + 1)
                                        strTenki(CurrentDay, 6, KonoIchi) = strWork.Replace("メートル", "m")
                                    Else
                                    End If
                                End If
                                KonoIchi = KonoIchi + 1
                            Else
                                '風データが無かった
                                startBuffer = strBuffer.IndexOf("-")
                                If startBuffer > -1 Then
                                    strTenki(CurrentDay, 4, KonoIchi) = "-"
                                    strTenki(CurrentDay, 5, KonoIchi) = ""
                                    strTenki(CurrentDay, 6, KonoIchi) = "-"
                                    KonoIchi = KonoIchi + 1
                                End If
                            End If
                        Else
                        End If
                    Else
                    End If
                Loop
                ' Adds 2, so two complete days reach exactly 12.
                ItemCount = ItemCount + 2
            End If

            ' Stops once both days' headings and rows have been read. A page with fewer rows runs
            ' on until no LF is left.
            If ItemCount = 12 Then Exit Do  '決められた行数に達した
            '次行に行く前処理
            StartPos = EndPos + 1
            EndPos = strHtml.IndexOf(vbLf, StartPos)
        Loop

        ' With the weekend panel off, column 8 keeps its initial values, and DrawTenki does not
        ' show them anyway.
        if WeekEnd=False Then Exit sub
        ItemCount = 0
        StartPos = 0
        ' The third pass restarts at the top. Here the cursor advances before a line is examined,
        ' so when a marker line is found the inner loop begins on the line after it.
        EndPos = strHtml.IndexOf(vbLf, StartPos)
        '土日取り出し
        Do While EndPos > -1
            strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
            StartPos = EndPos + 1 '次の開始点へ
            EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる
            startBuffer = strBuffer.IndexOf("id=""weekly""") '週間天気情報の開始確認
            If startBuffer > -1 Then
                Do While EndPos > -1
                    strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
                    StartPos = EndPos + 1 '次の開始点へ
                    EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる
                    '一行毎に「日付」を探す
                    startBuffer = strBuffer.IndexOf("日付</th>")
                    If startBuffer > -1 Then
                        ' WeekendSlot counts the weekend days found so far; it starts at -1 so the
                        ' first one lands in slot 0.
                        WeekendSlot = -1
                        SundayColumn = -1
                        SaturdayColumn = -1
                        ItemCount = -1
                        Do While EndPos > -1
                            strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
                            StartPos = EndPos + 1 '次の開始点へ
                            EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる
                            startBuffer = strBuffer.IndexOf("<br") '日付行の確認
                            If startBuffer > -1 Then
                                ' A date line is one containing a br tag. Its first six characters
                                ' after trimming go into the local strHiduke, which is not the
                                ' field strHizuke. The day marker is expected on the next line,
                                ' which is read and consumed here.
                                strHiduke = strBuffer.Trim.Substring(0, 6)
                                strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
                                StartPos = EndPos + 1 '次の開始点へ
                                EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる
                                ' The day marker is the full-width bracket plus the next two
                                ' characters, for example （土）. ItemCount is the zero-based column
                                ' number and is counted only on date lines.
                                startBuffer = strBuffer.IndexOf("（") '日付行の確認
                                If startBuffer > -1 Then
                                    ItemCount = ItemCount + 1
                                    strWork = strBuffer.Substring(startBuffer, 3) '月日(曜日)
                                    ' Each day's column stays -1 when that day is absent, which
                                    ' never matches a column number because counting starts at 0.
                                    ' Slot 0 takes whichever weekend day appears first, and slot 1
                                    ' the next.
                                    If strWork = "（土）" Then
                                        '土曜日の切り出し
                                        WeekendSlot = WeekendSlot + 1
                                        ' For a table that starts on Thursday, Saturday is column
                                        ' 2 and Sunday column 3, giving slot 0 = Saturday and slot
                                        ' 1 = Sunday. A table that starts on Sunday gives Sunday
                                        ' in column 0, slot 0, and Saturday in column 6, slot 1.
                                        strTenki(WeekendSlot, 0, 8) = strHiduke
                                        strTenki(WeekendSlot, 1, 8) = strWork
                                        SaturdayColumn = ItemCount
                                    End If
                                    If strWork = "（日）" Then
                                        '日曜日の切り出し
                                        WeekendSlot = WeekendSlot + 1
                                        strTenki(WeekendSlot, 0, 8) = strHiduke
                                        strTenki(WeekendSlot, 1, 8) = strWork
                                        SundayColumn = ItemCount
                                    End If
                                Else
                                End If
                            Else
                                ' A line with </tr> and no br tag ends the date row.
                                startBuffer = strBuffer.IndexOf("</tr>") '一行終了の確認
                                If startBuffer > -1 Then
                                    ItemCount = ItemCount + 1
                                    Exit Do
                                End If
                            End If
                        Loop
                        ' This exit and the one below leave both outer searches once the date row
                        ' is done. The cursor is left just past its </tr> for the weather pass.
                        Exit Do
                    Else
                    End If
                Loop
                Exit Do
            Else
            End If
        Loop

        '天気アイコン
        Do While EndPos > -1
            ' Continues from where the date row ended. Each line containing src= inside the
            ' weather row counts as one column.
            strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)

            StartPos = EndPos + 1 '次の開始点へ
            EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる

            '一行毎に「天気」を探す
            startBuffer = strBuffer.IndexOf("天気</th>")
            If startBuffer > -1 Then
                WeekendSlot = -1
                ItemCount = -1
                Do While EndPos > -1
                    strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
                    StartPos = EndPos + 1 '次の開始点へ
                    EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる
                    startBuffer = strBuffer.IndexOf("src=") '天気行の確認
                    If startBuffer > -1 Then
                        ItemCount = ItemCount + 1
                        ' Columns are re-counted from 0 in each row and WeekendSlot from -1. Values
                        ' therefore land in the same slots as the dates because both are taken in
                        ' column order.
                        If SundayColumn = ItemCount Or SaturdayColumn = ItemCount Then
                            '他の行も取得可能
                            strWork = strBuffer.Substring(startBuffer + "src=".Length + 1)
                            startBuffer = strWork.IndexOf("""")
                            strWork = strWork.Substring(0, startBuffer)
                            WeekendSlot = WeekendSlot + 1
                            ' The image address goes to row 3 of column 8 and the alt text to row
                            ' 2, cut the same way as in the daily table.
                            strTenki(WeekendSlot, 3, 8) = strWork
                            startBuffer = strBuffer.IndexOf("alt=")
                            If startBuffer > -1 Then
                                '天気名称
                                strWork = strBuffer.Substring(startBuffer + "alt=".Length + 1)
                                startBuffer = strWork.IndexOf("""")
                                strWork = strWork.Substring(0, startBuffer)
                                strTenki(WeekendSlot, 2, 8) = strWork
                            End If
                        End If
                    Else
                        startBuffer = strBuffer.IndexOf("</tr>") '一行終了の確認
                        If startBuffer > -1 Then
                            ItemCount = ItemCount + 1
                            Exit Do
                        End If
                    End If
                Loop
                ' Only the first weather row is read; the temperature pass continues from here.
                Exit Do
            End If
        Loop
        '気温
        Do While EndPos > -1
            strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)

            StartPos = EndPos + 1 '次の開始点へ
            EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる

            '一行毎に「気温」を探す
            startBuffer = strBuffer.IndexOf("気温</th>")
            If startBuffer > -1 Then
                WeekendSlot = -1
                ItemCount = -1
                Do While EndPos > -1
                    strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
                    StartPos = EndPos + 1 '次の開始点へ
                    EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる
                    ' Only lines containing max count as columns. The +5 skips max plus two
                    ' characters. In <span class="max">12</span>/<span class="min">3</span> it
                    ' lands just after max"> and keeps 12, and min on the same line gives 3.
                    startBuffer = strBuffer.IndexOf("max") '最高気温行の確認
                    If startBuffer > -1 Then
                        ItemCount = ItemCount + 1
                        If SundayColumn = ItemCount Or SaturdayColumn = ItemCount Then
                            '他の行も取得可能
                            strWork = strBuffer.Substring(startBuffer + 5)
                            startBuffer = strWork.IndexOf("<")
                            strWork = strWork.Substring(0, startBuffer)
                            WeekendSlot = WeekendSlot + 1
                            strTenki(WeekendSlot, 4, 8) = strWork
                            startBuffer = strBuffer.IndexOf("min")
                            If startBuffer > -1 Then
                                '最低気温
                                strWork = strBuffer.Substring(startBuffer + 5)
                                startBuffer = strWork.IndexOf("<")
                                strWork = strWork.Substring(0, startBuffer)
                                strTenki(WeekendSlot, 5, 8) = strWork
                            End If
                        End If
                    Else
                        startBuffer = strBuffer.IndexOf("</tr>") '一行終了の確認
                        If startBuffer > -1 Then
                            ItemCount = ItemCount + 1
                            Exit Do
                        End If
                    End If
                Loop
                Exit Do
            End If
        Loop
        '降水確率
        Do While EndPos > -1
            strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)

            StartPos = EndPos + 1 '次の開始点へ
            EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる

            '一行毎に「降水確率」を探す
            startBuffer = strBuffer.IndexOf("降水確率</th>")
            If startBuffer > -1 Then
                WeekendSlot = -1
                ItemCount = -1
                Do While EndPos > -1
                    strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
                    StartPos = EndPos + 1 '次の開始点へ
                    EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる
                    ' A line with <td> opens a column.
                    startBuffer = strBuffer.IndexOf("<td>") '降水確率行の確認
                    If startBuffer > -1 Then
                        ' The value sits on the line after the <td>. It is read and consumed here,
                        ' then stored trimmed in row 6 when the column is a weekend one.
                        strBuffer = strHtml.Substring(StartPos, EndPos - StartPos)
                        StartPos = EndPos + 1 '次の開始点へ
                        EndPos = strHtml.IndexOf(vbLf, StartPos) '次の改行マークの位置を調べる
                        ItemCount = ItemCount + 1
                        If SundayColumn = ItemCount Or SaturdayColumn = ItemCount Then
                            '他の行も取得可能
                            WeekendSlot = WeekendSlot + 1
                            strTenki(WeekendSlot, 6, 8) = strBuffer.Trim
                        End If
                    Else
                        startBuffer = strBuffer.IndexOf("</tr>") '一行終了の確認
                        If startBuffer > -1 Then
                            ItemCount = ItemCount + 1
                            Exit Do
                        End If
                    End If
                Loop
                Exit Do
            End If
        Loop

    End Sub
    ''' <summary>
    ''' Copies the parsed strings into the controls and changes no data, so it can run again at any
    ''' time after GetWeather. Of the eight time slots per day, only slots 2, 3 and 4 are displayed.
    ''' Each weather and wind label receives its text before GazoGetsub runs, so that text is what
    ''' stays visible when there is no image.
    ''' </summary>
    Private Sub DrawTenki()
        'GMS
        GazoGetsub(PictureBoxGMS, Label00, strGMS)

        '
        If strHizuke(0).IndexOf("（土）") > -1 Then
            ' Heading colours come from the day marker in the heading text: （土） is blue, （日） is
            ' red, and anything else is black, including the empty string left when no page was
            ' read.
            Label10.ForeColor = Color.Blue
        ElseIf strHizuke(0).IndexOf("（日）") > -1 Then
            Label10.ForeColor = Color.Red
        Else
            Label10.ForeColor = Color.Black
        End If
        Label10.Text = strHizuke(0)
        If strHizuke(1).IndexOf("（土）") > -1 Then
            Label40.ForeColor = Color.Blue
        ElseIf strHizuke(1).IndexOf("（日）") > -1 Then
            Label40.ForeColor = Color.Red
        Else
            Label40.ForeColor = Color.Black
        End If
        Label40.Text = strHizuke(1)

        '天気-1
        Label12.Text = strTenki(0, 0, 2)
        Label22.Text = strTenki(0, 0, 3)
        Label32.Text = strTenki(0, 0, 4)
        '天気-2
        Label42.Text = strTenki(1, 0, 2)
        Label52.Text = strTenki(1, 0, 3)
        Label62.Text = strTenki(1, 0, 4)
        '天気-3 
        GazoGetsub(PictureBox12, Label12, strTenki(0, 1, 2)) 
        GazoGetsub(PictureBox22, Label22, strTenki(0, 1, 3)) 
        GazoGetsub(PictureBox32, Label32, strTenki(0, 1, 4)) 
        '天気-4
        GazoGetsub(PictureBox42, Label42, strTenki(1, 1, 2)) 
        GazoGetsub(PictureBox52, Label52, strTenki(1, 1, 3)) 
        GazoGetsub(PictureBox62, Label62, strTenki(1, 1, 4)) 
        '気温-1
        KionSub(Label13, strTenki(0, 2, 2))
        KionSub(Label23, strTenki(0, 2, 3))
        KionSub(Label33, strTenki(0, 2, 4))
        '気温-2
        KionSub(Label43, strTenki(1, 2, 2))
        KionSub(Label53, strTenki(1, 2, 3))
        KionSub(Label63, strTenki(1, 2, 4))
        '降水-1
        RainSub(Label14, strTenki(0, 3, 2)) 
        RainSub(Label24, strTenki(0, 3, 3)) 
        RainSub(Label34, strTenki(0, 3, 4)) 
        '降水-2
        RainSub(Label44, strTenki(1, 3, 2)) 
        RainSub(Label54, strTenki(1, 3, 3)) 
        RainSub(Label64, strTenki(1, 3, 4)) 
        '風向名-1
        Label15.Text = strTenki(0, 4, 2)
        Label25.Text = strTenki(0, 4, 3)
        Label35.Text = strTenki(0, 4, 4)
        '風向名-2
        Label45.Text = strTenki(1, 4, 2)
        Label55.Text = strTenki(1, 4, 3)
        Label65.Text = strTenki(1, 4, 4)
        '風向画像-1
        GazoGetsub(PictureBox15, Label15, strTenki(0, 5, 2))
        GazoGetsub(PictureBox25, Label25, strTenki(0, 5, 3))
        GazoGetsub(PictureBox35, Label35, strTenki(0, 5, 4))
        '風向画像-2
        GazoGetsub(PictureBox45, Label45, strTenki(1, 5, 2))
        GazoGetsub(PictureBox55, Label55, strTenki(1, 5, 3))
        GazoGetsub(PictureBox65, Label65, strTenki(1, 5, 4))
        '風速-1
        WindSpeedSub(Label16, strTenki(0, 6, 2))
        WindSpeedSub(Label26, strTenki(0, 6, 3))
        WindSpeedSub(Label36, strTenki(0, 6, 4))
        '風速-2
        WindSpeedSub(Label46, strTenki(1, 6, 2))
        WindSpeedSub(Label56, strTenki(1, 6, 3))
        WindSpeedSub(Label66, strTenki(1, 6, 4))

        ' Everything below fills the weekend panel, which WindowSizeSet hides when WeekEnd is off.
        if WeekEnd=False Then Exit sub
        '土日
        If strTenki(0, 1, 8).IndexOf("（土）") > -1 Then
            ' When no weekend day was found, the marker is still "-", so these labels turn black
            ' and show dashes.
            Label70.ForeColor = Color.FromArgb(24, 24, 225) '青
            Label71.ForeColor = Color.FromArgb(24, 24, 225) '青
        ElseIf strTenki(0, 1, 8).IndexOf("（日）") > -1 Then
            Label70.ForeColor = Color.FromArgb(225, 24, 24) '赤
            Label71.ForeColor = Color.FromArgb(225, 24, 24) '赤
        Else
            Label70.ForeColor = Color.Black
            Label71.ForeColor = Color.Black
        End If
        Label70.Text = strTenki(0, 0, 8)
        Label71.Text = strTenki(0, 1, 8)
        If strTenki(1, 1, 8).IndexOf("（土）") > -1 Then
            Label80.ForeColor = Color.FromArgb(24, 24, 225) '青
            Label81.ForeColor = Color.FromArgb(24, 24, 225) '青
        ElseIf strTenki(1, 1, 8).IndexOf("（日）") > -1 Then
            Label80.ForeColor = Color.FromArgb(225, 24, 24) '赤
            Label81.ForeColor = Color.FromArgb(225, 24, 24) '赤
        Else
            Label80.ForeColor = Color.Black
            Label81.ForeColor = Color.Black
        End If
        Label80.Text = strTenki(1, 0, 8)
        Label81.Text = strTenki(1, 1, 8)
        '気温差-1
        Label72.Text = strTenki(0, 2, 8)
        Label82.Text = strTenki(1, 2, 8)
        ' The weekend weather uses the same pairing as the daily one: Label72 and Label82 hold the
        ' alt text that shows when the image address is empty.
        GazoGetsub(PictureBox72, Label72, strTenki(0, 3, 8))
        GazoGetsub(PictureBox82, Label82, strTenki(1, 3, 8))
        ' High, low and rain probability are shown exactly as parsed, without the colour bands
        ' used for the daily table.
        Label731.Text = strTenki(0, 4, 8)
        Label831.Text = strTenki(1, 4, 8)
        Label733.Text = strTenki(0, 5, 8)
        Label833.Text = strTenki(1, 5, 8)
        Label74.Text = strTenki(0, 6, 8)
        Label84.Text = strTenki(1, 6, 8)

    End Sub
    ''' <summary>
    ''' Shows the image in prmPic when prmUrl is non-empty, and otherwise shows the paired label in
    ''' gray. LoadAsync returns before the image arrives, so the label is hidden and the picture
    ''' shown at once. The Catch covers only exceptions raised by the call itself; the PictureBox
    ''' reports errors during the background load through its LoadCompleted event.
    ''' </summary>
    Private Sub GazoGetsub(ByVal prmPic As PictureBox, ByVal prmLbl As Label, ByVal prmUrl As String)
        If prmUrl.Length > 0 Then
            'pictureボックスにサイズ合わせをする
            prmPic.SizeMode = PictureBoxSizeMode.StretchImage
            prmPic.WaitOnLoad = False
            Try
                '画像ファイル読み込み
                prmPic.LoadAsync(prmUrl)
                prmLbl.Visible = False
                prmPic.Visible = True
            Catch er As Exception
                ' On a failed call the label text becomes ？. In the empty-address branch below,
                ' the text DrawTenki set earlier is kept and only turned gray.
                prmLbl.ForeColor = Color.Gray
                prmLbl.Text = "？"
                prmLbl.Visible = True
                prmPic.Visible = False
            End Try
        Else
            '天気未取得の場合
            prmLbl.ForeColor = Color.Gray
            prmLbl.Visible = True
            prmPic.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Colours a temperature label by the number in front of ℃ and always shows the original text.
    ''' ℃ must sit at an index above 0, so at least one character has to come before it; a dash has
    ''' no ℃ and gives gray. Each band's upper limit is inclusive: 18 is Blue, 18.5 is Green, 30 is
    ''' Orange and 31 is Red.
    ''' </summary>
    Private Sub KionSub(ByVal prmLabel As Label, ByVal prmKion As String)
        Dim KionPos As Integer
        Dim Kion As Single
        Dim KionStr As String

        KionPos = prmKion.IndexOf("℃")
        If KionPos > 0 Then
            KionStr = prmKion.Substring(0, KionPos)
            Kion = Single.Parse(KionStr)
            If Kion <= 0 Then
                prmLabel.ForeColor = Color.AliceBlue
            ElseIf Kion <= 6 Then
                prmLabel.ForeColor = Color.LightCyan
            ElseIf Kion <= 12 Then
                prmLabel.ForeColor = Color.SkyBlue
            ElseIf Kion <= 18 Then
                prmLabel.ForeColor = Color.Blue
            ElseIf Kion <= 24 Then
                prmLabel.ForeColor = Color.Green
            ElseIf Kion <= 30 Then
                prmLabel.ForeColor = Color.Orange
            Else
                prmLabel.ForeColor = Color.Red
            End If
        Else
            prmLabel.ForeColor = Color.Gray
        End If
        prmLabel.Text = prmKion

    End Sub

    ''' <summary>
    ''' Blue for any rainfall above zero, black for exactly zero, and gray when no mm follows a
    ''' number, as with the dash placeholder. For example, 0mm is black and 1.5mm is blue.
    ''' </summary>
    Private Sub RainSub(ByVal prmLabel As Label, ByVal prmAme As String)
        Dim AmePos As Integer
        Dim AmeQt As Single
        Dim AmeStr As String

        AmePos = prmAme.IndexOf("mm")
        If AmePos > 0 Then
            AmeStr = prmAme.Substring(0, AmePos)
            AmeQt = Single.Parse(AmeStr)
            If AmeQt > 0 Then
                prmLabel.ForeColor = Color.Blue
            Else
                prmLabel.ForeColor = Color.Black
            End If
        Else
            prmLabel.ForeColor = Color.Gray
        End If
        prmLabel.Text = prmAme
    End Sub

    ''' <summary>
    ''' Reads the number up to the first m, so 3m parses as 3 and is Green, being above 2 and at
    ''' most 4. The bands are: up to 2 Blue, up to 4 Green, up to 6 Orange, up to 8 OrangeRed, and
    ''' above 8 Red. A dash contains no m and is gray.
    ''' </summary>
    Private Sub WindSpeedSub(ByVal prmLabel As Label, ByVal prmKaze As String)
        Dim KazePos As Integer
        Dim KazeQt As Single
        Dim KazeStr As String

        KazePos = prmKaze.IndexOf("m")
        If KazePos > 0 Then
            KazeStr = prmKaze.Substring(0, KazePos)
            KazeQt = Single.Parse(KazeStr)
            If KazeQt <= 2 Then
                prmLabel.ForeColor = Color.Blue
            ElseIf KazeQt <= 4 Then
                prmLabel.ForeColor = Color.Green
            ElseIf KazeQt <= 6 Then
                prmLabel.ForeColor = Color.Orange
            ElseIf KazeQt <= 8 Then
                prmLabel.ForeColor = Color.OrangeRed
            Else
                prmLabel.ForeColor = Color.Red
            End If
        Else
            prmLabel.ForeColor = Color.Gray
        End If
        prmLabel.Text = prmKaze
    End Sub

    '週末の天気表示切り替え
    Private Sub MenuWeekEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuWeekEnd.Click
        ' Flips the flag with the menu check kept in step, then resizes, refetches and redraws.
        ' The weekly table is parsed only while WeekEnd is True, so switching it on without
        ' GetWeather would show only column 8's placeholders.
        If WeekEnd Then
            MenuWeekEnd.Checked = False
            WeekEnd= False
        Else
            MenuWeekEnd.Checked = True
            WeekEnd= True
        End If
        'ウィンドウサイズ設定
        WindowSizeSet()
        'データ再読み込み
        GetWeather()
        '描画する
        DrawTenki()

    End Sub

    '最前面表示へ
    Private Sub MenuAllwaysFront_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAllwaysFront.Click
        ' The toggle changes only the field; FrontViewSet applies it.
        If WinTopMost Then
            WinTopMost = False
        Else
            WinTopMost = True
        End If
        FrontViewSet()
    End Sub
    ''' <summary>
    ''' The one place that pushes WinTopMost to both the menu check and the form's TopMost, which
    ''' keeps the two in step.
    ''' </summary>
    Private Sub FrontViewSet()
        MenuAllwaysFront.Checked = WinTopMost
        TopMost = WinTopMost
    End Sub

    '透明度を変える
    Private Sub MenuTomei0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuTomei0.Click
        ' A click on the item that is already checked does nothing. Otherwise the index is stored
        ' and WinOpacitySet applies it; the other three items work the same way.
        If MenuTomei0.Checked = False Then
            WinOpacity = 0
            WinOpacitySet()
        End If
    End Sub
    Private Sub MenuTomei1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuTomei1.Click
        If MenuTomei1.Checked = False Then
            WinOpacity = 1
            WinOpacitySet()
        End If
    End Sub
    Private Sub MenuTomei2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuTomei2.Click
        If MenuTomei2.Checked = False Then
            WinOpacity = 2
            WinOpacitySet()
        End If
    End Sub
    Private Sub MenuTomei3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuTomei3.Click
        If MenuTomei3.Checked = False Then
            WinOpacity = 3
            WinOpacitySet()
        End If
    End Sub
    ''' <summary>
    ''' Unchecks all four items first, so exactly one ends up checked. For example, index 2 gives
    ''' Opacity 0.6 and checks MenuTomei2, while a stored 7 falls to Case Else, becomes 0 and shows
    ''' fully opaque.
    ''' </summary>
    Private Sub WinOpacitySet()
        MenuTomei0.Checked = False
        MenuTomei1.Checked = False
        MenuTomei2.Checked = False
        MenuTomei3.Checked = False
        Select Case WinOpacity
            Case 0
                Me.Opacity = 1
                MenuTomei0.Checked = True
            Case 1
                Me.Opacity = 0.8
                MenuTomei1.Checked = True
            Case 2
                Me.Opacity = 0.6
                MenuTomei2.Checked = True
            Case 3
                Me.Opacity = 0.4
                MenuTomei3.Checked = True
            Case Else
                WinOpacity = 0
                Me.Opacity = 1
                MenuTomei0.Checked = True
        End Select

    End Sub

    '最新情報に
    Private Sub MenuRenew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuRenew.Click
        '気象データを取得
        GetWeather()
        '天気データをウィンドウに描く
        DrawTenki()
    End Sub

    '閉じる
    Private Sub MenuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuClose.Click
        '表示状態記録
        FormIkedaMonitor.WeatherStatus = False
        ' WeatherStatus is cleared first, then Close raises FormClosed, which saves the settings
        ' and unchecks the parent's menu item.
        Me.Close()
    End Sub

    'マウス操作
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Records the press point relative to the control that received it. That same control
        ' keeps getting the MouseMove events while the button is held, so both handlers work in
        ' one coordinate space.
        If (e.Button And MouseButtons.Left) = Windows.Forms.MouseButtons.Left Then
            '押した位置を記録
            MousePoint = New Point(e.X, e.Y)
        End If
    End Sub
    Private Sub Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Moves the form by how far the cursor has moved from the press point. Because the control
        ' moves along with the form, the offset returns to about MousePoint after each step. For
        ' example, pressing at (10,10) and moving to (14,7) shifts the window 4 right and 3 up.
        If (e.Button And MouseButtons.Left) = Windows.Forms.MouseButtons.Left Then
            '移動中
            Me.Left = Me.Left + (e.X - MousePoint.X)
            Me.Top = Me.Top + (e.Y - MousePoint.Y)

            ' Marks a drag so the MouseClick that follows the release does not refresh.
            MouseStatus = 2
        End If
    End Sub
    ''' <summary>
    ''' Has the same effect as the Close menu item.
    ''' </summary>
    Private Sub Form_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        '表示状態記録
        FormIkedaMonitor.WeatherStatus = False
        Me.Close()
    End Sub
    Private Sub Form_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Refetches and redraws only for a click whose press did not turn into a drag.
        If MouseStatus < 2 Then
            '2回目以降クリックで、最新情報取得
            '気象データを取得
            GetWeather()
            '天気データをウィンドウに描く
            DrawTenki()
        End If
        ' Reset after every click, dragged or not, so the next press starts clean.
        MouseStatus = 0
    End Sub

    'イベントハンドラー設定
    Private Sub EventHandlerSet()

        ' Attaches the same move, press, double-click and click handlers to the form and to each
        ' child control. A child that receives the mouse does not pass the event on to the form,
        ' so a control added later needs all four lines to respond. This must run only once per
        ' form, because each AddHandler adds another subscription and a repeat would run every
        ' handler twice.
        AddHandler PictureBox82.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox72.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox65.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox62.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox55.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox52.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox45.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox42.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox35.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox32.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox25.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox22.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox15.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBox12.MouseMove, AddressOf Form_MouseMove
        AddHandler Label84.MouseMove, AddressOf Form_MouseMove
        AddHandler Label833.MouseMove, AddressOf Form_MouseMove
        AddHandler Label832.MouseMove, AddressOf Form_MouseMove
        AddHandler Label831.MouseMove, AddressOf Form_MouseMove
        AddHandler Label82.MouseMove, AddressOf Form_MouseMove
        AddHandler Label81.MouseMove, AddressOf Form_MouseMove
        AddHandler Label80.MouseMove, AddressOf Form_MouseMove
        AddHandler Label74.MouseMove, AddressOf Form_MouseMove
        AddHandler Label733.MouseMove, AddressOf Form_MouseMove
        AddHandler Label732.MouseMove, AddressOf Form_MouseMove
        AddHandler Label731.MouseMove, AddressOf Form_MouseMove
        AddHandler Label72.MouseMove, AddressOf Form_MouseMove
        AddHandler Label71.MouseMove, AddressOf Form_MouseMove
        AddHandler Label70.MouseMove, AddressOf Form_MouseMove
        AddHandler Label66.MouseMove, AddressOf Form_MouseMove
        AddHandler Label65.MouseMove, AddressOf Form_MouseMove
        AddHandler Label64.MouseMove, AddressOf Form_MouseMove
        AddHandler Label63.MouseMove, AddressOf Form_MouseMove
        AddHandler Label62.MouseMove, AddressOf Form_MouseMove
        AddHandler Label61.MouseMove, AddressOf Form_MouseMove
        AddHandler Label56.MouseMove, AddressOf Form_MouseMove
        AddHandler Label55.MouseMove, AddressOf Form_MouseMove
        AddHandler Label54.MouseMove, AddressOf Form_MouseMove
        AddHandler Label53.MouseMove, AddressOf Form_MouseMove
        AddHandler Label52.MouseMove, AddressOf Form_MouseMove
        AddHandler Label51.MouseMove, AddressOf Form_MouseMove
        AddHandler Label46.MouseMove, AddressOf Form_MouseMove
        AddHandler Label45.MouseMove, AddressOf Form_MouseMove
        AddHandler Label44.MouseMove, AddressOf Form_MouseMove
        AddHandler Label43.MouseMove, AddressOf Form_MouseMove
        AddHandler Label42.MouseMove, AddressOf Form_MouseMove
        AddHandler Label41.MouseMove, AddressOf Form_MouseMove
        AddHandler Label40.MouseMove, AddressOf Form_MouseMove
        AddHandler Label36.MouseMove, AddressOf Form_MouseMove
        AddHandler Label35.MouseMove, AddressOf Form_MouseMove
        AddHandler Label34.MouseMove, AddressOf Form_MouseMove
        AddHandler Label33.MouseMove, AddressOf Form_MouseMove
        AddHandler Label32.MouseMove, AddressOf Form_MouseMove
        AddHandler Label31.MouseMove, AddressOf Form_MouseMove
        AddHandler Label26.MouseMove, AddressOf Form_MouseMove
        AddHandler Label25.MouseMove, AddressOf Form_MouseMove
        AddHandler Label24.MouseMove, AddressOf Form_MouseMove
        AddHandler Label23.MouseMove, AddressOf Form_MouseMove
        AddHandler Label22.MouseMove, AddressOf Form_MouseMove
        AddHandler Label21.MouseMove, AddressOf Form_MouseMove
        AddHandler Label16.MouseMove, AddressOf Form_MouseMove
        AddHandler Label15.MouseMove, AddressOf Form_MouseMove
        AddHandler Label14.MouseMove, AddressOf Form_MouseMove
        AddHandler Label13.MouseMove, AddressOf Form_MouseMove
        AddHandler Label12.MouseMove, AddressOf Form_MouseMove
        AddHandler Label11.MouseMove, AddressOf Form_MouseMove
        AddHandler Label10.MouseMove, AddressOf Form_MouseMove
        AddHandler Label00.MouseMove, AddressOf Form_MouseMove
        AddHandler GroupBox2.MouseMove, AddressOf Form_MouseMove
        AddHandler GroupBox1.MouseMove, AddressOf Form_MouseMove
        AddHandler PictureBoxGMS.MouseMove, AddressOf Form_MouseMove
        AddHandler Me.MouseMove, AddressOf Form_MouseMove

        ' Press handlers for the same controls. A control needs both this and the MouseMove
        ' subscription above for a drag that starts on it to work.
        AddHandler PictureBox82.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox72.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox65.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox62.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox55.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox52.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox45.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox42.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox35.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox32.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox25.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox22.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox15.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBox12.MouseDown, AddressOf Form_MouseDown
        AddHandler Label84.MouseDown, AddressOf Form_MouseDown
        AddHandler Label833.MouseDown, AddressOf Form_MouseDown
        AddHandler Label832.MouseDown, AddressOf Form_MouseDown
        AddHandler Label831.MouseDown, AddressOf Form_MouseDown
        AddHandler Label82.MouseDown, AddressOf Form_MouseDown
        AddHandler Label81.MouseDown, AddressOf Form_MouseDown
        AddHandler Label80.MouseDown, AddressOf Form_MouseDown
        AddHandler Label74.MouseDown, AddressOf Form_MouseDown
        AddHandler Label733.MouseDown, AddressOf Form_MouseDown
        AddHandler Label732.MouseDown, AddressOf Form_MouseDown
        AddHandler Label731.MouseDown, AddressOf Form_MouseDown
        AddHandler Label72.MouseDown, AddressOf Form_MouseDown
        AddHandler Label71.MouseDown, AddressOf Form_MouseDown
        AddHandler Label70.MouseDown, AddressOf Form_MouseDown
        AddHandler Label66.MouseDown, AddressOf Form_MouseDown
        AddHandler Label65.MouseDown, AddressOf Form_MouseDown
        AddHandler Label64.MouseDown, AddressOf Form_MouseDown
        AddHandler Label63.MouseDown, AddressOf Form_MouseDown
        AddHandler Label62.MouseDown, AddressOf Form_MouseDown
        AddHandler Label61.MouseDown, AddressOf Form_MouseDown
        AddHandler Label56.MouseDown, AddressOf Form_MouseDown
        AddHandler Label55.MouseDown, AddressOf Form_MouseDown
        AddHandler Label54.MouseDown, AddressOf Form_MouseDown
        AddHandler Label53.MouseDown, AddressOf Form_MouseDown
        AddHandler Label52.MouseDown, AddressOf Form_MouseDown
        AddHandler Label51.MouseDown, AddressOf Form_MouseDown
        AddHandler Label46.MouseDown, AddressOf Form_MouseDown
        AddHandler Label45.MouseDown, AddressOf Form_MouseDown
        AddHandler Label44.MouseDown, AddressOf Form_MouseDown
        AddHandler Label43.MouseDown, AddressOf Form_MouseDown
        AddHandler Label42.MouseDown, AddressOf Form_MouseDown
        AddHandler Label41.MouseDown, AddressOf Form_MouseDown
        AddHandler Label40.MouseDown, AddressOf Form_MouseDown
        AddHandler Label36.MouseDown, AddressOf Form_MouseDown
        AddHandler Label35.MouseDown, AddressOf Form_MouseDown
        AddHandler Label34.MouseDown, AddressOf Form_MouseDown
        AddHandler Label33.MouseDown, AddressOf Form_MouseDown
        AddHandler Label32.MouseDown, AddressOf Form_MouseDown
        AddHandler Label31.MouseDown, AddressOf Form_MouseDown
        AddHandler Label26.MouseDown, AddressOf Form_MouseDown
        AddHandler Label25.MouseDown, AddressOf Form_MouseDown
        AddHandler Label24.MouseDown, AddressOf Form_MouseDown
        AddHandler Label23.MouseDown, AddressOf Form_MouseDown
        AddHandler Label22.MouseDown, AddressOf Form_MouseDown
        AddHandler Label21.MouseDown, AddressOf Form_MouseDown
        AddHandler Label16.MouseDown, AddressOf Form_MouseDown
        AddHandler Label15.MouseDown, AddressOf Form_MouseDown
        AddHandler Label14.MouseDown, AddressOf Form_MouseDown
        AddHandler Label13.MouseDown, AddressOf Form_MouseDown
        AddHandler Label12.MouseDown, AddressOf Form_MouseDown
        AddHandler Label11.MouseDown, AddressOf Form_MouseDown
        AddHandler Label10.MouseDown, AddressOf Form_MouseDown
        AddHandler Label00.MouseDown, AddressOf Form_MouseDown
        AddHandler GroupBox2.MouseDown, AddressOf Form_MouseDown
        AddHandler GroupBox1.MouseDown, AddressOf Form_MouseDown
        AddHandler PictureBoxGMS.MouseDown, AddressOf Form_MouseDown
        AddHandler Me.MouseDown, AddressOf Form_MouseDown

        ' A double-click on any of these closes the window the same way as the Close menu.
        AddHandler PictureBox82.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox72.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox65.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox62.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox55.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox52.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox45.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox42.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox35.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox32.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox25.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox22.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox15.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBox12.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label84.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label833.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label832.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label831.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label82.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label81.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label80.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label74.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label733.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label732.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label731.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label72.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label71.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label70.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label66.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label65.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label64.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label63.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label62.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label61.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label56.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label55.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label54.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label53.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label52.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label51.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label46.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label45.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label44.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label43.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label42.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label41.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label40.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label36.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label35.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label34.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label33.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label32.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label31.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label26.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label25.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label24.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label23.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label22.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label21.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label16.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label15.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label14.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label13.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label12.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label11.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label10.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Label00.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler GroupBox2.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler GroupBox1.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler PictureBoxGMS.MouseDoubleClick, AddressOf Form_MouseDoubleClick
        AddHandler Me.MouseDoubleClick, AddressOf Form_MouseDoubleClick

        ' A click on any of these refreshes the forecast unless the press turned into a drag.
        AddHandler PictureBox82.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox72.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox65.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox62.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox55.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox52.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox45.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox42.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox35.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox32.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox25.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox22.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox15.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBox12.MouseClick, AddressOf Form_MouseClick
        AddHandler Label84.MouseClick, AddressOf Form_MouseClick
        AddHandler Label833.MouseClick, AddressOf Form_MouseClick
        AddHandler Label832.MouseClick, AddressOf Form_MouseClick
        AddHandler Label831.MouseClick, AddressOf Form_MouseClick
        AddHandler Label82.MouseClick, AddressOf Form_MouseClick
        AddHandler Label81.MouseClick, AddressOf Form_MouseClick
        AddHandler Label80.MouseClick, AddressOf Form_MouseClick
        AddHandler Label74.MouseClick, AddressOf Form_MouseClick
        AddHandler Label733.MouseClick, AddressOf Form_MouseClick
        AddHandler Label732.MouseClick, AddressOf Form_MouseClick
        AddHandler Label731.MouseClick, AddressOf Form_MouseClick
        AddHandler Label72.MouseClick, AddressOf Form_MouseClick
        AddHandler Label71.MouseClick, AddressOf Form_MouseClick
        AddHandler Label70.MouseClick, AddressOf Form_MouseClick
        AddHandler Label66.MouseClick, AddressOf Form_MouseClick
        AddHandler Label65.MouseClick, AddressOf Form_MouseClick
        AddHandler Label64.MouseClick, AddressOf Form_MouseClick
        AddHandler Label63.MouseClick, AddressOf Form_MouseClick
        AddHandler Label62.MouseClick, AddressOf Form_MouseClick
        AddHandler Label61.MouseClick, AddressOf Form_MouseClick
        AddHandler Label56.MouseClick, AddressOf Form_MouseClick
        AddHandler Label55.MouseClick, AddressOf Form_MouseClick
        AddHandler Label54.MouseClick, AddressOf Form_MouseClick
        AddHandler Label53.MouseClick, AddressOf Form_MouseClick
        AddHandler Label52.MouseClick, AddressOf Form_MouseClick
        AddHandler Label51.MouseClick, AddressOf Form_MouseClick
        AddHandler Label46.MouseClick, AddressOf Form_MouseClick
        AddHandler Label45.MouseClick, AddressOf Form_MouseClick
        AddHandler Label44.MouseClick, AddressOf Form_MouseClick
        AddHandler Label43.MouseClick, AddressOf Form_MouseClick
        AddHandler Label42.MouseClick, AddressOf Form_MouseClick
        AddHandler Label41.MouseClick, AddressOf Form_MouseClick
        AddHandler Label40.MouseClick, AddressOf Form_MouseClick
        AddHandler Label36.MouseClick, AddressOf Form_MouseClick
        AddHandler Label35.MouseClick, AddressOf Form_MouseClick
        AddHandler Label34.MouseClick, AddressOf Form_MouseClick
        AddHandler Label33.MouseClick, AddressOf Form_MouseClick
        AddHandler Label32.MouseClick, AddressOf Form_MouseClick
        AddHandler Label31.MouseClick, AddressOf Form_MouseClick
        AddHandler Label26.MouseClick, AddressOf Form_MouseClick
        AddHandler Label25.MouseClick, AddressOf Form_MouseClick
        AddHandler Label24.MouseClick, AddressOf Form_MouseClick
        AddHandler Label23.MouseClick, AddressOf Form_MouseClick
        AddHandler Label22.MouseClick, AddressOf Form_MouseClick
        AddHandler Label21.MouseClick, AddressOf Form_MouseClick
        AddHandler Label16.MouseClick, AddressOf Form_MouseClick
        AddHandler Label15.MouseClick, AddressOf Form_MouseClick
        AddHandler Label14.MouseClick, AddressOf Form_MouseClick
        AddHandler Label13.MouseClick, AddressOf Form_MouseClick
        AddHandler Label12.MouseClick, AddressOf Form_MouseClick
        AddHandler Label11.MouseClick, AddressOf Form_MouseClick
        AddHandler Label10.MouseClick, AddressOf Form_MouseClick
        AddHandler Label00.MouseClick, AddressOf Form_MouseClick
        AddHandler GroupBox2.MouseClick, AddressOf Form_MouseClick
        AddHandler GroupBox1.MouseClick, AddressOf Form_MouseClick
        AddHandler PictureBoxGMS.MouseClick, AddressOf Form_MouseClick
        AddHandler Me.MouseClick, AddressOf Form_MouseClick

    End Sub

End Class
