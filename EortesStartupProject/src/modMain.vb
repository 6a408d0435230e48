' Starts the application: finds the executable's folder, creates and loads the settings, runs a
' one-time language setup when the settings request it, opens the Eortologio database and shows
' the main form. Main fills the shared Pub* globals in order, because each later step reads the
' earlier ones.
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports System.Globalization
Imports System.Threading
Imports Eortologio

Module modMain

    <STAThread()> _
    Sub Main()
        Cursor.Current = Cursors.WaitCursor
        ' Created first so the Catch below can report a failure in any later step.
        PubErr = New GenLib.cErrorHandling
        Try
            GetApplicationPath()
            'Load Settings
            CreateSettingsFile()
            PubSettings = New cSettingsControler
            PubSettings.DatabaseFile = pubSettingsFile
            'First run
            If PubSettings.Languages.GetOption(cSettingsLanguages.iKey.FirstRun, "True") Then FirstRun()
            SetAppLanguage()

            CreateEortologioFile()
            PubEortes = New cEortesControler()
            PubEortes.DatabaseFile = pubEortologioFile

            Dim Frm As New frmEortologio
            ' The form reports its events through this delegate, which is how closing it reaches
            ' End.
            Frm.frmEortologioEventsDel = AddressOf frmEortologioEvents
            Frm.FillfrmEortologio(Now)
            Frm.StartPosition = FormStartPosition.CenterScreen
            Frm.btnSaveEnabled(False)
            Frm.PaintMonthDays()
            Frm.ProgrammerInfo(True)
            Frm.MoreLink(True)
            Frm.Show()
            Frm.SetActiveDate(Now.Date)
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
            End
        Finally
            Cursor.Current = Cursors.Default
            ' This starts a message loop tied to no form, so closing a window does not stop it;
            ' the process ends through End.
            Application.Run()
        End Try
    End Sub
    Private Sub GetApplicationPath()

        Dim CompleteFile As String
        Dim LastSlash As Integer

        CompleteFile = System.Reflection.Assembly.GetExecutingAssembly.Location

        ' "C:\Apps\Eortes.exe" gives "C:\Apps" and "/opt/Apps/Eortes.exe" (Mono) "/opt/Apps", with no
        ' trailing separator.
        LastSlash = CompleteFile.LastIndexOfAny(New Char() {"\"c, "/"c})
        ' If the path has no separator, LastIndexOfAny returns -1 and Substring throws, which
        ' Main's Catch reports.
        pubAppPath = CompleteFile.Substring(0, LastSlash)
    End Sub

    Public Sub frmEortologioEvents(ByVal frmEortologio As frmEortologio, ByVal frmEvent As Integer)

        Select Case frmEvent
            Case frmEortologio.FormEvent_Load
            ' End is needed here because the loop from Application.Run() has no main form that
            ' would end it.
            Case frmEortologio.FormEvent_Close
                End
        End Select

    End Sub

    Public Sub CreateOtherUserAppointment()
        'http://www.codeproject.com/KB/office/autom_outlook_public_calen.aspx
        Dim outobj As Object = CreateObject("Outlook.Application", "")

        Dim objAppointment As Object = outobj.CreateItem(1)
        objAppointment.AllDayEvent = True
        objAppointment.ReminderSet = False
        objAppointment.Start = New DateTime(Now.Year, Now.Month, Now.Day, 0, 0, 0)
        objAppointment.End = New DateTime(Now.Year, Now.Month, Now.Day, 23, 59, 59)
        objAppointment.BusyStatus = 0            'FREE
        objAppointment.Body = "bodyyy"
        objAppointment.Subject = "subject"

        Dim objRecurrenceinfo As Object = objAppointment.GetRecurrencePattern
        objRecurrenceinfo.RecurrenceType = 5

        objAppointment.AllDayEvent = True

        objAppointment.Save()
    End Sub

    Private Sub FirstRun()
        Dim Selected As CultureInfo

        ' A culture such as "el-GR" or "el-CY" selects Greek with option "0"; any other culture
        ' selects en-US with "1".
        If CultureInfo.CurrentCulture.Name.StartsWith("el") Then
            Selected = New CultureInfo("el-GR")
            PubSettings.Languages.SetOption(cSettingsLanguages.iKey.Active, "0")
            PubSettings.Database.SetOption(cSettingsDatabase.iKey.Active, "0")
        Else
            Selected = New CultureInfo("en-US")
            PubSettings.Languages.SetOption(cSettingsLanguages.iKey.Active, "1")
            PubSettings.Database.SetOption(cSettingsDatabase.iKey.Active, "1")
        End If

        ' Both cultures are set before frmFirstRun is created, so the dialog is built under the
        ' chosen culture.
        Thread.CurrentThread.CurrentUICulture = Selected
        Thread.CurrentThread.CurrentCulture = Selected

        Dim frm As New frmFirstRun
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()

    End Sub
End Module
