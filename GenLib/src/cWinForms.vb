' Stores and restores form bounds and window state per form name, in the "Position" section of a
' cINI_XML settings object that must be assigned to oXML first. Loading runs on the caller's
' thread. SaveFormPosition copies the form's values and hands the write to an asynchronously
' invoked delegate, and both sides lock this instance.
Option Strict On

Imports System.Windows.Forms

Public Class cWinForms

    Public oXML As cINI_XML

    Private Delegate Sub SaveFrmPos(ByVal Top As Integer, ByVal Left As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal WindowState As Windows.Forms.FormWindowState, ByVal FrmName As String)

    ''' <summary>
    ''' Buat loading setting
    ''' </summary>
    Public Sub LoadFormPosition(ByVal frm As Windows.Forms.Form)
        SyncLock Me
            ' Stored values are applied only when all four exist; if any is missing, the form
            ' keeps its current bounds. A non-numeric stored value makes CInt throw.
            If oXML.GetSetting(frm.Name, "Position", "Left", "") = "" Or _
            oXML.GetSetting(frm.Name, "Position", "Top", "") = "" Or _
            oXML.GetSetting(frm.Name, "Position", "Width", "") = "" Or _
            oXML.GetSetting(frm.Name, "Position", "Height", "") = "" Then

            Else
                frm.Left = CInt(oXML.GetSetting(frm.Name, "Position", "Left", "10"))
                frm.Top = CInt(oXML.GetSetting(frm.Name, "Position", "Top", "10"))
                frm.Width = CInt(oXML.GetSetting(frm.Name, "Position", "Width", "100"))
                frm.Height = CInt(oXML.GetSetting(frm.Name, "Position", "Height", "100"))

            End If

        End SyncLock

    End Sub

    ''' <summary>
    ''' Only Left and Top are restored; the form keeps its own size.
    ''' </summary>
    Public Sub LoadFormPositionOnly(ByVal frm As Windows.Forms.Form)
        SyncLock Me
            If oXML.GetSetting(frm.Name, "Position", "Left", "") = "" Or _
            oXML.GetSetting(frm.Name, "Position", "Top", "") = "" Then

            Else
                frm.Left = CInt(oXML.GetSetting(frm.Name, "Position", "Left", "10"))
                frm.Top = CInt(oXML.GetSetting(frm.Name, "Position", "Top", "10"))

            End If

        End SyncLock

    End Sub
    Public Sub LoadFormPositionWnd(ByVal frm As Windows.Forms.Form)
        SyncLock Me
            If oXML.GetSetting(frm.Name, "Position", "Left", "") = "" Or _
            oXML.GetSetting(frm.Name, "Position", "Top", "") = "" Or _
            oXML.GetSetting(frm.Name, "Position", "Width", "") = "" Or _
            oXML.GetSetting(frm.Name, "Position", "Height", "") = "" Then

            Else
                frm.Left = CInt(oXML.GetSetting(frm.Name, "Position", "Left", "10"))
                frm.Top = CInt(oXML.GetSetting(frm.Name, "Position", "Top", "10"))
                frm.Width = CInt(oXML.GetSetting(frm.Name, "Position", "Width", "100"))
                frm.Height = CInt(oXML.GetSetting(frm.Name, "Position", "Height", "100"))

                ' A missing WindowState falls back to 0, which is FormWindowState.Normal.
                frm.WindowState = CType(CInt(oXML.GetSetting(frm.Name, "Position", "WindowState", "0")), Windows.Forms.FormWindowState)

            End If

        End SyncLock

    End Sub

    ''' <summary>
    ''' Buat menyimppan setting
    ''' </summary>
    Public Sub SaveFormPosition(ByVal frm As Windows.Forms.Form)
        SyncLock Me
            ' Form properties are read here on the calling thread and passed as plain values, so
            ' the background write never touches the form.
            Dim d As New SaveFrmPos(AddressOf tSaveFormPosition)
            Dim Top As Integer = frm.Top
            Dim Left As Integer = frm.Left
            Dim Width As Integer = frm.Width
            Dim Height As Integer = frm.Height
            Dim WindowState As Windows.Forms.FormWindowState = frm.WindowState
            Dim FrmName As String = frm.Name
            ' BeginInvoke runs tSaveFormPosition on a thread-pool thread and returns at once, with
            ' no callback or state.
            d.BeginInvoke(Top, Left, Width, Height, WindowState, FrmName, Nothing, Nothing)
        End SyncLock

    End Sub

    Private Sub tSaveFormPosition(ByVal Top As Integer, ByVal Left As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal WindowState As Windows.Forms.FormWindowState, ByVal FrmName As String)

        SyncLock Me

            ' Also locking oXML keeps this write from overlapping other code that locks the same
            ' settings object.
            SyncLock oXML

                With oXML
                    ' A Normal form saves both bounds and state. A Maximized form saves only its
                    ' state, so the last normal bounds stay available to restore. A Minimized form
                    ' saves nothing.
                    If WindowState = Windows.Forms.FormWindowState.Normal Then
                        .WriteSetting(FrmName, "Position", "Left", Left.ToString)
                        .WriteSetting(FrmName, "Position", "Top", Top.ToString)
                        .WriteSetting(FrmName, "Position", "Width", Width.ToString)
                        .WriteSetting(FrmName, "Position", "Height", Height.ToString)

                        .WriteSetting(FrmName, "Position", "WindowState", CInt(WindowState).ToString)

                    ElseIf WindowState = Windows.Forms.FormWindowState.Maximized Then
                        .WriteSetting(FrmName, "Position", "WindowState", CInt(WindowState).ToString)

                    End If
                End With

            End SyncLock

        End SyncLock

    End Sub


End Class
