Imports System.IO
Imports Xunit

''' <summary>
''' Each test signs in with a fresh HO code, so rows saved by earlier tests or runs never reach its
''' list.
''' </summary>
Public Class QuotationListTests
    <Fact>
    Public Sub OpeningTheListShowsTheSignedInCountersLastThreeMonthsNewestFirst()
        Dim ho As String = NewHoCode()
        ' Dated 10, 1 and 5 days ago, these three fall in the default range; Q-NEW expired
        ' yesterday, while Q-MID expires today, which does not count as expired.
        AddQuotation(ho, "A", "Q-OLD", 10, cancelled:=True)
        AddQuotation(ho, "A", "Q-NEW", 1, expiresInDays:=-1)
        AddQuotation(ho, "A", "Q-MID", 5, expiresInDays:=0)
        ' Saved 100 days ago, which is earlier than three months back, so the default range leaves
        ' it out, as it leaves out the other counter's and other HO's rows.
        AddQuotation(ho, "A", "Q-OUT", 100)
        AddQuotation(ho, "B", "Q-OTHER-COUNTER", 2)
        AddQuotation(NewHoCode(), "A", "Q-OTHER-HO", 2)

        Dim html As String = SignIn(NewBrowser(), ho, "A")

        Assert.Equal(Date.Today.AddMonths(-3).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), Field(html, "txtFrmDate"))
        Assert.Equal(Today(), Field(html, "txtToDate"))
        ' Newest first gives 1, 5, then 10 days ago; the tiles count Q-OLD as cancelled, Q-NEW as
        ' expired, and all three in total.
        Assert.Equal({"Q-NEW", "Q-MID", "Q-OLD"}, Numbers(html))
        Assert.Equal({1, 1, 3}, Counts(html))
    End Sub

    <Fact>
    Public Sub EachRowShowsItsPartyDescriptionExpiryAmountAndBadges()
        Dim ho As String = NewHoCode()
        ' Saved without a supplier, so the row shows the manufacturer; at 2 days old it is newer
        ' than Q-S at 3 days and so comes first.
        Dim slno As Integer = AddQuotation(ho, "A", "Q-M", 2, bySupplier:=False, description:="Amoxicillin capsules 250mg",
                                           expiresInDays:=-1, amount:=1234.5678D, cancelled:=True)
        AddQuotation(ho, "A", "Q-S", 3, description:="Gauze")
        ' HOSPITAL_PARAM is shared by every test, so the Finally puts the decimals back to 2 even
        ' when an assert fails.
        Execute("UPDATE HOSPITAL_PARAM SET HPN_AMOUNT_DECIMALS = 3")
        Try
            Dim rows As List(Of String()) = Site.Rows(SignIn(NewBrowser(), ho, "A"))

            Dim byManufacturer As String() = rows(0)
            ' Names and descriptions are cut to 16 characters with the full text in the title, and
            ' with 3 decimals 1234.5678 rounds to 1,234.568.
            Assert.Equal({"1", "Q-M", Today(-2), "Cipla Manufactur", "Amoxicillin caps", Today(-1), "1,234.568"}, byManufacturer.Take(7).Select(AddressOf Text))
            Assert.Contains("color: #037EEA;", byManufacturer(3))
            Assert.Contains("title='Cipla Manufacturing Ltd'", byManufacturer(3))
            Assert.Contains("title='Amoxicillin capsules 250mg'", byManufacturer(4))
            ' Expired yesterday and cancelled, so both badges are visible.
            Assert.Equal("EX CL", Badges(byManufacturer(7)))
            Assert.Contains($"data-qslno='{slno}'", byManufacturer(8))

            Dim bySupplier As String() = rows(1)
            ' No expiry was saved, so that cell is empty; the amount 10 shows as 10.000 with 3
            ' decimals.
            Assert.Equal({"2", "Q-S", Today(-3), "Medline Distribu", "Gauze", "", "10.000"}, bySupplier.Take(7).Select(AddressOf Text))
            Assert.DoesNotContain("color:", bySupplier(3))
            Assert.Contains("title='Medline Distributors Ltd'", bySupplier(3))
            Assert.Equal("", Badges(bySupplier(7)))
        Finally
            Execute("UPDATE HOSPITAL_PARAM SET HPN_AMOUNT_DECIMALS = 2")
        End Try
    End Sub

    <Fact>
    Public Sub WithoutASessionTheListSendsToSignInWhichBringsTheUserBack()
        Dim browser As Net.Http.HttpClient = NewBrowser()

        ' The client follows the redirect, so the final request's path shows where the list sent
        ' it.
        Assert.Equal("/Login.aspx", browser.GetAsync(ListUrl).Result.RequestMessage.RequestUri.AbsolutePath)
        ' With the same cookies, SignIn's first request is sent to sign-in with a ReturnUrl, and
        ' its post lands back on the list table.
        Assert.Contains("id=""tblQuotation""", SignIn(browser, NewHoCode(), "A"))
    End Sub

    <Fact>
    Public Sub ShowListsTheChosenRangeAndQuotationNumberPart()
        Dim ho As String = NewHoCode()
        AddQuotation(ho, "A", "QT/7'A", 20)
        AddQuotation(ho, "A", "QT/8", 21)
        AddQuotation(ho, "A", "QT/7'B", 40)
        AddQuotation(ho, "A", "QT/7'C", 5)
        Dim browser As Net.Http.HttpClient = NewBrowser()
        Dim html As String = SignIn(browser, ho, "A")

        ' Only QT/7'A is both between 30 and 10 days ago and contains 7', so the apostrophe must
        ' match as a plain character.
        html = PostBack(browser, html, "btnShow", "txtFrmDate", Today(-30), "txtToDate", Today(-10), "txtQutationId", "7'")
        Assert.Equal({"QT/7'A"}, Numbers(html))
        ' The tiles count only the rows in the chosen range and number filter, here one in total.
        Assert.Equal({0, 0, 1}, Counts(html))

        ' Only the number filter changes; the range fields keep 30 to 10 days ago from the
        ' rendered page, so QT/8 at 21 days joins, while QT/7'B and QT/7'C stay out.
        html = PostBack(browser, html, "btnShow", "txtQutationId", "")
        Assert.Equal({"QT/7'A", "QT/8"}, Numbers(html))
    End Sub

    <Fact>
    Public Sub SummaryTilesListOnlyCancelledOrExpiredRowsAndTotalListsAll()
        Dim ho As String = NewHoCode()
        ' Q-V expires today and so is not expired, which leaves one row each for the Cancelled and
        ' Expired tiles.
        AddQuotation(ho, "A", "Q-C", 1, cancelled:=True)
        AddQuotation(ho, "A", "Q-E", 2, expiresInDays:=-1)
        AddQuotation(ho, "A", "Q-V", 3, expiresInDays:=0)
        Dim browser As Net.Http.HttpClient = NewBrowser()
        Dim html As String = SignIn(browser, ho, "A")

        ' The tile radio filters the rows and marks its tile active, while the tile counts still
        ' cover all three rows.
        html = PostBack(browser, html, "btnShow", "Summery", "radCanceled")
        Assert.Equal({"Q-C"}, Numbers(html))
        Assert.Contains("$('.Canceled').addClass('SummaryActive');", html)
        Assert.Equal({1, 1, 3}, Counts(html))

        html = PostBack(browser, html, "btnShow", "Summery", "radExpired")
        Assert.Equal({"Q-E"}, Numbers(html))
        Assert.Contains("$('.Expired').addClass('SummaryActive');", html)
        ' Only the chosen tile is marked; the earlier Canceled mark is gone.
        Assert.DoesNotContain("$('.Canceled')", html)

        html = PostBack(browser, html, "btnShow", "Summery", "radTotal")
        Assert.Equal({"Q-C", "Q-E", "Q-V"}, Numbers(html))
        ' Total shows every row and marks no tile.
        Assert.DoesNotContain("SummaryActive');", html)
        Assert.Equal({1, 1, 3}, Counts(html))
    End Sub

    <Fact>
    Public Sub ChangingTheStoreCounterListsTheNewCountersRows()
        Dim ho As String = NewHoCode()
        AddQuotation(ho, "A", "Q-A", 1)
        AddQuotation(ho, "B", "Q-B", 1)
        Dim browser As Net.Http.HttpClient = NewBrowser()
        Dim html As String = SignIn(browser, ho, "A")

        ' The counter field and the button's own value both carry B, posted as a click on
        ' btnCounterChange.
        html = PostBack(browser, html, "btnCounterChange", "txtStoreCounter", "B", "btnCounterChange", "B")
        Assert.Equal({"Q-B"}, Numbers(html))
        ' A fresh GET still lists B, so the new counter was kept in the session.
        Assert.Equal({"Q-B"}, Numbers(browser.GetStringAsync(ListUrl).Result))
    End Sub

    <Fact>
    Public Sub ToBeforeFromWarnsWithAnEmptyListAndAnUnreadableDateIsLogged()
        Dim ho As String = NewHoCode()
        AddQuotation(ho, "A", "Q-1", 1)
        Dim browser As Net.Http.HttpClient = NewBrowser()
        Dim html As String = SignIn(browser, ho, "A")

        ' From today to yesterday is an inverted range, which gives a warning and no rows.
        html = PostBack(browser, html, "btnShow", "txtFrmDate", Today(), "txtToDate", Today(-1))
        Assert.Contains("ShowError('Warning','From date cannot be greater than to date')", html)
        Assert.Empty(Rows(html))

        ' Counts the log's lines first, so the later assert reads only what this post appends.
        Dim logged As Integer = If(File.Exists(LogFile), File.ReadAllLines(LogFile).Length, 0)
        ' An unreadable From date shows a generic error and appends exactly one log line naming
        ' it.
        html = PostBack(browser, html, "btnShow", "txtFrmDate", "31/02/2026", "txtToDate", Today())
        Assert.Contains("ShowError('Error','Failed to load List ');", html)
        Assert.Contains("Invalid From Date", File.ReadAllLines(LogFile).Skip(logged).Single())
    End Sub
End Class
