' Part of the stand-in for the live cameras and the forecast site (see Program.vb): draws the
' camera pictures and the forecast page's images at request time.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO

Public Module Pictures
    Private ReadOnly Directions() As String = {"北", "北北東", "北東", "東北東", "東", "東南東", "南東", "南南東",
                                               "南", "南南西", "南西", "西南西", "西", "西北西", "北西", "北北西"}

    ''' <summary>
    ''' A 320x240 JPEG naming the camera (TO or LD) and the time, so that every reload differs.
    ''' </summary>
    Public Function Camera(ByVal name As String) As Byte()
        Using bmp As New Bitmap(320, 240), g = Graphics.FromImage(bmp), font As New Font(FontFamily.GenericSansSerif, 24)
            g.Clear(If(name = "TO", Color.SkyBlue, Color.YellowGreen))
            g.FillRectangle(Brushes.ForestGreen, 0, 170, 320, 70)
            g.DrawString(name, font, Brushes.Black, 10, 10)
            g.DrawString(Date.Now.ToString("HH:mm:ss.fff"), font, Brushes.Black, 10, 110)
            Return Encode(bmp, ImageFormat.Jpeg)
        End Using
    End Function

    ''' <summary>
    ''' A 136x102 satellite picture: clouds that move with the time of day over a dark sea.
    ''' </summary>
    Public Function Satellite() As Byte()
        Dim random As New Random(Date.Now.Hour * 60 + Date.Now.Minute)
        Using bmp As New Bitmap(136, 102), g = Graphics.FromImage(bmp), font As New Font(FontFamily.GenericSansSerif, 7),
              clouds As New SolidBrush(Color.FromArgb(160, Color.White))
            g.Clear(Color.MidnightBlue)
            g.FillEllipse(Brushes.DarkOliveGreen, 60, 30, 50, 40)
            For cloud = 1 To 12
                g.FillEllipse(clouds, random.Next(136), random.Next(102), random.Next(10, 40), random.Next(6, 20))
            Next
            g.DrawString(Date.Now.ToString("MM/dd HH:mm"), font, Brushes.Yellow, 2, 88)
            Return Encode(bmp, ImageFormat.Png)
        End Using
    End Function

    ''' <summary>
    ''' A 48x24 weather icon: a sun, a cloud, rain drops or snow, by the weather name.
    ''' </summary>
    Public Function Weather(ByVal name As String) As Byte()
        Using bmp As New Bitmap(48, 24), g = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            If name.Contains("晴") Then g.FillEllipse(Brushes.Orange, 2, 2, 20, 20)
            If name.Contains("曇") OrElse name.Contains("雨") OrElse name.Contains("雪") Then g.FillEllipse(Brushes.Gray, 14, 4, 30, 14)
            If name.Contains("雨") Then
                For x = 18 To 40 Step 6
                    g.DrawLine(Pens.Blue, x, 18, x - 2, 23)
                Next
            End If
            If name.Contains("雪") Then
                For x = 18 To 40 Step 8
                    g.FillEllipse(Brushes.LightBlue, x, 18, 4, 4)
                Next
            End If
            Return Encode(bmp, ImageFormat.Png)
        End Using
    End Function

    ''' <summary>
    ''' A 16x16 arrow that points where a wind from the named direction (one of the sixteen) blows.
    ''' </summary>
    Public Function Wind(ByVal direction As String) As Byte()
        Using bmp As New Bitmap(16, 16), g = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TranslateTransform(8, 8)
            g.RotateTransform(Math.Max(0, Array.IndexOf(Directions, direction)) * 22.5F)
            g.DrawLine(Pens.Black, 0, -7, 0, 6)
            g.FillPolygon(Brushes.Black, New PointF() {New PointF(0, 7), New PointF(-4, 1), New PointF(4, 1)})
            Return Encode(bmp, ImageFormat.Png)
        End Using
    End Function

    Private Function Encode(ByVal bmp As Bitmap, ByVal format As ImageFormat) As Byte()
        Using stream As New MemoryStream()
            bmp.Save(stream, format)
            Return stream.ToArray()
        End Using
    End Function
End Module
