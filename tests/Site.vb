Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the started site as a browser does (./run.sh test sets SITE_URL, DB_CONNECTION and LOG_FILE).
Public Module Site
    ''' <summary>
    ''' Built from SITE_URL; PostBack always posts here, whatever page the HTML came from.
    ''' </summary>
    Public ReadOnly ListUrl As String = Environment.GetEnvironmentVariable("SITE_URL") & "/PharmacyStore/ManufAndSupplierWiseQuotationList.aspx"
    ''' <summary>
    ''' The file the site logs to, which the logging test reads.
    ''' </summary>
    Public ReadOnly LogFile As String = Environment.GetEnvironmentVariable("LOG_FILE")

    ''' <summary>
    ''' Each client has its own cookie container and so its own session; HttpClient follows
    ''' redirects by default.
    ''' </summary>
    Public Function NewBrowser() As HttpClient
        Return New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    End Function

    ' Opens the list, signs in through the stand-in where it sends the browser, and returns the list's HTML.
    Public Function SignIn(browser As HttpClient, hoCode As String, storeCounter As String) As String
        ' A signed-out browser follows the redirect to the sign-in page, so RequestUri is that
        ' page with its ReturnUrl.
        Dim signInPage As HttpResponseMessage = browser.GetAsync(ListUrl).Result
        Dim form As New Dictionary(Of String, String) From {{"HoCode", hoCode}, {"UserCode", "U1"}, {"UserName", "Tester"}, {"StoreCounter", storeCounter}}
        ' Posting the four fields there fills the session and redirects back to the list, whose
        ' HTML is returned; the user code and name are fixed.
        Return browser.PostAsync(signInPage.RequestMessage.RequestUri, New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
    End Function

    ' The fields that the page's form posts as rendered, by name.
    Public Function Fields(html As String) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        ' Buttons and unchecked radios are skipped, so a radio group keeps only its checked value,
        ' and a later input of the same name overwrites an earlier one.
        For Each tag As Match In Regex.Matches(html, "<input [^>]*>")
            Dim type As String = Attribute(tag.Value, "type")
            If type = "button" OrElse (type = "radio" AndAlso Not tag.Value.Contains("checked")) Then Continue For
            ' HTML-decoded, so the posted value is the text itself and not its entity form.
            form(Attribute(tag.Value, "name")) = WebUtility.HtmlDecode(Attribute(tag.Value, "value"))
        Next
        Return form
    End Function

    Public Function Field(html As String, name As String) As String
        ' Control names inside the master page carry container prefixes joined by $, so the match
        ' is by ending; Single throws unless exactly one name ends so.
        Return Fields(html).Single(Function(f) f.Key.EndsWith("$" & name)).Value
    End Function

    ' Posts the page's form back with the fields changed as given (by the end of their names), as a click on the target does.
    Public Function PostBack(browser As HttpClient, html As String, target As String, ParamArray changes As String()) As String
        Dim form As Dictionary(Of String, String) = Fields(html)
        ' changes holds name and value pairs; each name must end exactly one posted field name, or
        ' Single throws.
        For i As Integer = 0 To changes.Length - 1 Step 2
            form(form.Keys.Single(Function(k) k.EndsWith("$" & changes(i)))) = changes(i + 1)
        Next
        ' __EVENTTARGET gets the full name of the rendered element ending in $target; with no
        ' match it is empty.
        form("__EVENTTARGET") = Regex.Match(html, "name=""([^""]*\$" & target & ")""").Groups(1).Value
        Return browser.PostAsync(ListUrl, New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
    End Function

    Private Function Attribute(tag As String, name As String) As String
        ' Needs a space before the name and double quotes around the value; a missing attribute
        ' gives an empty string.
        Return Regex.Match(tag, " " & name & "=""([^""]*)""").Groups(1).Value
    End Function

    ' The list's rows, each as the HTML of its cells.
    Public Function Rows(html As String) As List(Of String())
        ' Greedy across lines, so it spans from the first tbody to the last; without one, body is
        ' empty and so is the list.
        Dim body As String = Regex.Match(html, "<tbody>(.*)</tbody>", RegexOptions.Singleline).Groups(1).Value
        ' Each cell keeps its whole td tag with its attributes, so callers can check styles and
        ' titles as well as text.
        Return Regex.Matches(body, "<tr>(.*?)</tr>", RegexOptions.Singleline).
            Select(Function(row) Regex.Matches(row.Value, "<td([^>]*)>(.*?)</td>", RegexOptions.Singleline).Select(Function(cell) cell.Value).ToArray()).ToList()
    End Function

    Public Function Text(cell As String) As String
        ' Strips every tag and trims, leaving the visible text with entities still encoded.
        Return Regex.Replace(cell, "<[^>]*>", "").Trim()
    End Function

    ' The EX and CL badges of a status cell that are not hidden.
    Public Function Badges(cell As String) As String
        ' Group 1 holds the attributes before the class, so a badge hidden by display:none is left
        ' out; no visible badge gives an empty string.
        Return String.Join(" ", Regex.Matches(cell, "<div (.*?)class=""LGShadow \w+"">\s*(\w+)", RegexOptions.Singleline).
            Where(Function(badge) Not badge.Groups(1).Value.Contains("display:none")).Select(Function(badge) badge.Groups(2).Value))
    End Function

    Public Function Numbers(html As String) As String()
        ' The second cell of each row holds the quotation number.
        Return Rows(html).Select(Function(row) Text(row(1))).ToArray()
    End Function

    ' The Cancelled, Expired and Total counts of the tiles.
    Public Function Counts(html As String) As Integer()
        ' Finds each tile by the end of its rendered id and reads the digits after its tag; a
        ' missing tile makes CInt fail on an empty string.
        Return {"DivCanceled", "DivExpired", "divtotal"}.Select(Function(id) CInt(Regex.Match(html, "_" & id & """[^>]*>\s*(\d+)").Groups(1).Value)).ToArray()
    End Function

    Public Function NewHoCode() As String
        ' An H followed by 8 hex characters of a new GUID, fresh on each call.
        Return "H" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    Public Function Execute(sql As String, ParamArray parameters As NpgsqlParameter()) As Object
        ' Opens a new connection for each call; ExecuteScalar returns the first column of the
        ' first row, which AddQuotation reads through RETURNING.
        Using connection As New NpgsqlConnection(Environment.GetEnvironmentVariable("DB_CONNECTION"))
            connection.Open()
            Using command As New NpgsqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ' Saves a quotation dated daysAgo before today, of the test supplier or else of the test manufacturer; returns its serial number.
    Public Function AddQuotation(hoCode As String, storeCounter As String, number As String, daysAgo As Integer,
                                 Optional bySupplier As Boolean = True, Optional description As String = "Tablets",
                                 Optional expiresInDays As Integer? = Nothing, Optional amount As Decimal = 10D, Optional cancelled As Boolean = False) As Integer
        ' ON CONFLICT DO NOTHING lets every call make sure the shared supplier and manufacturer,
        ' both serial 9001, exist.
        Execute("INSERT INTO SUPPLIER VALUES (9001, 'Medline Distributors Ltd') ON CONFLICT DO NOTHING;" &
                " INSERT INTO MANUFACTURER VALUES (9001, 'Cipla Manufacturing Ltd') ON CONFLICT DO NOTHING")
        ' The supplier is NULL unless bySupplier, while the manufacturer is always set; a Nothing
        ' expiresInDays is sent as NULL, so CURRENT_DATE plus it stays NULL and no expiry is
        ' stored. With daysAgo 3 the date is three days before today.
        Return CInt(Execute("INSERT INTO PS_QUOTATION (QU_NO, QUD_DATE, QUN_SUPPLIER, QUN_MANUFACTURER, QUC_DESC, QUD_EXPIRY, QUN_AMOUNT, QUC_CANCEL, QUC_STORE_COUNTER, QUC_HO_CODE)" &
            " VALUES (@number, CURRENT_DATE - @daysAgo, CASE WHEN @bySupplier THEN 9001 END, 9001, @description, CURRENT_DATE + @expires::int, @amount, @cancel, @counter, @ho) RETURNING QUC_SLNO",
            New NpgsqlParameter("number", number), New NpgsqlParameter("daysAgo", daysAgo), New NpgsqlParameter("bySupplier", bySupplier),
            New NpgsqlParameter("description", description), New NpgsqlParameter("expires", If(CObj(expiresInDays), DBNull.Value)),
            New NpgsqlParameter("amount", amount), New NpgsqlParameter("cancel", If(cancelled, "Y", "N")),
            New NpgsqlParameter("counter", storeCounter), New NpgsqlParameter("ho", hoCode)))
    End Function

    Public Function Today(Optional addDays As Integer = 0) As String
        ' The dd/MM/yyyy form that the page's date fields show and read back.
        Return Date.Today.AddDays(addDays).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
