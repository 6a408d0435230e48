''' <summary>
''' Holds the program's shared objects (settings and data controllers, file handles, error handler,
''' display colours) and helpers that read the settings controller. SetAppLanguage sets the current
''' thread's culture from the Languages settings. GetEortologioFilename and CreateEortologioFile
''' resolve the active data file under PubAppPath. LoadLangAndDataCombos fills two combo boxes from
''' the same settings lists. PubSettings must be assigned before any helper except
''' CreateSettingsFile is called, and PubAppPath before either Create function.
''' </summary>
Public Module modPub
    '    Application-wide public objects

    Public rm As New Resources.ResourceManager("Eortologio.Messages", GetType(modPub).Assembly)

    Public PubEortes As cEortesControler
    Public PubSettings As cSettingsControler

    Public pubEortologioFile As System.IO.FileInfo
    Public pubSettingsFile As System.IO.FileInfo
    '    The startup path for the application
    Public PubAppPath As String
    '    Public error handler object, this is in a module because it is used from various forms and controls
    Public PubErr As GenLib.cErrorHandling

    Public ONOM_COLOR As Color
    Public THRI_COLOR As Color
    Public ETHN_COLOR As Color
    Public PAGO_COLOR As Color
    Public KINI_COLOR As Color
    Public SIMEI_COLOR As Color

    Public Sub SetAppLanguage()

        Dim language As System.Globalization.CultureInfo
        Dim iActive As Int32
        Dim sAvail() As String

        ' An Active value of -1 (also the default) means no stored choice, so the system culture
        ' decides: any name starting with "el" gives Greek, anything else US English.
        If CType(PubSettings.Languages.GetOption(cSettingsLanguages.iKey.Active, "-1"), Int32) = -1 Then
            '        If a user language is not specified the default will be used
            If System.Globalization.CultureInfo.CurrentCulture.Name.StartsWith("el") Then
                language = New Globalization.CultureInfo("el-GR")
            Else
                language = New Globalization.CultureInfo("en-US")
            End If
        Else
            '        User selected langauge
            sAvail = PubSettings.Languages.GetOption(cSettingsLanguages.iKey.Available, "el").Split(","c)
            ' Active is a zero-based index into the comma-separated Available list, e.g. Available
            ' "el,en" with Active "1" picks "en"; every code other than "el" maps to en-US.
            iActive = CType(PubSettings.Languages.GetOption(cSettingsLanguages.iKey.Active, "0"), Int32)
            If sAvail(iActive) = "el" Then
                language = New Globalization.CultureInfo("el-GR")
            Else
                language = New Globalization.CultureInfo("en-US")
            End If
        End If

        ' Setting both cultures affects resource lookups through rm as well as date and number
        ' formatting, and only on the calling thread.
        System.Threading.Thread.CurrentThread.CurrentUICulture = language
        System.Threading.Thread.CurrentThread.CurrentCulture = language

    End Sub

    Public Function GetEortologioFilename() As String
        Dim sFile As String

        With PubSettings.Database
            ' Filename holds a comma-separated list and Active indexes it, e.g. "a.xml,b.xml" with
            ' Active "1" gives "b.xml".
            sFile = .GetOption(cSettingsDatabase.iKey.Filename, "").Split(","c)(CType(.GetOption(cSettingsDatabase.iKey.Active, "0"), Int32))
        End With

        Return sFile
    End Function

    Public Function CreateEortologioFile() As System.IO.FileInfo
        ' Joins the application path and the chosen name with a backslash and keeps the result in
        ' the shared field.
        pubEortologioFile = New System.IO.FileInfo(PubAppPath & "\" & GetEortologioFilename())

    End Function

    Public Function CreateSettingsFile() As System.IO.FileInfo
        pubSettingsFile = New System.IO.FileInfo(PubAppPath & "\Settings.xml")

    End Function

    Public Sub LoadLangAndDataCombos(ByVal cboLang As ComboBox, ByVal cboData As ComboBox)
        Dim intActive As Int32
        Dim intDataActive As Int32
        Dim oItemData As GenLib.cGeneralObject
        Dim sLang(), sData(), sDataName() As String
        Dim sAvail() As String
        Dim sLangDesc() As String
        Dim sDataDesc() As String
        Dim iLang As Int32
        Dim iData As Int32

        cboLang.Items.Clear()
        '        Load in the languages list
        sAvail = PubSettings.Languages.GetOption(cSettingsLanguages.iKey.Available, "").Split(","c)
        ' Descriptions are "~"-separated groups, one per display language, each holding
        ' "#"-separated names in the same order as Available.
        sLangDesc = PubSettings.Languages.GetOption(cSettingsLanguages.iKey.Descripton, "").Split("~"c)
        intActive = CType(PubSettings.Languages.GetOption(cSettingsLanguages.iKey.Active, "-1"), Int32)
        ' -1 (no language chosen) stands for the language that SetAppLanguage applied.
        If intActive = -1 Then intActive = Array.IndexOf(sAvail, System.Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName)
        ' The active language's group supplies the labels, so entries are named in the language
        ' the user is working in.
        sLang = sLangDesc(intActive).Split("#"c)
        For Each s As String In sAvail
            ' The key is the item's position as text, which matches the index form stored in
            ' Active.
            oItemData = New GenLib.cGeneralObject(iLang.ToString(), sLang(iLang))
            cboLang.Items.Add(oItemData)
            '            If this is the active language then make it the selected item
            If intActive = iLang Then cboLang.SelectedItem = oItemData
            iLang += 1
        Next

        cboData.Items.Clear()
        '        Load in the dbs list
        sData = PubSettings.Database.GetOption(cSettingsDatabase.iKey.Filename, "").Split(","c)
        sDataDesc = PubSettings.Database.GetOption(cSettingsDatabase.iKey.Descripton, "").Split("~"c)
        intDataActive = CType(PubSettings.Database.GetOption(cSettingsDatabase.iKey.Active, ""), Int32)
        ' The database names are also chosen by the language index, so each group in the database
        ' Descripton setting lines up with the language order.
        sDataName = sDataDesc(intActive).Split("#"c)
        For Each s As String In sData
            oItemData = New GenLib.cGeneralObject(iData.ToString(), sData(iData), sDataName(iData))
            cboData.Items.Add(oItemData)
            ' Preselects the entry whose position equals the stored database index.
            If intDataActive = iData Then cboData.SelectedItem = oItemData
            iData += 1
        Next
    End Sub


End Module
