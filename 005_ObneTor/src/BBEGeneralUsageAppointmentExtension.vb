''' <summary>
''' An appointment of the appointment calendar (.bbappointment).
''' </summary>
<Serializable()> Public Class BBEGeneralUsageAppointmentExtension
    Friend Property CodeForStorage As String
    Friend Property AppointmentDate As Date
    Friend Property Title As String
    Friend Property Description As String

    ''' <param name="CodeForStorage">The calendar's code, kept so that another program's appointments are not taken for its own.</param>
    Public Sub SaveAppointment(ByVal Filename As String, ByVal CodeForStorage As String, ByVal AppointmentDate As Date, ByVal Title As String, ByVal Description As String)
        Dim appointment As New BBEGeneralUsageAppointmentExtension
        appointment.CodeForStorage = CodeForStorage
        appointment.AppointmentDate = AppointmentDate
        appointment.Title = Title
        appointment.Description = Description
        SYVERELSerialize.Serialize(Filename, appointment)
    End Sub
End Class
