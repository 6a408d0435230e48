Imports System.Threading
''' <summary>
''' Keeps settings in an XML file shaped as root/element/subelement, storing each value as an
''' attribute of the subelement. The constructor loads the file and remembers its name. WriteSetting
''' creates any missing element or subelement, sets the attribute and saves the whole document back
''' to that file. GetSetting and GetTextBetween read an attribute or the inner text and fall back to
''' the caller's default. Refresh reloads from disk. Each of these methods takes SyncLock Me, and
''' every method except Refresh sets Busy while it works.
''' </summary>
Public Class cINI_XML

    Private Const ROOT = "root"
    Private Const SLASH = "/"
    Private XMLDoc As New System.Xml.XmlDocument
    Private XMLNod As System.Xml.XmlNode
    Private XMLEl As System.Xml.XmlElement
    Private strXMLDocFileName As String
    Public Busy As Boolean 'flag, for thread-safe methods

    Public Sub WriteSetting(ByVal strElement As String, ByVal strSubElement As String, ByVal strSubElementAttribute As String, ByVal strData As String)
        Dim xmlEle As System.Xml.XmlElement 'element
        SyncLock Me
            Interlocked.Exchange(Busy, True) 'just to show that the object is busy
            ' XMLNod is a field used as the working parent: first the root, then the element, so
            ' the subelement is appended under the element.
            XMLNod = XMLDoc.SelectSingleNode(ROOT) 'root 
            'create Element, if does not exist
            If CheckXPathIfExists(ROOT + SLASH + strElement) = False Then
                xmlEle = XMLDoc.CreateElement(strElement) 'create element
                XMLNod.AppendChild(xmlEle)
            End If
            XMLNod = XMLDoc.SelectSingleNode(ROOT + SLASH + strElement)
            'create SubElement, if does not exist
            If CheckXPathIfExists(ROOT + SLASH + strElement + SLASH + strSubElement) = False Then
                xmlEle = XMLDoc.CreateElement(strSubElement)
                XMLNod.AppendChild(xmlEle)
            End If
            'if subelement attribute is not Nothing or "", then write attribute
            If strSubElementAttribute.Trim <> "" Then
                ' Item returns the first child element with that name, so with duplicate
                ' subelements only the first one gets the attribute; SetAttribute overwrites an
                ' existing value.
                XMLNod.Item(strSubElement).SetAttribute(strSubElementAttribute, strData) 'write setting
            End If
            ' The save happens on every write, so the file on disk matches memory after each
            ' successful call.
            XMLDoc.Save(XMLDocFileName)
            Interlocked.Exchange(Busy, False) 'we are not busy now
        End SyncLock
    End Sub
    Public Function GetSetting(ByVal strElement As String, ByVal strSubElement As String, ByVal strSubElementAttribute As String, ByVal strDefaultValue As String) As String
        Dim strData As String
        Try
            SyncLock Me
                Interlocked.Exchange(Busy, True) 'just to show that the object is busy
                ' A missing element, subelement or attribute makes a member access on Nothing
                ' throw, and the Catch turns that into strDefaultValue. An attribute that is
                ' present but empty also gives the default.
                strData = XMLDoc.SelectSingleNode(ROOT + SLASH + strElement + SLASH + strSubElement).Attributes(strSubElementAttribute).Value()
                If strData = "" Then
                    Return strDefaultValue
                Else
                    Return strData
                End If
            End SyncLock
        Catch ex As Exception
            Return strDefaultValue
        Finally
            ' Finally runs both after the Return inside the lock and after the Catch, so Busy is
            ' reset on either path.
            Interlocked.Exchange(Busy, False) 'we are not busy now
        End Try
    End Function
    Public Function GetTextBetween(ByVal strElement As String, ByVal strSubElement As String, ByVal strDefaultValue As String) As String
        Dim strData As String
        Try
            SyncLock Me
                Interlocked.Exchange(Busy, True) 'just to show that the object is busy
                ' InnerText joins the text of all descendant nodes, not only the direct text of
                ' the subelement.
                strData = XMLDoc.SelectSingleNode(ROOT + SLASH + strElement + SLASH + strSubElement).InnerText()
                If strData = "" Then
                    Return strDefaultValue
                Else
                    Return strData
                End If
            End SyncLock
        Catch ex As Exception
            Return strDefaultValue
        Finally
            Interlocked.Exchange(Busy, False) 'we are not busy now
        End Try
    End Function
    Public ReadOnly Property XMLDocFileName() As String
        Get
            Return strXMLDocFileName
        End Get
    End Property
    ''' <summary>
    ''' The argument is evaluated as an XPath expression, so names that contain XPath syntax change
    ''' what is matched or make SelectSingleNode throw, and that exception reaches the caller.
    ''' </summary>
    Private Function CheckXPathIfExists(ByVal strXPath As String) As Boolean
        Try
            If IsNothing(XMLDoc.SelectSingleNode(strXPath)) Then
                Return False
            Else
                Return True
            End If
        Catch e As Exception
            Throw e
        End Try
    End Function
    Public Sub Refresh()
        SyncLock Me
            'clear object and create new instance
            XMLDoc = Nothing
            XMLDoc = New System.Xml.XmlDocument
            ' With no resolver, external resources such as DTDs are not fetched while loading.
            XMLDoc.XmlResolver = Nothing
            ' Uses the name stored by the constructor. All readers go through XMLDoc, so after
            ' this returns they see the file's current content.
            XMLDoc.Load(strXMLDocFileName)
        End SyncLock
    End Sub
    Sub New(ByVal strFileName As String)
        Try
            XMLDoc.XmlResolver = Nothing
            XMLDoc.Load(strFileName)
            ' The name is stored only after Load succeeds. A load failure propagates to the
            ' caller.
            strXMLDocFileName = strFileName
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
