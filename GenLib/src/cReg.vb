' Builds hardware identification strings from WMI. WMI_QUERY collects one property from every
' instance of a class, and MergeArrayToString joins the values into one space-separated string.
' GetID combines baseboard, processor and operating-system install date values according to one of
' the three ID constants.
Option Strict On
Option Explicit On 

Imports System
Imports System.Management
Imports Microsoft.Win32


Public Class cReg
    Public Const ID_Moth_Cpu As Integer = 0
    Public Const ID_Moth_OSDate As Integer = 1
    Public Const ID_Cpu_OSDate As Integer = 2


    ''' <summary>
    ''' The query is "Select * from" the class, and the property is read from each object's
    ''' SystemProperties. The array grows by one entry per object and stays Nothing when no object
    ''' is returned.
    ''' </summary>
    Public Function WMI_QUERY(ByVal WMI_Class As String, ByVal WMI_Property As String) As String()
        Dim Item() As String, i As Integer
        Dim oc As ManagementObjectCollection
        Dim q As New ObjectQuery("Select * from " & WMI_Class)
        Dim oms As New ManagementObjectSearcher(q)
        oc = oms.Get
        Dim ol As ManagementObject
        For Each ol In oc
            ReDim Preserve Item(i)
            Item(i) = CStr(ol.SystemProperties.Item(WMI_Property).Value)
            i += 1
        Next
        Return Item
    End Function

    Public Function getManagmntObjColl(ByVal WMI_Class As String) As Management.ManagementObjectCollection
        Dim q As New ObjectQuery("Select * from " & WMI_Class)
        Dim oms As New ManagementObjectSearcher(q)
        Return oms.Get
    End Function

    ''' <summary>
    ''' Each element is trimmed and followed by a space. For example, {"A ", Nothing} gives "A"
    ''' &amp; " " &amp; "" &amp; " ", so the result ends in a space. Nothing elements are replaced
    ''' by "" in the caller's array.
    ''' </summary>
    Public Function MergeArrayToString(ByVal strArray() As String) As String
        Dim upBnd As Integer = strArray.GetUpperBound(0)
        Dim s As String
        For element As Integer = 0 To upBnd
            If strArray(element) Is Nothing Then
                strArray(element) = ""
            End If
            s += strArray(element).Trim & " "
        Next
        Return s

    End Function

    Public Function GetID(ByVal IDType As Integer) As String
        Dim Moth_SN As String = MergeArrayToString(WMI_QUERY("Win32_BaseBoard", "SerialNumber"))
        Dim Moth_P As String = MergeArrayToString(WMI_QUERY("Win32_BaseBoard", "Product"))
        Dim OSDate As String
        Dim Cpu_SN As String = MergeArrayToString(WMI_QUERY("Win32_Processor", "ProcessorId"))

        Dim Cpu_Name As String = MergeArrayToString(WMI_QUERY("Win32_Processor", "Name"))
        ' The install date is queried only for the two OSDate types; for ID_Moth_Cpu, OSDate stays
        ' Nothing.
        If IDType = ID_Cpu_OSDate Or IDType = ID_Moth_OSDate Then
            OSDate = CStr(WMIDateStringToDate(WMI_QUERY("Win32_OperatingSystem", "InstallDate")(0)))
        End If
        ' Returns "" when the needed serial or date is blank after trimming. An IDType outside the
        ' three constants matches no case and returns Nothing.
        Select Case IDType
            Case ID_Moth_Cpu
                If Not Moth_SN.Trim = "" And Not Cpu_SN.Trim = "" Then
                    Return Moth_SN & " " & Moth_P & "  , " & Cpu_SN & " " & Cpu_Name
                Else
                    Return ""
                End If
            Case ID_Cpu_OSDate
                If Not Cpu_SN.Trim = "" And Not OSDate.Trim = "" Then
                    Return OSDate & " , " & Cpu_SN & " " & Cpu_Name
                Else
                    Return ""
                End If
            Case ID_Moth_OSDate
                If Not Moth_SN.Trim = "" And Not OSDate.Trim = "" Then
                    Return OSDate & " , " & Moth_SN & " " & Moth_P
                Else
                    Return ""
                End If
        End Select



    End Function

    Public Function GetMothOSDate() As String

        Dim Moth_SN As String = MergeArrayToString(WMI_QUERY("Win32_BaseBoard", "SerialNumber"))
        Dim Moth_P As String = MergeArrayToString(WMI_QUERY("Win32_BaseBoard", "Product"))

        Dim Cpu_SN As String = MergeArrayToString(WMI_QUERY("Win32_Processor", "ProcessorId"))
        Dim Cpu_Name As String = MergeArrayToString(WMI_QUERY("Win32_Processor", "Name"))
        ' This builds the same string as ID_Moth_Cpu without trimming, and returns Nothing rather
        ' than "" on failure.
        If Not Moth_SN = "" And Not Cpu_SN = "" Then
            Return Moth_SN & " " & Moth_P & "  , " & Cpu_SN & " " & Cpu_Name
        Else

        End If
    End Function

    ''' <summary>
    ''' The first 14 characters are read as yyyy, MM, dd, HH, mm and ss and rebuilt as "yyyy/MM/dd
    ''' HH:mm:ss" for CDate. The fractional seconds and offset that follow are ignored.
    ''' </summary>
    Public Function WMIDateStringToDate(ByVal dtmDate As String) As Object
        WMIDateStringToDate = CDate(Left(dtmDate, 4) _
       & "/" & Mid(dtmDate, 5, 2) & "/" _
       & Mid(dtmDate, 7, 2) & " " _
       & Mid(dtmDate, 9, 2) & ":" _
       & Mid(dtmDate, 11, 2) & ":" _
       & Mid(dtmDate, 13, 2))

    End Function

End Class
