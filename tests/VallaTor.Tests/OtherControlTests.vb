Public Class OtherControlTests
    <Fact>
    Public Sub CalendarSavesAnAppointmentInItsDayFolderAndBoldsTheDay()
        Using host As New Form
            Dim calendar As New EVLEDEXAppointmentCalendar With {.CodeForStorage = "code"}
            host.Controls.Add(calendar)
            host.Show()
            Dim day As New Date(2031, 5, 17)
            calendar.MonthCalendar1.SetDate(day)
            Answer("Dentist", "Check up")
            calendar.cmdNew.PerformClick()

            Dim folder As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "2031", "5", "17")
            Assert.True(IO.File.Exists(IO.Path.Combine(folder, "Appointment 1.bbappointment")))
            calendar.UpdateBoldedDates()
            Assert.Contains(day, calendar.MonthCalendar1.BoldedDates)
            IO.Directory.Delete(IO.Path.Combine(My.Application.Info.DirectoryPath, "2031"), True)
        End Using
    End Sub

    <Fact>
    Public Sub SlideKeepsItsItemsWhenSavedAndOpened()
        Dim file As String = IO.Path.Combine(NewFolder(), "one.slide")
        Dim slide As New PRILANEXSlideShowSlide
        slide.AddButton()
        Dim button As Control = slide.EvledexSlideControl1.Controls.OfType(Of Button).Single
        button.Text = "Next slide"
        button.Location = New Point(15, 25)
        slide.AddPictureBox()
        slide.EvledexSlideControl1.Controls.OfType(Of PictureBox).Single.Location = New Point(60, 70)
        slide.SaveSlide(file)

        Dim opened As New PRILANEXSlideShowSlide
        opened.OpenFile(file)
        Dim copy As Button = opened.EvledexSlideControl1.Controls.OfType(Of Button).Single
        Assert.Equal("Next slide", copy.Text)
        Assert.Equal(New Point(15, 25), copy.Location)
        Assert.Equal(New Size(100, 25), copy.Size)
        Assert.Equal(New Point(60, 70), opened.EvledexSlideControl1.Controls.OfType(Of PictureBox).Single.Location)
    End Sub

    <Fact>
    Public Sub SlideImageWithoutBordersShowsTheSlidesInside()
        Using host As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(200, 150), .Size = New Size(500, 400)}
            Dim slide As New EVLEDEXSlideControl With {.Location = New Point(40, 30), .BackColor = Color.Red}
            host.Controls.Add(slide)
            host.Show()
            Dim inside As Bitmap = slide.GetFormImage(False)
            Assert.Equal(slide.ClientSize, inside.Size)
            Assert.Equal(Color.Red.ToArgb, inside.GetPixel(inside.Width - 1, inside.Height - 1).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub RecordGridSavesAndOpensRuxAndCsv()
        Dim folder As String = NewFolder()
        Using host As New Form
            Dim grid As New EVLEDEXRecordCheckerUltraControl
            host.Controls.Add(grid)
            host.Show()
            grid.Columns.Add("Name", "Name")
            grid.Columns.Add("Town", "Town")
            grid.Rows.Add("Ann", "Leeds, ""West"" Yorkshire")
            grid.Rows.Add("Bob", "York")
            grid.SaveFile(IO.Path.Combine(folder, "people.rux"))
            grid.SaveFile(IO.Path.Combine(folder, "people.csv"))

            For Each name As String In {"people.rux", "people.csv"}
                Dim again As New EVLEDEXRecordCheckerUltraControl
                host.Controls.Add(again)
                again.OpenFile(IO.Path.Combine(folder, name))
                Assert.Equal("York", again.Rows(1).Cells(1).Value)
                Assert.Equal("Leeds, ""West"" Yorkshire", again.Rows(0).Cells(1).Value)
                Assert.Equal("Town", again.Columns(1).HeaderText)
            Next
        End Using
    End Sub
End Class
