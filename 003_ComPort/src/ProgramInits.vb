' Loads the modem, call-handling and redirect settings for the user whose UserID is 1 into the
' shared Setups structure, along with the list of numbers calls may come from. setupsRead must run
' before Setups holds anything, because the constructor only creates empty XML documents. Both
' files are read from an XMLs folder under the working directory. Any missing node, failed
' conversion or unreadable file stops the read and shows the exception, and fields filled before
' that point keep their new values.
Imports System.Xml
Imports System.Web

Public Class ProgramInits

    'prepare structure
    Public Enum DataParity

        Parity_None = 0
        Pariti_Odd = 1
        Parity_Even = 2
        Parity_Mark = 3

    End Enum

    Public Enum DataStopBit

        StopBit_1 = 1
        StopBit_2 = 2

    End Enum

    Public Enum ModemPorts
        Port_1 = 1
        Port_2 = 2
        Port_3 = 3
        Port_4 = 4
    End Enum

    ''' <summary>
    ''' setupsRead fills only the modem, call and redirect fields and receiveList; UseName, UserID,
    ''' Password, Login and ForwardList are left as they were.
    ''' </summary>
    Public Structure mySetups
        Public UseName As String
        Public UserID As Integer
        Public Password As String
        Public Login As Boolean
     

        Public modemSpeed As Integer
        Public modemDataBits As Integer
        Public modemParity As DataParity
        Public modemDataStopBits As Integer
        Public SIMPIN As String
        Public AutoStart As Boolean
        Public AutoUpdate As Boolean
        Public Hibernate As Boolean
        Public PersonalMode As Boolean
        Public SipToPhoneDisable As Boolean
        Public MyPhoneIsSmartPhone As Boolean
        Public RedirectNumber As String
        Public RingsBeforeRedirect As Integer
        Public PBXMode As Boolean
        Public ForwardList() As ForwardListItem
        Public recieveCallsFromAny As Boolean
        Public receiveList() As String

        Public RedirectonlytoSip As Boolean
        Public redirectSipName As String
        Public NameToDisplay As String
        Public RemotePassword As String

    End Structure

    Public Structure ForwardListItem


        Public Name As String
        Public Phone As String
        Public SpeedDial As Integer
    End Structure

    'initialize variables
    Public receiveListsXml As New XmlDocument()
    Public forwarListsXml As New XmlDocument()
    Public setupsXml As New XmlDocument()

    Public Setups As mySetups

    ''' <summary>
    ''' Captured when the instance is created, so a later change of the working directory does not
    ''' move the files this instance reads.
    ''' </summary>
    Dim MyPath As String = System.Environment.CurrentDirectory

    Public Sub setupsRead()

        Dim i As Integer = 0
        Dim nodeCount As Integer
        Dim xmlNode As XmlNode
        Dim xmlUser As XmlNode


        Try
            ' Both documents are loaded before any field is set, so a missing file leaves Setups
            ' untouched.
            setupsXml.Load(MyPath & "\XMLs\setupsXML.xml")
            receiveListsXml.Load(MyPath & "\XMLs\receiveListsXML.xml")

            ' Each matching Setups element overwrites the same fields, so if several have UserID 1
            ' the last one wins, and if none match the loop body never runs and the earlier values
            ' stay.
            For Each xmlUser In setupsXml.SelectNodes("Root/Setups[UserID='1']")

                ' A missing element makes SelectSingleNode return Nothing and a non-numeric text
                ' makes CInt throw; either one jumps straight to the Catch.
                Setups.modemSpeed = CInt(xmlUser.SelectSingleNode("ModemSpeed").InnerText)
                Setups.modemDataBits = CInt(xmlUser.SelectSingleNode("ModemDataBits").InnerText)
                ' Parity is always set to none here, whatever the XML holds.
                Setups.modemParity = DataParity.Parity_None
                Setups.modemDataStopBits = CInt(xmlUser.SelectSingleNode("ModemDataStopBits").InnerText)
                Setups.SIMPIN = xmlUser.SelectSingleNode("SIMPIN").InnerText
                ' CBool takes "True" or "False" as well as numbers, so "0" gives False and "1"
                ' gives True.
                Setups.AutoStart = CBool(xmlUser.SelectSingleNode("AutoStart").InnerText)
                Setups.AutoUpdate = CBool(xmlUser.SelectSingleNode("AutoUpdate").InnerText)
                Setups.Hibernate = CBool(xmlUser.SelectSingleNode("Hibernate").InnerText)
                Setups.PersonalMode = CBool(xmlUser.SelectSingleNode("PersonalMode").InnerText)
                Setups.RedirectNumber = xmlUser.SelectSingleNode("RedirectNumber").InnerText
                Setups.RingsBeforeRedirect = CInt(xmlUser.SelectSingleNode("RingsBeforeRedirect").InnerText)

                Setups.SipToPhoneDisable = CBool(xmlUser.SelectSingleNode("SipToPhoneDisable").InnerText)

                Setups.MyPhoneIsSmartPhone = CBool(xmlUser.SelectSingleNode("MyPhoneIsSmart").InnerText)
                Setups.PBXMode = CBool(xmlUser.SelectSingleNode("PBXMode").InnerText)
                Setups.recieveCallsFromAny = CBool(xmlUser.SelectSingleNode("ReceiveCallsFromAny").InnerText)

                Setups.RedirectonlytoSip = CBool(xmlUser.SelectSingleNode("RedirectOnlyToSip").InnerText)
                Setups.redirectSipName = xmlUser.SelectSingleNode("RedirectSipName").InnerText

                Setups.NameToDisplay = xmlUser.SelectSingleNode("NameToDisplay").InnerText
                Setups.RemotePassword = xmlUser.SelectSingleNode("RemotePassword").InnerText

            Next

            nodeCount = receiveListsXml.SelectSingleNode("Root").ChildNodes.Count()
            ' ReDim takes the upper bound, so 3 children make indices 0 to 3, and the last slot
            ' stays Nothing after the loop.
            ReDim Setups.receiveList(nodeCount)

            For i = 0 To nodeCount - 1
                ' Each child of Root must contain a ReceiveList element; the first child without
                ' one ends the loop with an error.
                xmlNode = receiveListsXml.SelectSingleNode("Root").ChildNodes.Item(i)
                Setups.receiveList(i) = xmlNode.SelectSingleNode("ReceiveList").InnerText
            Next

        Catch ex As Exception
            ' ToString includes the stack trace, so the dialog shows more than the message alone.
            MessageBox.Show(ex.ToString)
        End Try

    End Sub


End Class
