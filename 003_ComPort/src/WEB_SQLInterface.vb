Imports System.Windows.Forms

''' <summary>
''' Drives a hidden WebBrowser as an HTTP client: initialize creates it, URL sets the page, SendSQL
''' posts the request, and the Navigated handler parses the returned HTML and raises Ready. For this
''' reason initialize must run before SendSQL.
''' </summary>
Public Class WEB_SQLInterface

#Region "DECLARATIONS"
    Private WithEvents WB As WebBrowser
    Private MyURL As String
#End Region

#Region "EVENTS"
    Public Event Ready(ByVal Answer As Array, ByVal ERRORS As String)
#End Region

#Region "FUNCTIONS/METHODES"
    Public Sub initialize()
        WB = New WebBrowser
    End Sub

    Public Property URL() As String
        Get
            Return MyURL
        End Get
        Set(ByVal value As String)
            ' A base of "srv" reads back as "srv/SQL.php?", and writing that value back appends
            ' the suffix a second time.
            MyURL = value & "/SQL.php?"
        End Set
    End Property

    ''' <summary>
    ''' Returns as soon as navigation starts, and the answer comes later through Ready.
    ''' </summary>
    Public Sub SendSQL(ByVal UserName As String, ByVal UserPass As String, ByVal PARAM As String, ByVal SQL As String)
        ' The values go in the body of a form POST, so the password stays out of the URL.
        WB.Navigate(MyURL, "", System.Text.Encoding.ASCII.GetBytes("UserName=" & EncodeQueryValue(UserName) & "&UserPass=" & EncodeQueryValue(UserPass) & "&PARAM=" & EncodeQueryValue(PARAM) & "&SQL=" & EncodeQueryValue(SQL)), "Content-Type: application/x-www-form-urlencoded" & vbCrLf)
    End Sub

    ''' <summary>
    ''' Nothing becomes an empty field. A value such as "a b&amp;c" is sent as "a%20b%26c", so a
    ''' value cannot split the form fields.
    ''' </summary>
    Private Shared Function EncodeQueryValue(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Return System.Uri.EscapeDataString(value)
    End Function

    Private Sub Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WB.Navigated
        Dim Server_Error As String
        Dim Parse_Error As String = ""
        Dim Storage(1, 1) As String                                 'Използва се за получаване на резултата от MYSQL

        Dim SQL_BodyFill As HtmlElement                             'Използват се за анализ на резултат от MySQL заявка
        Dim SQL_SET As HtmlElement
        Dim SQL_DESC As HtmlElement
        Dim SQL_ROW As HtmlElement
        Dim SQL_ROWS As Integer
        Dim SQL_COLS As Integer
        Dim SQL_res_I, SQL_res_J As Integer

        '-------------------- ПОЛУЧЕН РЕЗУЛТАТ --------------------
        Try
            ' The table's first child is taken as the container of the rows. A page without
            ' "tblSQL" throws here and ends in the Catch.
            SQL_BodyFill = WB.Document.GetElementById("tblSQL").FirstChild
            If Not SQL_BodyFill Is Nothing Then
                SQL_ROWS = SQL_BodyFill.Children.Count
                If SQL_ROWS > 0 Then
                    ' The column count comes from the first row only, and extra cells in later
                    ' rows are ignored.
                    SQL_COLS = SQL_BodyFill.FirstChild.Children.Count
                    ' For 3 rows of 4 cells this gives Storage(0..2, 0..3), filled row by row with
                    ' each cell's text.
                    ReDim Storage(0 To SQL_ROWS - 1, 0 To SQL_COLS - 1)
                    For SQL_res_I = 0 To SQL_ROWS - 1
                        SQL_SET = SQL_BodyFill.Children.Item(SQL_res_I)
                        For SQL_res_J = 0 To SQL_COLS - 1
                            SQL_DESC = SQL_SET.Children.Item(SQL_res_J)
                            Storage(SQL_res_I, SQL_res_J) = SQL_DESC.InnerText
                        Next
                    Next
                Else
                    ' With no rows, the 2 by 2 default is returned with its first cell set to "".
                    Storage(0, 0) = ""
                End If
            End If
        Catch ex As Exception
            Storage(0, 0) = ""
            Parse_Error = ex.Message
        End Try


        '-------------------- ГРЕШКИ --------------------
        Try
            ' When "tblERROR" is absent, the Catch leaves Server_Error unset, and an unset value
            ' concatenates as empty.
            SQL_ROW = WB.Document.GetElementById("tblERROR").FirstChild
            If Not SQL_ROW Is Nothing Then
                Server_Error = SQL_ROW.InnerText
            Else
                Server_Error = ""
            End If
        Catch
            Storage(0, 0) = ""
        End Try

        'Вдигане на събитието за приключване на заявката
        RaiseEvent Ready(Storage, Parse_Error & Server_Error)
    End Sub

#End Region

End Class
