' Builds 64 by 64 button icons by laying a source image over a frame: a bordered button, a variant
' framed by the ATCBtn resource, and a darkened disabled button. Each method first passes the
' image through IWantItThereColourMode with black, one fully transparent colour and two 10
' arguments, then draws onto a new bitmap that the caller owns.
Imports System.Drawing

Public Class SYVERELExtensibleBlizzardWarcraftTFTExtensions
    Public Shared Function CreateBtn(ImageBtn As Image) As Image
        Dim bmp = New Bitmap(64, 64)
        Dim gr = System.Drawing.Graphics.FromImage(bmp)

        Dim RXList = New List(Of Color)
        RXList.Add(System.Drawing.Color.FromArgb(0, 0, 0, 0))
        ImageBtn = EvdeNia.BBMIWantItThere.IWantItThereColourMode(ImageBtn, Color.Black, RXList, 10, 10, False)

        gr.DrawImage(My.Resources.BtnBorder, 0, 0, 64, 64)

        ' A 4-pixel inset leaves the border's outer ring visible: 4 + 56 + 4 = 64.
        gr.DrawImage(ImageBtn, 4, 4, 56, 56)
        gr.Dispose()

        Return bmp
    End Function

    Public Shared Function CreateATCBtn(ImageBtn As Image) As Image
        Dim bmp = New Bitmap(64, 64)
        Dim gr = System.Drawing.Graphics.FromImage(bmp)

        Dim RXList = New List(Of Color)
        RXList.Add(System.Drawing.Color.FromArgb(0, 0, 0, 0))
        ImageBtn = EvdeNia.BBMIWantItThere.IWantItThereColourMode(ImageBtn, Color.Black, RXList, 10, 10, False)

        gr.DrawImage(My.Resources.ATCBtn, 0, 0, 64, 64)

        ' An 8-pixel inset centres the 48-pixel image inside the frame: 8 + 48 + 8 = 64.
        gr.DrawImage(ImageBtn, 8, 8, 48, 48)
        gr.Dispose()

        Return bmp
    End Function

    Public Shared Function CreateDisBtn(ImageBtn As Image) As Image
        Dim bmp = New Bitmap(64, 64)
        Dim gr = System.Drawing.Graphics.FromImage(bmp)

        Dim bmp2 = New Bitmap(64, 64)
        Dim gr2 = System.Drawing.Graphics.FromImage(bmp2)

        gr2.CompositingMode = Drawing2D.CompositingMode.SourceOver
        gr.CompositingMode = Drawing2D.CompositingMode.SourceOver

        Dim RXList = New List(Of Color)
        RXList.Add(System.Drawing.Color.FromArgb(0, 0, 0, 0))
        ImageBtn = EvdeNia.BBMIWantItThere.IWantItThereColourMode(ImageBtn, Color.Black, RXList, 10, 10, False)

        gr2.DrawImage(ImageBtn, 4, 4, 56, 56)
        Dim p = New Pen(Brushes.Black)
        p.Color = Color.Black
        p.Width = 8

        Dim DisabledRect = New Rectangle(0, 0, 64, 64)

        Dim LCX As System.Drawing.Color
        LCX = Color.FromArgb(150, Color.Black)

        Dim sb As System.Drawing.SolidBrush
        sb = New SolidBrush(LCX)
        ' Alpha 150 of 255 shades the icon area about 59 percent toward black once bmp is
        ' composited.
        gr.FillRectangle(sb, New Rectangle(4, 4, 56, 56))

        gr.DrawRectangle(p, DisabledRect)
        ' bmp holds only the shading and the black edge, so drawing it over bmp2 darkens the icon;
        ' bmp is then disposed and bmp2 returned.
        gr2.DrawImage(bmp, 0, 0)
        gr.Dispose()
        gr2.Dispose()
        p.Dispose()
        sb.Dispose()
        bmp.Dispose()

        Return bmp2
    End Function
End Class
