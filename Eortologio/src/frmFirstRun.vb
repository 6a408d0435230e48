' Shown on first run to pick a language and a data set, both listed in combos filled on load.
' Confirming saves both choices, clears the first-run flag and closes the form; closing any other
' way ends the whole process.
Imports GenLib

Public Class frmFirstRun
    ''' <summary>
    ''' Stays False until btnSelect_Click has saved the choices; the Closed handler reads it.
    ''' </summary>
    Dim Selected As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmFirstRun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadLangAndDataCombos(cboLang, cboData)
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Try
            ' If a combo has no selection, reading .Id throws, the Catch reports it, and the form
            ' stays open.
            Call PubSettings.Languages.SetOption(csettingsLanguages.iKey.Active, DirectCast(cboLang.SelectedItem, cGeneralObject).Id)
            Call PubSettings.Database.SetOption(cSettingsDatabase.iKey.Active, DirectCast(cboData.SelectedItem, cGeneralObject).Id)
            Call PubSettings.Languages.SetOption(csettingsLanguages.iKey.FirstRun, "False")
            ' Set only once the choices are saved, and before Close: the Closed handler quits the
            ' application unless this is True.
            Selected = True
            Me.Close()
        Catch ex As Exception
            Call PubErr.ShowBadError(ex, "")
        End Try

    End Sub

    Private Sub frmFirstRun_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If Selected = False Then Environment.Exit(0)
    End Sub

    Private Sub cboData_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboData.SelectedIndexChanged
        ' Guards against a cleared selection before the cast.
        If cboData.SelectedItem Is Nothing Then Exit Sub
        txtDataDesc.Text = DirectCast(cboData.SelectedItem, cGeneralObject).Details
    End Sub

    Private Sub txtDataDesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDataDesc.KeyPress
        ' Marking every key as handled keeps the description from being typed into.
        e.Handled = True
    End Sub
End Class
