' Reads an encrypted settings file of licence values and checks supplied machine data against
' them. OpenProgmanPak must run first, because it opens the file through cINI_XML and sets the
' Hash and HH keys that every getter passes to DecryptString with a one-letter setting.
' LoadProgmanData then calls the getters and caches their results in the public fields, which
' chRegMB and chRegWM compare against. Both checks return exactly 10 on a match and a random 11 to
' 999 otherwise.
Option Strict On
Option Explicit On 

Imports System.Management
Imports System.IO
Imports System.Security.Principal


Public Class cProgman
    Public Enarksi As DateTime
    Public Liksi As DateTime
    Public isRegistered_ As Boolean
    Public PCID As String
    Public isLocked_ As Boolean
    Public IDType As String
    Public DBID As String
    Public Hash As String
    Public DateDiff As String
    Public key52_1 As String
    Public key52_2 As String
    Public key65_1 As String

    Public WDiskSize As String
    Public WProperty As String
    Public WPropertyData As String
    Public Owner As String
    Public ProductID As String

    Public objXML As cINI_XML

    Dim Crypt As New cCryptography
    Dim HH As String

    Dim reg As New cReg


    ''' <summary>
    ''' Setting "g" is kept unchanged as Hash, and its hash becomes HH, so every getter fails until
    ''' this has run.
    ''' </summary>
    Public Sub OpenProgmanPak(ByVal Path As String)
        objXML = New cINI_XML(Path)
        Hash = objXML.GetSetting("g", "g", "g", "")
        HH = Crypt.HashText(Hash)
    End Sub

    Public Sub LoadProgmanData()
        Me.isRegistered_ = isRegistered()
        ' Enarksi is decrypted only for an unregistered copy; a registered one gets Nothing, the
        ' default DateTime.
        If isRegistered_ = False Then
            Me.Enarksi = Me.getEnarksi
        Else
            Me.Enarksi = Nothing
        End If

        Me.Liksi = getLiksi()
        Me.PCID = getPCID()
        Me.isLocked_ = isLocked()
        Me.IDType = getIDType()
        Me.DBID = getDBID()
        Me.Hash = getHash()
        Me.DateDiff = getDateDiff()
        Me.key52_1 = get52_1()
        Me.key52_2 = get52_2()
        Me.key65_1 = get65_1()
        Me.WDiskSize = getDiskSize()
        Me.WProperty = getProperty()
        Me.WPropertyData = getPropertyData()
        Me.Owner = getOwner()
        Me.ProductID = getProductID()
    End Sub

    ''' <summary>
    ''' The decrypted text is an OLE Automation date number; non-numeric text yields the default
    ''' DateTime instead of an exception.
    ''' </summary>
    Public Function getEnarksi() As DateTime
        Dim Hsl As String = Crypt.DecryptString(objXML.GetSetting("a", "a", "a", ""), HH, Hash)
        If Not IsNumeric(Hsl) Then Return Nothing
        Return Date.FromOADate(CDbl(Hsl))
    End Function

    ''' <summary>
    ''' There is no IsNumeric guard here, so decrypted text that is not a number makes CDbl throw.
    ''' </summary>
    Public Function getLiksi() As DateTime
        Return Date.FromOADate(CDbl(Crypt.DecryptString(objXML.GetSetting("b", "b", "b", ""), HH, Hash)))
    End Function

    ''' <summary>
    ''' A copy counts as registered only when the decrypted PCID is exactly "-1".
    ''' </summary>
    Public Function isRegistered() As Boolean
        Dim par As Boolean = False
        If Me.getPCID = "-1" Then
            par = True
        End If
        Return par
    End Function

    Public Function getPCID() As String
        Return Crypt.DecryptString(objXML.GetSetting("c", "c", "c", ""), HH, Hash)
    End Function

    Public Function isLocked() As Boolean
        Dim rslt As Boolean = False
        If Crypt.DecryptString(objXML.GetSetting("d", "d", "d", ""), HH, Hash) = Boolean.TrueString Then
            rslt = True
        End If
        Return rslt
    End Function

    Public Function getIDType() As String
        Return Crypt.DecryptString(objXML.GetSetting("e", "e", "e", ""), HH, Hash)
    End Function

    Public Function getDBID() As String
        Return Crypt.DecryptString(objXML.GetSetting("f", "f", "f", ""), HH, Hash)
    End Function

    Public Function getHash() As String
        Return Me.Hash
    End Function

    Public Function getDateDiff() As String
        Return Crypt.DecryptString(objXML.GetSetting("h", "h", "h", ""), HH, Hash)
    End Function

    Public Function get52_1() As String
        Return Crypt.DecryptString(objXML.GetSetting("i", "i", "i", ""), HH, Hash)
    End Function

    Public Function get52_2() As String
        Return Crypt.DecryptString(objXML.GetSetting("j", "j", "j", ""), HH, Hash)
    End Function

    Public Function get65_1() As String
        Return Crypt.DecryptString(objXML.GetSetting("k", "k", "k", ""), HH, Hash)
    End Function

    Public Function getDiskSize() As String
        Return Crypt.DecryptString(objXML.GetSetting("l", "l", "l", ""), HH, Hash)
    End Function

    Public Function getProperty() As String
        Return Crypt.DecryptString(objXML.GetSetting("m", "m", "m", ""), HH, Hash)
    End Function

    Public Function getPropertyData() As String
        Return Crypt.DecryptString(objXML.GetSetting("n", "n", "n", ""), HH, Hash)
    End Function

    Public Function getOwner() As String
        Return Crypt.DecryptString(objXML.GetSetting("o", "o", "o", ""), HH, Hash)
    End Function

    Public Function getProductID() As String
        Return Crypt.DecryptString(objXML.GetSetting("p", "p", "p", ""), HH, Hash)
    End Function



    ''' <summary>
    ''' The key fields are filled by LoadProgmanData, so it must run first, and all three keys must
    ''' match exactly to get 10.
    ''' </summary>
    Public Function chRegMB(ByVal b52_1 As String, ByVal b52_2 As String, ByVal b65_1 As String) As Integer

        If b52_1 = key52_1 And b52_2 = key52_2 And b65_1 = key65_1 Then

            Return 10
        Else

            ' The upper bound of Next is exclusive, so the result is 11 to 999 and never equals
            ' the success value 10.
            Dim r As New System.Random()
            Return r.Next(11, 1000)

        End If
    End Function

    Public Function chRegWM(ByVal sDiskSize As String, ByVal WPropData As String) As Integer
        Dim dSizeWM As Long, dSizeReg As Long, Marjin As Int32 = 10485769, cbDiskSize As Boolean, cbProperty As Boolean
        Dim regg As New cReg

        dSizeWM = CLng(WDiskSize)
        '10 Megabyte margin

        dSizeReg = CLng(sDiskSize)

        ' Sizes within Marjin bytes either side are accepted; with WDiskSize 500000000 the range
        ' is 489514231 to 510485769.
        If dSizeReg >= (dSizeWM - Marjin) And dSizeReg <= (dSizeWM + Marjin) Then
            cbDiskSize = True
        End If

        ' The test is a case-insensitive substring match after trimming. The non-empty check
        ' matters because IndexOf of an empty string returns 0, which would match any input.
        If WPropData.Trim.ToLower.IndexOf(WPropertyData.Trim.ToLower) > -1 And WPropertyData <> "" Then
            cbProperty = True
        End If

        If cbDiskSize = True And cbProperty = True Then
            Return 10
        Else
            Dim r As New System.Random()
            Return r.Next(11, 1000)
        End If


    End Function



End Class
