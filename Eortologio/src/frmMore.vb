' Declares the controls of a Windows Forms dialog: check boxes, colour picker combos, range,
' language and database combo boxes, a progress bar with a percent label, and save, delete and
' transfer buttons. The constructor builds the base form and then calls InitializeComponent to
' create the controls. Dispose releases the components container. CallerFrm holds a reference to a
' frmEortologio form.
#Region " Imports "

Imports System.Drawing.Color

#End Region

Partial Public Class frmMore
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' The base Form is fully constructed before InitializeComponent creates any of the
        ' controls declared below.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Owned components are released only when disposing is True, that is, from an explicit Dispose
    ''' call rather than the finalizer, when managed objects may already be gone; the base call runs
    ''' in both cases.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' Guards against components never having been assigned.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these fields; assigning a new control
    ''' to a field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTransfer As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboUntil As System.Windows.Forms.ComboBox
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents chKinites As System.Windows.Forms.CheckBox
    Friend WithEvents lblUntil As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ColorPickerCombo1 As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents ColorPickerCombo2 As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents chPagosmies As System.Windows.Forms.CheckBox
    Friend WithEvents chEthnikes As System.Windows.Forms.CheckBox
    Friend WithEvents chThriskeftikes As System.Windows.Forms.CheckBox
    Friend WithEvents chOnomastikes As System.Windows.Forms.CheckBox
    Friend WithEvents ColorPickerCombo3 As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents chSimeiwseis As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents cboKinites As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboSimeiwseis As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboPagosmies As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboEthnikes As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboThriskeftikes As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboOnomastikes As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chTray As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDataDesc As System.Windows.Forms.TextBox
    Friend WithEvents cboDatabase As System.Windows.Forms.ComboBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' Public and Nothing until assigned, so code that reads it must be sure a form was set first.
    ''' </summary>
    Public CallerFrm As frmEortologio

End Class
