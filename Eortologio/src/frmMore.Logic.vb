' Drives a settings and export window: it fills year-range combos, copies the chosen categories of
' feast records from the loaded dataset into Outlook appointments with a progress bar and percent
' label, and deletes them again through cOutlook. It also loads and saves colour, tray, language
' and database options, then refreshes the calling form. The enabled state of btnSave is the
' shared unsaved-changes flag: DataChanged sets it, frmMore_Load and SaveFormData clear it, and
' frmMore_Closing reads it. The transfer and delete handlers read the year combos that
' initControls fills, so initControls has to run before either button is used.
Option Explicit On 
Imports GenLib

Partial Public Class frmMore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills cboFrom with the current year going back 20 years and cboUntil with the current year
    ''' going forward 20 (21 items each, i = 0 to 20). Index 1 on cboFrom is last year and index 3
    ''' on cboUntil is three years ahead, so in year Y the default range is Y-1 to Y+3, which is
    ''' five years.
    ''' </summary>
    Public Sub initControls()

        Dim i As Integer
        Dim iYear As Integer
        Dim iYear2 As Integer
        Dim oYear As cGeneralObject
        Dim oYear2 As cGeneralObject
        For i = 0 To 20
            iYear = Now.Year - i
            iYear2 = Now.Year + i
            ' The year string is used as both arguments, and the click handlers later pass Id
            ' through CInt, so Id has to stay a numeric string.
            oYear = New cGeneralObject(iYear.ToString, iYear.ToString)
            oYear2 = New cGeneralObject(iYear2.ToString, iYear2.ToString)
            cboFrom.Items.Add(oYear)
            cboUntil.Items.Add(oYear2)
        Next i
        cboFrom.SelectedIndex = 1
        cboUntil.SelectedIndex = 3

        ' The language and database combos filled here are read back by SaveFormData through the
        ' cGeneralObject Id of their selected items.
        LoadLangAndDataCombos(cboLanguage, cboDatabase)

        lblVersion.Text = "ver." & System.Reflection.Assembly.GetEntryAssembly.GetName.Version.ToString

    End Sub

    ''' <summary>
    ''' The year range only affects the moving-feast part of the transfer and delete, so its
    ''' controls follow this checkbox. The click handlers still read both combos whatever the
    ''' checkbox state.
    ''' </summary>
    Private Sub chKinites_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chKinites.CheckedChanged
        lblFrom.Enabled = chKinites.Checked
        cboFrom.Enabled = chKinites.Checked
        lblUntil.Enabled = chKinites.Checked
        cboUntil.Enabled = chKinites.Checked
    End Sub

    Private Sub btnTransfer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTransfer.Click

        Try

            Dim iYesNo As DialogResult

            ' The resource text is used as a format string, and vbCrLf is passed as argument {0}
            ' so the message can place a line break.
            iYesNo = MessageBox.Show(String.Format(rm.GetString("MSG_CONFIRM_TRANSFER"), vbCrLf), rm.GetString("MSG_CONFIRM_TRANSFER_TITLE"), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If iYesNo = vbYes Then
                ' If a combo has no selection, DirectCast gives Nothing and .Id throws. The Catch
                ' below reports that error.
                TransferToOutlook(chOnomastikes.Checked, chThriskeftikes.Checked, chEthnikes.Checked, chPagosmies.Checked, chSimeiwseis.Checked, chKinites.Checked, CInt(DirectCast(cboFrom.SelectedItem, cGeneralObject).Id), CInt(DirectCast(cboUntil.SelectedItem, cGeneralObject).Id))
            End If

        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Total is worked out before any appointment is created so the progress bar can be sized.
    ''' Current starts at 1 and goes up by one per appointment, so it reaches Total on the last
    ''' item.
    ''' </summary>
    Private Sub TransferToOutlook(ByVal Onomastikes As Boolean, ByVal Thriskeftikes As Boolean, ByVal Ethnikes As Boolean, ByVal Pagosmies As Boolean, ByVal Simeiwseis As Boolean, ByVal Kinites As Boolean, ByVal iFrom As Integer, ByVal iUntil As Integer)

        Dim Today As DateTime = Now

        ' Fixed-date rows hold only a month and a day, and all of them are placed in the year ten
        ' years before now. Moving feasts use the actual years from the chosen range instead.
        Dim iYear As Integer = Today.Year - 10

        Dim objOutlook As New cOutlook

        Dim Total As Integer
        Dim Current As Integer
        Dim sMsg As String
        Dim sTitle As String

        ' When no category is ticked, the method returns before any UI state changes, so the
        ' Finally block below has nothing to undo.
        If Onomastikes = False And Thriskeftikes = False And Ethnikes = False And Pagosmies = False And Kinites = False And Simeiwseis = False Then
            MessageBox.Show(rm.GetString("MSG_NOTHING_TO_ADD"), rm.GetString("MSG_NOTHING_TO_ADD_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            ' DoEvents lets pending repaints finish before the wait cursor appears and the buttons
            ' are disabled for the long loop.
            Application.DoEvents()
            Cursor.Current = Cursors.WaitCursor
            btnTransfer.Enabled = False
            btnDelete.Enabled = False

            If Onomastikes Then Total = Total + PubEortes.Onomastiki.DBDataset.Onomastikes.Count
            If Thriskeftikes Then Total = Total + PubEortes.Onomastiki.DBDataset.Thriskeftikes.Count
            If Ethnikes Then Total = Total + PubEortes.Onomastiki.DBDataset.Ethnikes.Count
            If Pagosmies Then Total = Total + PubEortes.Onomastiki.DBDataset.Pagosmies.Count
            If Simeiwseis Then Total = Total + PubEortes.Onomastiki.DBDataset.Simeiwseis.Count
            ' Moving feasts count once for every year in the inclusive range. For example, 12 rows
            ' from 2024 to 2028 give 12 * (2028 - 2024 + 1) = 60.
            If Kinites Then Total = Total + PubEortes.Onomastiki.DBDataset.Kinites.Count * (iUntil - iFrom + 1)

            Current = 1
            ProgressBar1.Enabled = True
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = Total
            'LOOP TO THE ONOMASTIKES
            If Onomastikes Then
                For Each Row As DSEortologio.OnomastikesRow In PubEortes.Onomastiki.DBDataset.Onomastikes
                    ProgressBar1.Value = Current
                    Percent(Total, Current)
                    ProgressBar1.Text = Current.ToString
                    ' Each appointment runs from 00:00:00 to 23:59:59 of the same day. Only this
                    ' category passes Row.Paragwga as the first argument, and each category passes
                    ' its own tag string as the last argument.
                    objOutlook.CreateAllDayAppointment(Row.Paragwga, Row.Name, New DateTime(iYear, Row.Month, Row.Day, 0, 0, 0), New DateTime(iYear, Row.Month, Row.Day, 23, 59, 59), "onomastikes@eortologio")
                    Current = Current + 1
                Next
            End If

            'LOOP TO THE THRISKEFTIKES
            If Thriskeftikes Then
                For Each Row As DSEortologio.ThriskeftikesRow In PubEortes.Onomastiki.DBDataset.Thriskeftikes
                    ProgressBar1.Value = Current
                    Percent(Total, Current)
                    ' This loop and the next two follow the same pattern as the first one, with an
                    ' empty first argument and a different tag.
                    objOutlook.CreateAllDayAppointment("", Row.Name, New DateTime(iYear, Row.Month, Row.Day, 0, 0, 0), New DateTime(iYear, Row.Month, Row.Day, 23, 59, 59), "thriskeftikes@eortologio")
                    Current = Current + 1
                Next
            End If

            'LOOP TO THE ETHNIKES
            If Ethnikes Then
                For Each Row As DSEortologio.EthnikesRow In PubEortes.Onomastiki.DBDataset.Ethnikes
                    ProgressBar1.Value = Current
                    Percent(Total, Current)
                    objOutlook.CreateAllDayAppointment("", Row.Name, New DateTime(iYear, Row.Month, Row.Day, 0, 0, 0), New DateTime(iYear, Row.Month, Row.Day, 23, 59, 59), "ethnikes@eortologio")
                    Current = Current + 1
                Next
            End If

            'LOOP TO THE PAGOSMIES
            If Pagosmies Then
                For Each Row As DSEortologio.PagosmiesRow In PubEortes.Onomastiki.DBDataset.Pagosmies
                    ProgressBar1.Value = Current
                    Percent(Total, Current)
                    objOutlook.CreateAllDayAppointment("", Row.Name, New DateTime(iYear, Row.Month, Row.Day, 0, 0, 0), New DateTime(iYear, Row.Month, Row.Day, 23, 59, 59), "pagosmies@eortologio")
                    Current = Current + 1
                Next
            End If

            'LOOP TO THE SIMEIWSEIS
            If Simeiwseis Then
                For Each Row As DSEortologio.SimeiwseisRow In PubEortes.Onomastiki.DBDataset.Simeiwseis
                    ProgressBar1.Value = Current
                    Percent(Total, Current)
                    objOutlook.CreateAllDayAppointment("", Row.Name, New DateTime(iYear, Row.Month, Row.Day, 0, 0, 0), New DateTime(iYear, Row.Month, Row.Day, 23, 59, 59), "simeiwseis@eortologio")
                    Current = Current + 1
                Next
            End If
            'LOOP TO THE KINITES
            If Kinites Then
                ' The year loop includes both ends. If LipsiKinitwnEtous returns Nothing for any
                ' year, Exit For stops the whole year loop, so every later year in the range is
                ' skipped as well.
                For i As Integer = iFrom To iUntil
                    Dim aKinites() As cEortiKiniti
                    aKinites = PubEortes.Kiniti.LipsiKinitwnEtous(i)
                    If aKinites Is Nothing Then Exit For
                    For Each Eort As cEortiKiniti In aKinites
                        ProgressBar1.Value = Current
                        Percent(Total, Current)
                        ' Moving feasts use CreateAppointment, not CreateAllDayAppointment, and
                        ' are dated in the real year i.
                        objOutlook.CreateAppointment(Eort.Paragwga, Eort.Name, New DateTime(i, Eort.Month, Eort.Day, 0, 0, 0), New DateTime(i, Eort.Month, Eort.Day, 23, 59, 59), "kinites@eortologio")
                        Current = Current + 1
                    Next
                Next
            End If

            sMsg = rm.GetString("MSG_TRANSFER_COMPLETED")
            sTitle = rm.GetString("MSG_TRANSFER_COMPLETED_TITLE")
            MessageBox.Show(sMsg, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        Finally
            ' The cursor, buttons, progress bar and percent label are reset whether the transfer
            ' finishes or throws.
            Cursor.Current = Cursors.Default
            btnTransfer.Enabled = True
            btnDelete.Enabled = True
            ProgressBar1.Value = 0
            ProgressBar1.Enabled = False
            lblPercent.Text = ""
        End Try


    End Sub

    ''' <summary>
    ''' Application.DoEvents keeps the form painting during the long loops. CInt rounds half to
    ''' even, so current 1 of total 8 gives 12.5, which shows as 12%, and 1 of 3 shows as 33%.
    ''' </summary>
    Private Sub Percent(ByVal total As Integer, ByVal current As Integer)
        Application.DoEvents()
        lblPercent.Text = CInt(current / total * 100).ToString & "%"

    End Sub

    ''' <summary>
    ''' The progress bar and percent label are handed to cOutlook, which updates them itself. A
    ''' return of -1 shows the nothing-to-delete message, 0 shows the success message, and any other
    ''' value shows no message.
    ''' </summary>
    Private Sub DeleteFromOutlook(ByVal Onomastikes As Boolean, ByVal Thriskeftikes As Boolean, ByVal Ethnikes As Boolean, ByVal Pagosmies As Boolean, ByVal Simeiwseis As Boolean, ByVal Kinites As Boolean, ByVal iFrom As Integer, ByVal iUntil As Integer)


        Dim objOutlook As New cOutlook


        Try

            Dim iYesNo As DialogResult
            Dim iReturn As Integer

            ' This check is inside the Try, so Exit Sub still runs the Finally block, which
            ' re-enables the buttons and clears the progress display.
            If Onomastikes = False And Thriskeftikes = False And Ethnikes = False And Pagosmies = False And Kinites = False And Simeiwseis = False Then
                MessageBox.Show(rm.GetString("MSG_NOTHING_TO_DELETE"), rm.GetString("MSG_NOTHING_TO_DELETE_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            iYesNo = MessageBox.Show(rm.GetString("MSG_DELETE_CONFIRMATION"), rm.GetString("MSG_DELETE_CONFIRMATION_TITLE"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            ' The dialog offers only Yes and No, so every answer other than No goes on to the
            ' deletion.
            If iYesNo = vbNo Then Exit Sub

            btnTransfer.Enabled = False
            btnDelete.Enabled = False

            iReturn = objOutlook.DeleteOutlookAppointments(Onomastikes, Thriskeftikes, Ethnikes, Pagosmies, Simeiwseis, Kinites, Me.ProgressBar1, Me.lblPercent, iFrom, iUntil)

            If iReturn = -1 Then
                MessageBox.Show(rm.GetString("MSG_NO_APPOINTMENTS_TO_DELETE"), rm.GetString("MSG_NO_APPOINTMENTS_TO_DELETE_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf iReturn = 0 Then
                MessageBox.Show(rm.GetString("MSG_DELETE_SUCCESFULL"), rm.GetString("MSG_DELETE_SUCCESFULL_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            PubErr.ShowBadError(ex, "")

        Finally
            btnDelete.Enabled = True
            btnTransfer.Enabled = True
            ProgressBar1.Enabled = False
            ProgressBar1.Value = 0
            lblPercent.Text = ""
        End Try


    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try

            DeleteFromOutlook(chOnomastikes.Checked, chThriskeftikes.Checked, chEthnikes.Checked, chPagosmies.Checked, chSimeiwseis.Checked, chKinites.Checked, CInt(DirectCast(cboFrom.SelectedItem, cGeneralObject).Id), CInt(DirectCast(cboUntil.SelectedItem, cGeneralObject).Id))

        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Each colour is stored as an ARGB integer string, and the default is the ARGB of a named
    ''' colour. The stored value is mapped back through cColors.ArgbToKnownColor before
    ''' Color.FromKnownColor is called. The tray option defaults to the string form of False.
    ''' </summary>
    Private Sub frmMore_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objColors As New cColors
        cboOnomastikes.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CInt(PubSettings.Options.GetOption("ONOMASTIKES_COLOR", Color.DarkOrange.ToArgb.ToString))))
        cboThriskeftikes.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CInt(PubSettings.Options.GetOption("THRISKEFTIKES_COLOR", Color.ForestGreen.ToArgb.ToString))))
        cboEthnikes.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CInt(PubSettings.Options.GetOption("ETHNIKES_COLOR", Color.RoyalBlue.ToArgb.ToString))))
        cboPagosmies.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CInt(PubSettings.Options.GetOption("PAGOSMIES_COLOR", Color.Goldenrod.ToArgb.ToString))))
        cboKinites.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CInt(PubSettings.Options.GetOption("KINITES_COLOR", Color.ForestGreen.ToArgb.ToString))))
        cboSimeiwseis.SelectedColor = Color.FromKnownColor(objColors.ArgbToKnownColor(CInt(PubSettings.Options.GetOption("SIMEIWSEIS_COLOR", Color.Sienna.ToArgb.ToString))))
        chTray.Checked = CBool(PubSettings.Options.GetOption("SYSTEM_TRAY", False.ToString))

        ' Setting the colours and checkbox above can raise the change events that DataChanged
        ' handles, so btnSave is cleared last to start the form with no unsaved changes.
        btnSave.Enabled = False

    End Sub

    Private Sub SaveFormData()

        ' The keys and ARGB string format match what frmMore_Load reads, so every value survives a
        ' save-and-reload round trip.
        PubSettings.Options.SetOption("ONOMASTIKES_COLOR", cboOnomastikes.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("THRISKEFTIKES_COLOR", cboThriskeftikes.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("ETHNIKES_COLOR", cboEthnikes.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("PAGOSMIES_COLOR", cboPagosmies.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("KINITES_COLOR", cboKinites.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("SIMEIWSEIS_COLOR", cboSimeiwseis.SelectedColor.ToArgb.ToString)
        PubSettings.Options.SetOption("SYSTEM_TRAY", chTray.Checked.ToString)

        ' The selected language and database are stored by their cGeneralObject Id under each
        ' store's Active key.
        PubSettings.Languages.SetOption(csettingsLanguages.iKey.Active, DirectCast(cboLanguage.SelectedItem, cGeneralObject).Id)
        PubSettings.Database.SetOption(cSettingsDatabase.iKey.Active, DirectCast(cboDatabase.SelectedItem, cGeneralObject).Id)
        btnSave.Enabled = False
    End Sub

    ''' <summary>
    ''' One handler covers every settings control, and an enabled btnSave is the only dirty marker
    ''' that frmMore_Closing checks.
    ''' </summary>
    Private Sub DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboKinites.SelectedColorChanged, cboSimeiwseis.SelectedColorChanged, cboPagosmies.SelectedColorChanged, cboEthnikes.SelectedColorChanged, cboThriskeftikes.SelectedColorChanged, cboOnomastikes.SelectedColorChanged, chTray.CheckedChanged, cboLanguage.SelectedIndexChanged, cboDatabase.SelectedIndexChanged
        btnSave.Enabled = True
    End Sub

    Private Sub frmMore_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Dim iAns As MsgBoxResult
        Dim iStyle As MsgBoxStyle
        ' vbDefaultButton2 makes No the default button, so pressing Enter keeps the window open.
        iStyle = vbExclamation Or vbYesNo Or vbDefaultButton2

        If btnSave.Enabled = True Then
            ' No cancels the close so the user can save. Yes lets the window close and drops the
            ' unsaved changes.
            iAns = MsgBox(rm.GetString("MSG_DEN_APOTHIKEFSATE_ALAGES"), iStyle, rm.GetString("MSG_DEN_APOTHIKEFSATE_TITLE"))
            Select Case iAns
                Case vbNo
                    e.Cancel = True
                Case vbYes
                    e.Cancel = False
            End Select
        End If

    End Sub


    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try

            ' Settings are written before the data file is created and the database is reloaded,
            ' and only after that is the calling form repainted and refilled for its active day.
            SaveFormData()

            Call CreateEortologioFile()

            PubEortes.DatabaseFile = pubEortologioFile
            PubEortes.Onomastiki.LoadDatabase()
            CallerFrm.InitColors()
            CallerFrm.PaintMonthDays()
            ' Refilling the combos can fire SelectedIndexChanged and re-enable btnSave through
            ' DataChanged, so it is cleared again at the end.
            LoadLangAndDataCombos(cboLanguage, cboDatabase)
            CallerFrm.FillfrmEortologio(CallerFrm.UltraCalendarInfo1.ActiveDay.Date)
            btnSave.Enabled = False

        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub cboDatabase_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDatabase.SelectedIndexChanged
        ' The selected item can be Nothing, for example while the combo is being refilled, and
        ' without this check the DirectCast/.Details chain would throw.
        If cboDatabase.SelectedItem Is Nothing Then Exit Sub
        txtDataDesc.Text = DirectCast(cboDatabase.SelectedItem, cGeneralObject).Details
    End Sub

    Private Sub txtDataDesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDataDesc.KeyPress
        ' Marking every key press as handled stops typing into the description box, so it only
        ' displays the Details text of the selected database.
        e.Handled = True
    End Sub

End Class
