' Draws a scrolling line chart of CPU idle percentage or free physical memory percentage into a
' bitmap shown in PictureBox1. DrawBitmap, its Graphics DrawGs and the last point lastP are shared
' state. ChartMode and Load start a fresh history. RefreshInformation, called by the timer while
' AutoRefreshInformation is True or directly, widens the bitmap, draws one segment and scrolls to
' the newest end. The sample is used directly as a y coordinate, so less idle time or free memory
' plots higher.
Imports System.Math
Imports System.Drawing.Drawing2D

Public Class EVLEDEXPerformanceChart

    Public Enum TypeOfChart
        CPU = 1
        RAM = 2
    End Enum

    Private _AutoRefreshInformation As Boolean = True
    Public Property AutoRefreshInformation() As Boolean
        Get
            Return _AutoRefreshInformation
        End Get
        Set(ByVal value As Boolean)
            _AutoRefreshInformation = value
        End Set
    End Property

    Private Mode As TypeOfChart = TypeOfChart.CPU 'CPU AND RAM
    Dim DrawBitmap As Bitmap
    Dim DrawGs As Graphics
    ''' <summary>
    ''' End of the last drawn segment in bitmap pixels, where the next segment starts.
    ''' </summary>
    Dim lastP As Point

    Public Property ChartMode() As TypeOfChart
        Get
            Return Mode
        End Get
        Set(ByVal newValue As TypeOfChart)
            ' Setting the mode, even to the same value, discards the history: a new 10-pixel-wide
            ' bitmap and Graphics replace the old ones, and the picture box shrinks to match.
            Mode = newValue

            DrawBitmap = New Bitmap(10, PictureBox1.Size.Height)
            DrawGs = Graphics.FromImage(DrawBitmap)
            PictureBox1.Size = DrawBitmap.Size

            Dim Value As Integer
            If Mode = TypeOfChart.CPU Then
                ' 100 minus the busy percentage, e.g. 30% busy gives 70. The first NextValue on
                ' this rate counter returns 0, so the first CPU sample reads 100.
                Value = CInt(100 - p_PerformanceCounter.NextValue())
            Else 'RAM
                ' Free over total memory as a percentage, converted to Integer on assignment, e.g.
                ' 4 GB free of 16 GB gives 25.
                Value = My.Computer.Info.AvailablePhysicalMemory / My.Computer.Info.TotalPhysicalMemory * 100
            End If

            lastP = New Point(0, Value + 5)
        End Set
    End Property
    ''' <summary>
    ''' Counts processor time across all processors and is created along with the control.
    ''' </summary>
    Dim p_PerformanceCounter As New System.Diagnostics.PerformanceCounter("Processor", "% Processor Time", "_Total")

    Private Sub EVLEDEXPerformanceChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DrawBitmap = New Bitmap(10, PictureBox1.Size.Height)
        DrawGs = Graphics.FromImage(DrawBitmap)
        Dim Value As Integer
        If Mode = TypeOfChart.CPU Then
            Value = CInt(100 - p_PerformanceCounter.NextValue())
        Else 'RAM
            Value = My.Computer.Info.AvailablePhysicalMemory / My.Computer.Info.TotalPhysicalMemory * 100
        End If
        Dim p As New Point(lastP.X, Value)
        Dim pn As New Pen(Color.Green, 1)
        DrawGs.DrawLine(pn, lastP.X, lastP.Y + 5, p.X, p.Y + 5)
        lastP = p
    End Sub

    Private Sub PerformanceUpdater_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformanceUpdater.Tick
        If AutoRefreshInformation Then
            RefreshInformation()
        End If
    End Sub

    Public Sub RefreshInformation()
        ' The bitmap grows by 5 pixels on every refresh, e.g. 60 ticks give 10 + 300 = 310 pixels.
        ' After 600 refreshes (3000 pixels) the history starts again, as on a mode change.
        If DrawBitmap.Width >= 3000 Then ChartMode = Mode
        DrawBitmap = SYVERELImageFunctions.ResizeImage(DrawBitmap, New Size(DrawBitmap.Width + 5, DrawBitmap.Height), Color.Black)
        DrawGs = Graphics.FromImage(DrawBitmap)
        Dim Value As Integer
        If Mode = TypeOfChart.CPU Then
            Value = CInt(100 - p_PerformanceCounter.NextValue())
        Else 'RAM
            Value = My.Computer.Info.AvailablePhysicalMemory / My.Computer.Info.TotalPhysicalMemory * 100
        End If
        ' Each segment steps 5 pixels right, matching the 5 pixels the bitmap has just grown.
        Dim p As New Point(lastP.X + 5, Value)
        Dim pn As New Pen(Color.Green, 1)
        DrawGs.DrawLine(pn, lastP.X, lastP.Y, p.X, p.Y)
        lastP = p

        PictureBox1.Image = DrawBitmap
        Dim si As New Size
        si.Width = DrawBitmap.Width
        si.Height = DrawBitmap.Height + 10
        PictureBox1.Size = si
        ' Jumps to the right end. If Maximum is rejected, Maximum minus 1 is tried, and any
        ' further failure is ignored.
        Try
            Me.HorizontalScroll.Value = Me.HorizontalScroll.Maximum
        Catch
            Try
                Me.HorizontalScroll.Value = Me.HorizontalScroll.Maximum - 1
            Catch ex As Exception
            End Try
        End Try
    End Sub

End Class
