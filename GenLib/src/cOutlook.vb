Public Class cOutlook
    Private objApp As Object
    Public Shared Event Progress(ByVal current As Integer, ByVal total As Integer)
#Region " ** Genika"
    Sub New() 'κατασκευαστής τάξης
        objApp = CreateObject("Outlook.Application", "localhost")
    End Sub
#End Region
    Public Function DeleteOutlookAppointments(ByVal Onomastikes As Boolean, ByVal Thriskeftikes As Boolean, ByVal Ethnikes As Boolean, ByVal Pagosmies As Boolean, ByVal Simeiwseis As Boolean, ByVal Kinites As Boolean, ByVal ProgressBar As System.Windows.Forms.ProgressBar, ByVal LabelPercent As System.Windows.Forms.Label, ByVal iFrom As Integer, ByVal iUntil As Integer) As Integer 'διαγραφή εγγραφών του ημερολογίου
        System.Windows.Forms.Application.DoEvents()
        Dim SQL As String
        Dim objCalendarfolder As Object
        Dim objNamespace As Object
        Dim objeventfolder As Object
        Dim i, iCount As Integer
        Dim ok As Boolean
        Dim dateStart, dateEnd As Date
        'Calendar Folder 
        objNamespace = objApp.GetNamespace("MAPI")
        objNamespace.Logon()
        objCalendarfolder = objNamespace.GetDefaultFolder(9).Items
        iCount = objCalendarfolder.count
        ProgressBar.Maximum = iCount
        ok = True 'μόλις βρούμε ημερολογιακές εγγραφές για διαγραφή, ok=False
        For i = iCount To 1 Step -1
            ProgressBar.Value = iCount - i
            System.Windows.Forms.Application.DoEvents()
            LabelPercent.Text = CType((iCount - i) / iCount * 100, Integer).ToString + "%"
            objeventfolder = objCalendarfolder.item(i)
            SQL = CType(objeventfolder.Mileage, String)
            If (SQL = "onomastikes@eortologio" And Onomastikes) Or (SQL = "thriskeftikes@eortologio" And Thriskeftikes) Or (SQL = "ethnikes@eortologio" And Ethnikes) Or (SQL = "pagosmies@eortologio" And Pagosmies) Or (SQL = "simeiwseis@eortologio" And Simeiwseis) Then
                ok = False
                objCalendarfolder.remove(i)
            End If
            If SQL = "kinites@eortologio" And Kinites Then 'ο έλεγχος ΜΟΝΟ για allday
                dateStart = objeventfolder.Start
                dateEnd = objeventfolder.End
                If dateStart.Year >= iFrom And dateEnd.Year <= iUntil Then
                    ok = False
                    objCalendarfolder.remove(i)
                End If
            End If
        Next
        If iCount > 0 Then
            ProgressBar.Value = ProgressBar.Maximum
            LabelPercent.Text = "100%"
            Return 0
        Else
            Return -1
        End If
    End Function
    Public Sub CreateAppointment(ByVal sBody As String, ByVal sSubject As String, ByVal DateFrom As Date, ByVal DateUntil As Date, ByVal key As String)
        Dim objCalendarfolder As Object
        objCalendarfolder = objApp.CreateItem(1)
        objCalendarfolder.AllDayEvent = True
        objCalendarfolder.ReminderSet = False
        objCalendarfolder.Start = DateFrom
        objCalendarfolder.End = DateUntil
        objCalendarfolder.BusyStatus = 0
        objCalendarfolder.Body = sBody
        objCalendarfolder.Subject = sSubject
        objCalendarfolder.Mileage = key
        objCalendarfolder.Save()
    End Sub
    Public Sub CreateAllDayAppointment(ByVal sBody As String, ByVal sSubject As String, ByVal DateFrom As Date, ByVal DateUntil As Date, ByVal key As String)
        Dim objCalendarfolder, objRecurrenceinfo As Object
        objCalendarfolder = objApp.CreateItem(1)
        objCalendarfolder.ReminderSet = False
        objCalendarfolder.Start = DateFrom
        objCalendarfolder.End = DateUntil
        objCalendarfolder.BusyStatus = 0
        objCalendarfolder.Body = sBody
        objCalendarfolder.Subject = sSubject
        objCalendarfolder.Mileage = key
        objRecurrenceinfo = objCalendarfolder.GetRecurrencePattern
        objRecurrenceinfo.RecurrenceType = 5
        objCalendarfolder.AllDayEvent = True
        objCalendarfolder.Save()
    End Sub
End Class
'####################################################################################################################################################
'IMPORTANT NOTE: THE APPOINTMENTS ARE IDENTIFIED THUS with the MILEAGE FIELD:
'============================================================================
' onomastikes@eortologio
' thriskeftikes@eortologio
' ethnikes@eortologio
' pagosmies@eortologio
' simeiwseis@eortologio
' kinites@eortologio
'####################################################################################################################################################
