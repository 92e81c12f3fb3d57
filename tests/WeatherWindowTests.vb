''' <summary>
''' The jobs of the weather window (FormWeather), opened as the program opens it, with the forecast
''' of Program.Forecast served by the stand-in.
''' </summary>
<Collection("Program")>
Public Class WeatherWindowTests
    ''' <summary>
    ''' Each test starts from default settings, so a saved position, opacity, topmost or weekend
    ''' state from an earlier test cannot change the window's layout or the widths checked below.
    ''' </summary>
    Public Sub New()
        My.Settings.Reset()
    End Sub

    ''' <summary>
    ''' Opens the weather window with 天気予報 and waits until the satellite image has arrived.
    ''' </summary>
    Private Shared Function Open(ByVal p As Program) As FormWeather
        ' The window is taken from the FormWeather default instance inside the Ui call, right
        ' after the main menu item opened it, so the later waits and assertions use that same
        ' instance.
        Dim weather As FormWeather = Nothing
        p.Ui(Sub()
                 p.Main.MenuWeather.PerformClick()
                 weather = FormWeather
             End Sub)
        ' The check runs outside the Ui call and passes only once the satellite box holds an image
        ' 136 pixels wide; a missing image or one of any other width counts as not arrived.
        Assert.True(p.WaitFor(Function() weather.PictureBoxGMS.Image IsNot Nothing AndAlso weather.PictureBoxGMS.Image.Width = 136), "no satellite image")
        Return weather
    End Function

    <Fact>
    Public Sub ShowsTodaysAndTomorrowsForecast()
        Using p As New Program()
            Dim w = Open(p)
            p.Ui(Sub()
                     ' Only the part up to the first 日 is compared, and the month and day are not
                     ' zero-padded here, so on March 7 the label must begin with 3月7日.
                     Assert.Equal(Today.Month & "月" & Today.Day & "日", w.Label10.Text.Substring(0, w.Label10.Text.IndexOf("日") + 1))
                     ' The date colour depends on the day: Saturday is blue, Sunday red, and every
                     ' other day black.
                     Assert.Equal(If(Today.DayOfWeek = DayOfWeek.Saturday, Color.Blue, If(Today.DayOfWeek = DayOfWeek.Sunday, Color.Red, Color.Black)), w.Label10.ForeColor)
                     Assert.Contains(Today.AddDays(1).Day & "日", w.Label40.Text)
                     Assert.True(w.PictureBox12.Visible)
                     Assert.False(w.Label12.Visible)
                     Assert.Equal("晴れ", w.Label12.Text)
                     ' These texts come from the forecast served for Program.Forecast. The third
                     ' slot has no data and shows "-" in place of a value.
                     Assert.Equal({"12.5℃", "19℃", "-", "31℃"}, {w.Label13.Text, w.Label23.Text, w.Label33.Text, w.Label43.Text})
                     ' Colours follow the values, so 12.5℃ is blue and 31℃ red, while the empty
                     ' slot is grey in every row.
                     Assert.Equal({Color.Blue, Color.Green, Color.Gray, Color.Red}, {w.Label13.ForeColor, w.Label23.ForeColor, w.Label33.ForeColor, w.Label43.ForeColor})
                     Assert.Equal({"0mm", "1.5mm", "-"}, {w.Label14.Text, w.Label24.Text, w.Label34.Text})
                     Assert.Equal({Color.Black, Color.Blue, Color.Gray}, {w.Label14.ForeColor, w.Label24.ForeColor, w.Label34.ForeColor})
                     Assert.Equal({"3m", "5m", "-", "7m"}, {w.Label16.Text, w.Label26.Text, w.Label36.Text, w.Label46.Text})
                     Assert.Equal({Color.Green, Color.Orange, Color.Gray, Color.OrangeRed}, {w.Label16.ForeColor, w.Label26.ForeColor, w.Label36.ForeColor, w.Label46.ForeColor})
                     Assert.Equal("北西", w.Label15.Text)
                     Assert.True(w.PictureBox15.Visible)
                     ' A slot without data: grey dashes, no icons.
                     Assert.False(w.PictureBox32.Visible)
                     Assert.True(w.Label32.Visible)
                     Assert.Equal(Color.Gray, w.Label32.ForeColor)
                     Assert.False(w.PictureBox35.Visible)
                     ' Without the weekend view the window is 428 wide and the weekend group is
                     ' hidden.
                     Assert.Equal(428, w.Width)
                     Assert.False(w.GroupBox2.Visible)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub WeekendItemShowsSaturdayAndSunday()
        Using p As New Program()
            Dim w = Open(p)
            p.Ui(Sub() w.MenuWeekEnd.PerformClick())
            ' The weekend icons load after the click, so the test polls for a 48-pixel-wide icon
            ' before it reads the columns.
            Assert.True(p.WaitFor(Function() w.PictureBox72.Image IsNot Nothing AndAlso w.PictureBox72.Image.Width = 48), "no weekend icon")
            p.Ui(Sub()
                     Assert.Equal(538, w.Width)
                     Assert.True(w.GroupBox2.Visible)
                     Assert.True(w.MenuWeekEnd.Checked)
                     ' The forecast's week starts tomorrow; the columns are its first two weekend days.
                     Dim week = Program.Forecast.Substring(Program.Forecast.IndexOf("[week]") + 7).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                     ' Sunday is 0 and Saturday 6, so Mod 6 = 0 picks weekend offsets. On a
                     ' Wednesday this gives {3, 4}; on a Saturday it gives {1, 7}, so tomorrow's
                     ' Sunday comes first and next Saturday second.
                     Dim weekend = Enumerable.Range(1, 7).Where(Function(n) Today.AddDays(n).DayOfWeek Mod 6 = 0).ToArray()
                     For Each column In {New Label() {w.Label70, w.Label71, w.Label72, w.Label731, w.Label733, w.Label74}, New Label() {w.Label80, w.Label81, w.Label82, w.Label831, w.Label833, w.Label84}}
                         Dim d = Today.AddDays(weekend(0))
                         Dim fields = week(weekend(0) - 1).Split(" "c)
                         ' Dropping the first offset makes the second column use the next weekend
                         ' day.
                         weekend = weekend.Skip(1).ToArray()
                         ' Unlike the header date, these dates are zero-padded, as in 03月07日.
                         Assert.Equal(d.ToString("MM") & "月" & d.ToString("dd") & "日", column(0).Text)
                         Assert.Equal(If(d.DayOfWeek = DayOfWeek.Saturday, "（土）", "（日）"), column(1).Text)
                         Assert.Equal(If(d.DayOfWeek = DayOfWeek.Saturday, Color.FromArgb(24, 24, 225), Color.FromArgb(225, 24, 24)), column(1).ForeColor)
                         Assert.Equal(fields(0), column(2).Text)
                         ' The fourth field is shown with a percent sign added.
                         Assert.Equal({fields(1), fields(2), fields(3) & "%"}, {column(3).Text, column(4).Text, column(5).Text})
                     Next
                     ' A second click turns the weekend view off and brings the window back to 428
                     ' wide.
                     w.MenuWeekEnd.PerformClick()
                     Assert.Equal(428, w.Width)
                     Assert.False(w.GroupBox2.Visible)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ClickRefreshesAndDragMovesWithoutRefreshing()
        Using p As New Program()
            Dim w = Open(p)
            Dim satellite As Image = Nothing
            p.Ui(Sub()
                     w.Location = New Point(100, 300)
                     satellite = w.PictureBoxGMS.Image
                     Program.Mouse(w.Label10, "MouseDown", 5, 5)
                     Program.Mouse(w.Label10, "MouseMove", 25, 15)
                     ' The drag moves the window by the pointer's offset since MouseDown. From
                     ' (5,5) to (25,15) is (20,10), so (100,300) becomes (120,310).
                     Assert.Equal(New Point(120, 310), w.Location)
                     Program.Mouse(w.Label10, "MouseClick", 25, 15)
                     ' A click that ends a drag must not reload, so the same image object is still
                     ' in place.
                     Assert.Same(satellite, w.PictureBoxGMS.Image)
                     ' A down and click with no move between them, this time on the form itself,
                     ' does start a refresh.
                     Program.Mouse(w, "MouseDown", 5, 5)
                     Program.Mouse(w, "MouseClick", 5, 5)
                 End Sub)
            Assert.True(p.WaitFor(Function() w.PictureBoxGMS.Image IsNot satellite AndAlso w.PictureBoxGMS.Image.Width = 136), "no refresh")
            ' Under Mono a box may still count as loading for a moment after its picture arrived, and
            ' a second LoadAsync would then throw.
            Threading.Thread.Sleep(500)
            ' The newly loaded image becomes the baseline, so the next wait only passes on a
            ' further reload.
            satellite = w.PictureBoxGMS.Image
            p.Ui(Sub() w.MenuRenew.PerformClick())
            Assert.True(p.WaitFor(Function() w.PictureBoxGMS.Image IsNot satellite AndAlso w.PictureBoxGMS.Image.Width = 136), "最新情報に did not refresh")
        End Using
    End Sub

    <Fact>
    Public Sub OpensWithoutTheForecastSiteAndRefreshesOnceItIsBack()
        Using p As New Program()
            ' The default proxy is saved and put back in Finally; otherwise every later download
            ' in this test would also go to the dead port.
            Dim standIn = Net.WebRequest.DefaultWebProxy
            Dim w As FormWeather = Nothing
            Try
                ' Nothing listens there: the download fails as it does with no network.
                Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:1")
                p.Ui(Sub()
                         p.Main.MenuWeather.PerformClick()
                         w = FormWeather
                         Assert.True(w.Visible)
                         ' Without data the date labels stay empty and the value labels show grey
                         ' dashes. The window still opens, with the satellite box hidden and
                         ' Label00 shown.
                         Assert.Equal({"", "", "-", "-"}, {w.Label10.Text, w.Label40.Text, w.Label13.Text, w.Label16.Text})
                         Assert.Equal(Color.Gray, w.Label13.ForeColor)
                         Assert.True(w.Label00.Visible)
                         Assert.False(w.PictureBoxGMS.Visible)
                     End Sub)
            Finally
                Net.WebRequest.DefaultWebProxy = standIn
            End Try
            ' Once the proxy is back, 最新情報に alone must fetch the forecast and the satellite image.
            p.Ui(Sub() w.MenuRenew.PerformClick())
            Assert.True(p.WaitFor(Function() w.PictureBoxGMS.Image IsNot Nothing AndAlso w.PictureBoxGMS.Image.Width = 136), "no refresh")
        End Using
    End Sub

    <Fact>
    Public Sub CloseAndDoubleClickClearTheCameraWindowsCheck()
        Using p As New Program()
            Dim w = Open(p)
            p.Ui(Sub()
                     w.MenuClose.PerformClick()
                     Assert.True(w.IsDisposed)
                     ' Closing must clear both the menu check and WeatherStatus in the main
                     ' window, not just dispose the form.
                     Assert.False(p.Main.MenuWeather.Checked)
                     Assert.False(p.Main.WeatherStatus)
                 End Sub)
            ' The window is opened again to test the second way of closing it, a double-click on a
            ' forecast icon.
            w = Open(p)
            p.Ui(Sub()
                     Assert.True(p.Main.WeatherStatus)
                     Program.Mouse(w.PictureBox12, "MouseDoubleClick", 5, 5)
                     Assert.True(w.IsDisposed)
                     Assert.False(p.Main.MenuWeather.Checked)
                     Assert.False(p.Main.WeatherStatus)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub StateIsWrittenOnCloseAndRestoredOnOpening()
        Using p As New Program()
            Dim w = Open(p)
            p.Ui(Sub()
                     w.MenuAllwaysFront.PerformClick()
                     Assert.True(w.TopMost)
                     w.MenuTomei3.PerformClick()
                     ' MenuTomei3 gives an opacity of 0.4, compared to two decimal places; it is
                     ' saved below as level 3.
                     Assert.Equal(0.4, w.Opacity, 2)
                     w.MenuWeekEnd.PerformClick()
                     w.Location = New Point(70, 80)
                 End Sub)
            ' The wait also checks the position, so the window is closed only while it reports
            ' (70,80) and that is the place written to the settings.
            Assert.True(p.WaitFor(Function() w.PictureBox72.Image IsNot Nothing AndAlso w.PictureBox72.Image.Width = 48 AndAlso w.Location = New Point(70, 80)), "no weekend icon")
            p.Ui(Sub() w.MenuClose.PerformClick())
            Assert.Equal({70, 80, 3}, {My.Settings.WeatherWinX, My.Settings.WeatherWinY, My.Settings.WeatherOpacity})
            Assert.True(My.Settings.WeatherTopMost)
            Assert.True(My.Settings.WeatherWeekEnd)
            w = Open(p)
            Assert.True(p.WaitFor(Function() w.Location = New Point(70, 80)), "not at its place: " & w.Location.ToString())
            p.Ui(Sub()
                     Assert.True(w.TopMost)
                     Assert.True(w.MenuAllwaysFront.Checked)
                     Assert.Equal(0.4, w.Opacity, 2)
                     Assert.True(w.MenuTomei3.Checked)
                     ' The weekend setting was restored too, so the window opens at the 538 width.
                     Assert.Equal(538, w.Width)
                     w.MenuClose.PerformClick()
                 End Sub)
            ' A position off the screen is brought back onto it; an unknown level is opaque.
            My.Settings.WeatherWinX = 5000
            My.Settings.WeatherWinY = -50
            My.Settings.WeatherOpacity = 9
            w = Open(p)
            ' X 5000 is pulled back so the 538-wide window ends at the screen's right edge, and Y
            ' -50 is raised to 0. On a 1920-wide screen this is (1382, 0).
            Assert.True(p.WaitFor(Function() w.Location = New Point(Screen.PrimaryScreen.Bounds.Width - 538, 0)), "not on the screen")
            p.Ui(Sub()
                     ' Level 9 matches no menu item, so the window opens fully opaque with
                     ' MenuTomei0 checked.
                     Assert.Equal(1.0, w.Opacity)
                     Assert.True(w.MenuTomei0.Checked)
                 End Sub)
        End Using
    End Sub
End Class
