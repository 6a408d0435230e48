' Stand-in for Microsoft Outlook (CreateObject("Outlook.Application")): a calendar kept in a text file, one appointment a line.
Imports System.IO
Imports System.Globalization

Namespace Outlook
<System.Runtime.InteropServices.ProgId("Outlook.Application")>
Public Class Application
    ''' <summary>
    ''' ItemType is ignored; Outlook returns a mail item for 0, not an appointment.
    ''' </summary>
    Public Function CreateItem(ByVal ItemType As Integer) As Object
        Return New AppointmentItem
    End Function
    Public Function GetNamespace(ByVal Type As String) As Object
        Return New [NameSpace]
    End Function
    Friend Shared Function StorePath() As String
        Dim p As String = Environment.GetEnvironmentVariable("EORTES_OUTLOOK_STORE")
        If String.IsNullOrEmpty(p) Then p = Path.Combine(Path.GetDirectoryName(GetType(Application).Assembly.Location), "OutlookCalendar.txt")
        Return p
    End Function
End Class

Public Class [NameSpace]
    Public Sub Logon()
    End Sub
    ''' <summary>
    ''' FolderType is ignored; Outlook returns the folder that the number names.
    ''' </summary>
    Public Function GetDefaultFolder(ByVal FolderType As Integer) As Object
        Return New MAPIFolder
    End Function
End Class

Public Class MAPIFolder
    Public ReadOnly Property Items As New Items
End Class

Public Class Items
    Private ReadOnly sFile As String = Application.StorePath
    Private ReadOnly List As New List(Of AppointmentItem)
    Sub New()
        If File.Exists(sFile) Then
            For Each s As String In File.ReadAllLines(sFile)
                If s <> "" Then List.Add(AppointmentItem.FromLine(s))
            Next
        End If
    End Sub
    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property
    Public Function Item(ByVal Index As Integer) As Object
        Return List(Index - 1)
    End Function
    Public Sub Remove(ByVal Index As Integer)
        List.RemoveAt(Index - 1)
        File.WriteAllLines(sFile, List.ConvertAll(Function(a) a.ToLine()))
    End Sub
End Class

Public Class RecurrencePattern
    Public Property RecurrenceType As Integer
End Class

Public Class AppointmentItem
    Public Property AllDayEvent As Boolean
    Public Property ReminderSet As Boolean
    Public Property Start As Date
    Public Property [End] As Date
    Public Property BusyStatus As Integer
    Public Property Body As String = ""
    Public Property Subject As String = ""
    Public Property Mileage As String = ""
    Private Pattern As New RecurrencePattern
    Public Function GetRecurrencePattern() As Object
        Return Pattern
    End Function
    ''' <summary>
    ''' Each call appends another line, so saving one item twice stores it twice; Outlook updates
    ''' the saved item.
    ''' </summary>
    Public Sub Save()
        File.AppendAllText(Application.StorePath, ToLine() & Environment.NewLine)
    End Sub
    Private Shared Function Clean(ByVal s As String) As String
        Return (s & "").Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function
    Friend Function ToLine() As String
        Return String.Join(vbTab, Start.ToString("s", CultureInfo.InvariantCulture), [End].ToString("s", CultureInfo.InvariantCulture), AllDayEvent, ReminderSet, BusyStatus, Pattern.RecurrenceType, Clean(Mileage), Clean(Subject), Clean(Body))
    End Function
    Friend Shared Function FromLine(ByVal s As String) As AppointmentItem
        Dim f() As String = s.Split(CChar(vbTab))
        Dim a As New AppointmentItem With {.Start = Date.Parse(f(0), CultureInfo.InvariantCulture), .End = Date.Parse(f(1), CultureInfo.InvariantCulture), .AllDayEvent = CBool(f(2)), .ReminderSet = CBool(f(3)), .BusyStatus = CInt(f(4)), .Mileage = f(6), .Subject = f(7), .Body = f(8)}
        a.Pattern.RecurrenceType = CInt(f(5))
        Return a
    End Function
End Class
End Namespace
