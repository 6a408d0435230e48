Imports System.Data.Odbc

Partial Public Class frmEortologio
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' These WithEvents fields let handlers attach through Handles clauses. Assigning a new control
    ''' to one detaches those handlers from the old instance and moves them to the new one.
    ''' </summary>
    Friend WithEvents lblProgrammer As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSimSimeiwsi As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lstResults As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Toolbar events reach Handles clauses only through this WithEvents field.
    ''' </summary>
    Friend WithEvents toolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents IconMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents MenuExit As System.Windows.Forms.MenuItem
    Friend WithEvents lnkMore As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' The constructor builds the form in a fixed order: it calls InitializeComponent first and
    ''' InitColors last, so InitColors runs only after InitializeComponent has returned.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        InitColors()
    End Sub

    ''' <summary>
    ''' Releases the components container only on an explicit dispose, when disposing is True; when
    ''' disposing is False, managed objects are left alone. MyBase.Dispose runs in both cases, so
    ''' the base form's own cleanup is never skipped.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Guards against components being Nothing, which it stays if nothing ever assigns it;
        ' AndAlso short-circuits, so the Nothing check is skipped when disposing is False.
        If disposing AndAlso Not components Is Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Holds components that are not child controls so they can be released together; it is the
    ''' only field this class's Dispose touches directly.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The calendar info and look objects are separate components from the month view; in this
    ''' library a view reads its dates and appearance from such shared objects rather than holding
    ''' its own.
    ''' </summary>
    Friend WithEvents UltraCalendarInfo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarLook1 As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents UltraMonthViewMulti1 As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOnoParagwga As System.Windows.Forms.TextBox
    Friend WithEvents txtOnoOnoma As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtThriOnoma As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEthOnoma As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPagOnoma As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel1_Fill_Panel As System.Windows.Forms.Panel
    ''' <summary>
    ''' There are four dock areas, one each for the left, right, top and bottom edges. Each is its
    ''' own field, so each edge where the toolbar manager can dock toolbars is laid out
    ''' independently.
    ''' </summary>
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtKinPasxa As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtKinParagwga As System.Windows.Forms.TextBox
    Friend WithEvents txtKinOnoma As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblSelectedDate As System.Windows.Forms.Label
    Friend WithEvents frmEortologio_Fill_Panel As System.Windows.Forms.Panel
#End Region

End Class
