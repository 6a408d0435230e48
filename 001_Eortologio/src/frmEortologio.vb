Imports GenLib.DateFunctions
Imports GenLib.clsSimeiwseis
Imports System.Runtime.Serialization.Formatters.Soap
Imports GenLib.clsSimeiwsi
Imports GenLib.modXml
Imports GenLib.clsProfilEortwn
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
#End Region

End Class
