''' <summary>
''' Saves appointments as files in a year\month\day folder tree under the application's directory,
''' and bolds the days of the selected month that have a day folder. Creating an appointment asks
''' for a title and a description, takes the next free numbered file name in the selected day's
''' folder, and saves through the extension object with CodeForStorage. Loading the form, changing
''' the date and adding an appointment all refresh the bolding.
''' </summary>
Public Class EVLEDEXAppointmentCalendar

    <System.ComponentModel.Description("Describes the code to use for storing the file to disk. It adds protection and prevents other application misinterepreting the file as one of its own appointments")> _
    Public Property CodeForStorage As String

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Dim nameoftitle As String = EvdeNia.SYVERELDisplays.BBTextInputBox("Please insert the title for the appointment", ForeColor, BackColor, "Title", False, False, False, Windows.Forms.FormStartPosition.CenterScreen, "")
        Dim descript As String = EvdeNia.SYVERELDisplays.BBTextInputBox("Please insert a description for this appointment", ForeColor, BackColor, "Description", False, True, False, Windows.Forms.FormStartPosition.CenterScreen, "")
        Dim Stri As Date = MonthCalendar1.SelectionRange.Start
        Dim c As New ObneTor.BBEGeneralUsageAppointmentExtension
        Dim yearstring As String = My.Application.Info.DirectoryPath & "\" & Stri.Year & "\" & Stri.Month & "\" & Stri.Day & "\"
        ' Creates every missing level of the path and does nothing if the folder already exists.
        My.Computer.FileSystem.CreateDirectory(yearstring)
        Dim counter As Integer = 1
        ' Numbering starts at 1 and takes the first free number, so if Appointment 1 and 2 exist
        ' the new file is Appointment 3.
        While My.Computer.FileSystem.FileExists(yearstring & "\Appointment " & counter & ".bbappointment")
            counter += 1
        End While
        c.SaveAppointment(yearstring & "\Appointment " & counter & ".bbappointment", CodeForStorage, Stri, nameoftitle, descript)
        UpdateBoldedDates()
    End Sub

    Private Sub MonthCalendar1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        UpdateBoldedDates()
    End Sub


    Public Sub UpdateBoldedDates()
        Dim Stri As Date = MonthCalendar1.SelectionRange.Start
        Dim mylist As New List(Of Date)
        ' Only the month of the selection start is scanned, so only its days can be bolded.
        Dim yearstring As String = My.Application.Info.DirectoryPath & "\" & Stri.Year & "\" & Stri.Month
        If My.Computer.FileSystem.DirectoryExists(yearstring) Then
            For Each item As String In My.Computer.FileSystem.GetDirectories(yearstring)
                Dim DayName As String = My.Computer.FileSystem.GetDirectoryInfo(item).Name
                ' Val reads the leading digits of the folder name, so a folder named "7" gives day
                ' 7 of the scanned month.
                Dim namevalue As Integer = CInt(Val(DayName))
                Dim c As New Date(Stri.Year, Stri.Month, namevalue)
                mylist.Add(c)
            Next
        End If
        ' Assigning a new array replaces the whole bolded set, which clears days bolded for the
        ' previously scanned month.
        MonthCalendar1.BoldedDates = mylist.ToArray
    End Sub

    Private Sub EVLEDEXAppointmentCalendar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateBoldedDates()
    End Sub

    Private Sub lblAppointments_Click(sender As Object, e As EventArgs) Handles lblAppointments.Click

    End Sub
End Class
