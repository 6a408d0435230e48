''' <summary>
''' Drives Outlook through late-bound COM to create and delete all-day calendar appointments,
''' tagging each one with a key stored in its Mileage field. The constructor obtains the application
''' object with CreateObject. The two create methods write the caller's key.
''' DeleteOutlookAppointments scans the default Calendar folder and removes items whose key matches
''' an enabled flag, updating a ProgressBar and a Label as it goes. The keys it recognises are
''' listed in the note after the class.
''' </summary>
Public Class cOutlook
    Private objApp As Object
    Public Shared Event Progress(ByVal current As Integer, ByVal total As Integer)
#Region " ** Genika"
    Sub New() 'κατασκευαστής τάξης
        objApp = CreateObject("Outlook.Application", "localhost")
    End Sub
#End Region
    ''' <summary>
    ''' Walks the items from last to first, so removing item i does not shift the indices still to
    ''' be visited. It returns 0 when the folder held any item and -1 when it was empty, whether or
    ''' not anything was deleted.
    ''' </summary>
    Public Function DeleteOutlookAppointments(ByVal Onomastikes As Boolean, ByVal Thriskeftikes As Boolean, ByVal Ethnikes As Boolean, ByVal Pagosmies As Boolean, ByVal Simeiwseis As Boolean, ByVal Kinites As Boolean, ByVal ProgressBar As System.Windows.Forms.ProgressBar, ByVal LabelPercent As System.Windows.Forms.Label, ByVal iFrom As Integer, ByVal iUntil As Integer) As Integer 'διαγραφή εγγραφών του ημερολογίου
        System.Windows.Forms.Application.DoEvents()
        Dim sKey As String
        Dim objCalendarItems As Object
        Dim objNamespace As Object
        Dim objAppointment As Object
        Dim i, iCount As Integer
        Dim ok As Boolean
        Dim dateStart, dateEnd As Date
        'Calendar Folder 
        objNamespace = objApp.GetNamespace("MAPI")
        objNamespace.Logon()
        ' Folder 9 is the Outlook default Calendar folder. Its Items collection is 1-based, which
        ' matches the loop bounds.
        objCalendarItems = objNamespace.GetDefaultFolder(9).Items
        iCount = objCalendarItems.count
        ProgressBar.Maximum = iCount
        ok = True 'μόλις βρούμε ημερολογιακές εγγραφές για διαγραφή, ok=False
        For i = iCount To 1 Step -1
            ' The progress value runs from 0 to iCount-1 during the loop. For example, with iCount
            ' 200 and i 150 the label shows 25%. An empty folder skips the loop, so the percentage
            ' never divides by zero.
            ProgressBar.Value = iCount - i
            System.Windows.Forms.Application.DoEvents()
            LabelPercent.Text = CType((iCount - i) / iCount * 100, Integer).ToString + "%"
            objAppointment = objCalendarItems.item(i)
            sKey = CType(objAppointment.Mileage, String)
            If (sKey = "onomastikes@eortologio" And Onomastikes) Or (sKey = "thriskeftikes@eortologio" And Thriskeftikes) Or (sKey = "ethnikes@eortologio" And Ethnikes) Or (sKey = "pagosmies@eortologio" And Pagosmies) Or (sKey = "simeiwseis@eortologio" And Simeiwseis) Then
                ok = False
                ' The keys are distinct, so an item removed here never also matches the kinites
                ' check below.
                objCalendarItems.remove(i)
            End If
            If sKey = "kinites@eortologio" And Kinites Then 'ο έλεγχος ΜΟΝΟ για allday
                dateStart = objAppointment.Start
                dateEnd = objAppointment.End
                ' The Start year and the End year are both checked, inclusive. With iFrom 2010 and
                ' iUntil 2012, an item running from 31 Dec 2012 to 1 Jan 2013 is kept, because its
                ' End year is 2013.
                If dateStart.Year >= iFrom And dateEnd.Year <= iUntil Then
                    ok = False
                    objCalendarItems.remove(i)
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
        Dim objAppointment As Object
        ' Item type 1 is an appointment item. BusyStatus 0 shows the time as free.
        objAppointment = objApp.CreateItem(1)
        objAppointment.AllDayEvent = True
        objAppointment.ReminderSet = False
        objAppointment.Start = DateFrom
        objAppointment.End = DateUntil
        objAppointment.BusyStatus = 0
        objAppointment.Body = sBody
        objAppointment.Subject = sSubject
        objAppointment.Mileage = key
        objAppointment.Save()
    End Sub
    ''' <summary>
    ''' Differs from CreateAppointment in that it sets the recurrence pattern to type 5, yearly, so
    ''' the event repeats every year. Both methods mark the event as all-day.
    ''' </summary>
    Public Sub CreateAllDayAppointment(ByVal sBody As String, ByVal sSubject As String, ByVal DateFrom As Date, ByVal DateUntil As Date, ByVal key As String)
        Dim objAppointment, objRecurrenceinfo As Object
        objAppointment = objApp.CreateItem(1)
        objAppointment.ReminderSet = False
        objAppointment.Start = DateFrom
        objAppointment.End = DateUntil
        objAppointment.BusyStatus = 0
        objAppointment.Body = sBody
        objAppointment.Subject = sSubject
        objAppointment.Mileage = key
        objRecurrenceinfo = objAppointment.GetRecurrencePattern
        objRecurrenceinfo.RecurrenceType = 5
        objAppointment.AllDayEvent = True
        objAppointment.Save()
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
