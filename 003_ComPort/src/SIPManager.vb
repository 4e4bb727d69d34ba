' Keeps the SIP contact list in a dictionary keyed by IdAddress and mirrors it in contactsXML.xml.
' The dictionary and XML document are Shared, so every instance sees the same contacts, while each
' instance resolves its own path from the working directory. ReadContactList has to run first: it
' loads the document that the add, remove and edit methods change and save. Each change writes the
' whole document back to disk before touching the dictionary, and a failure usually returns False
' instead of throwing. sipGetContacts and SipUser2IdAddress read only the dictionary.
Imports System.IO
Imports System.Xml
Imports System.Web


Public Class SIPManager

    Dim MyPath As String = System.Environment.CurrentDirectory

    ''' <summary>
    ''' Holds one entry per IdAddress, so the file and the methods below can never put two contacts
    ''' with the same address in it.
    ''' </summary>
    Private Shared sipContactsHash As New Dictionary(Of String, SipUser)
    Public Event sipContactsLoaded()


    ''' <summary>
    ''' AddContactToXml clones this document's last child, so it needs a loaded document with at
    ''' least one contact in it.
    ''' </summary>
    Private Shared xmlContacts As New XmlDocument()

    Public Enum sipOnlineStatus
        osOffline
        osAway
        osIdle
        osOnThePhone
        osBusy
        osAlwaysAvailable
        osAutoDetect
        osUnknown
        osLoggedOut

    End Enum

    Public Structure SipUser
        Public DisplayName As String
        Public FullName As String
        Public IdAddress As String
        Public SpeedDial As String
    End Structure

    Private m_LineNum As Integer
    Private m_CallNum As Integer
    Private m_LineInProgressNum As Integer
    Private m_CallInProgressNum As Integer
    Private m_CallInProgres As Boolean
    Private m_AudioOut As String
    Private m_AudioIn As String

    Public Property AudioOut() As String
        Get
            Return m_AudioOut
        End Get
        Set(ByVal value As String)
            m_AudioOut = value
        End Set
    End Property

    Public Property AudioIN() As String
        Get
            Return m_AudioIn
        End Get
        Set(ByVal value As String)
            m_AudioIn = value
        End Set
    End Property

    Public Shared ReadOnly Property sipGetContacts() As SipUser()
        Get
            ' With no contacts the bound is -1, which makes a zero-length array and not an error.
            Dim contacts(sipContactsHash.Count - 1) As SipUser
            sipContactsHash.Values.CopyTo(contacts, 0)
            Return contacts
        End Get
    End Property

    Public Sub ReadContactList()

        Dim contactCount As Integer
        Dim xmlNode As XmlNode

        'Read the contact list from xml file
        Try
            ' A failed load only shows a message, and the Root check below then decides whether
            ' anything more happens.
            xmlContacts.Load(MyPath & "\XMLs\contactsXML.xml")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        'XML not loaded
        If xmlContacts.SelectSingleNode("Root") Is Nothing Then
            Return
        End If

        ' Every child node of Root is treated as a contact, so each must contain DisplayName,
        ' FullName, IdAddress and SpeedDial elements.
        contactCount = xmlContacts.SelectSingleNode("Root").ChildNodes.Count()

        If contactCount = 0 Then
            Return
        End If

        'fill the contact lists
        Dim i As Integer
        For i = 0 To contactCount - 1

            xmlNode = xmlContacts.SelectSingleNode("Root").ChildNodes.Item(i)

            ' Contacts with an empty IdAddress are skipped because that address is the dictionary
            ' key.
            If xmlNode.SelectSingleNode("IdAddress").InnerText = "" Then
                Continue For
            End If

            Dim SipUser As New SipUser
            SipUser.DisplayName = xmlNode.SelectSingleNode("DisplayName").InnerText
            SipUser.FullName = xmlNode.SelectSingleNode("FullName").InnerText
            SipUser.IdAddress = xmlNode.SelectSingleNode("IdAddress").InnerText
            SipUser.SpeedDial = xmlNode.SelectSingleNode("SpeedDial").InnerText

            ' The first contact with a given address is kept and later duplicates are dropped; the
            ' dictionary is never cleared here, so reading again only adds entries.
            If Not sipContactsHash.ContainsKey(SipUser.IdAddress) Then
                sipContactsHash.Add(SipUser.IdAddress, SipUser)
            End If

        Next
        ' Only raised after the loop, so the early returns for a missing Root or an empty list
        ' raise no event.
        RaiseEvent sipContactsLoaded()
    End Sub

    Public Function AddContactToXml(ByVal sipUser As SipUser) As Boolean

        If Not sipContactsHash.ContainsKey(sipUser.IdAddress) Then
            ' The new node is a deep copy of the last contact, so it keeps that contact's element
            ' layout and any extra child elements keep the copied values.
            Try
                'add contacts to Xml file
                'make a copy of the last node (contacts)
                Dim newElem As XmlNode = (xmlContacts.DocumentElement.LastChild.CloneNode(True))

                'change the elements of our new node
                newElem.ChildNodes(0).InnerText = sipUser.DisplayName
                ' Children are set by position, so the template's elements must be in the order
                ' DisplayName, FullName, IdAddress, SpeedDial.
                newElem.ChildNodes(1).InnerText = sipUser.FullName
                newElem.ChildNodes(2).InnerText = sipUser.IdAddress
                newElem.ChildNodes(3).InnerText = sipUser.SpeedDial

                'append the new node to the Root node
                'and save it
                xmlContacts.DocumentElement.AppendChild(newElem)
                xmlContacts.Save(MyPath & "\XMLs\contactsXML.xml")
            Catch ex As Exception
                Return False
            End Try
            ' The dictionary changes only after the save succeeds, so a failed write leaves memory
            ' and file unchanged.
            sipContactsHash.Add(sipUser.IdAddress, sipUser)
        Else
            'ouch, something went wrong. the contact we are trying to add allredy exists.
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns True even when no Contact under Root matches, and removing a missing key from the
    ''' dictionary does nothing.
    ''' </summary>
    Public Function RemoveConactFromXml(ByVal idAddress As String) As Boolean

        'remove the contact from the xml file database. 
        Try
            For Each xmlContact As XmlNode In xmlContacts.SelectNodes("Root/Contact")
                If xmlContact.SelectSingleNode("IdAddress").InnerText.Equals(idAddress) Then
                    xmlContacts.DocumentElement.RemoveChild(xmlContact)
                End If
            Next
            xmlContacts.Save(MyPath & "\XMLs\contactsXML.xml")
        Catch ex As Exception
            ' On any failure the dictionary is left unchanged.
            MessageBox.Show(Languages.lngErrors.NoDatabase, Languages.lngErrors.ErrorTitle, _
                           MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        'and remove from the hash table
        sipContactsHash.Remove(idAddress)
        Return True

    End Function

    Public Function EditContactFromXml(ByVal sUser As SipUser, ByVal editedIdAddress As String) As Boolean

        'After the contact is edited in the form we need to update it on the xml file
        'and the hash table, for this we search a node on the xml file based on the id address
        'then we just update a couple of values of it.
        Try
            For Each xmlContact As XmlNode In xmlContacts.SelectNodes("Root/Contact")
                ' Every Contact whose address matches is overwritten, so duplicates in the file
                ' all get the same new values.
                If xmlContact.SelectSingleNode("IdAddress").InnerText.Equals(editedIdAddress) Then
                    xmlContact.SelectSingleNode("FullName").InnerText = sUser.FullName
                    xmlContact.SelectSingleNode("DisplayName").InnerText = sUser.DisplayName
                    xmlContact.SelectSingleNode("IdAddress").InnerText = sUser.IdAddress
                    xmlContact.SelectSingleNode("SpeedDial").InnerText = sUser.SpeedDial
                End If
            Next
            xmlContacts.Save(MyPath & "\XMLs\contactsXML.xml")
        Catch ex As Exception
            Return False
        End Try

        sipContactsHash.Remove(editedIdAddress)
        ' This runs outside the Try, so if the new IdAddress already belongs to another contact,
        ' Add throws after the file has already been saved.
        sipContactsHash.Add(sUser.IdAddress, sUser)
        Return True

    End Function

    ''' <summary>
    ''' On a miss TryGetValue sets sUser to an empty SipUser with all fields Nothing and returns
    ''' False.
    ''' </summary>
    Public Function SipUser2IdAddress(ByRef sUser As SipUser, ByVal sIdAddress As String) As Boolean

        Return sipContactsHash.TryGetValue(sIdAddress, sUser)

    End Function

End Class
