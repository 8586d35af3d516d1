<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The page's jobs through HTTP against the started program: open, Show, Save and Cancel.
''' </summary>
Public Class PageTests
    Implements IDisposable
    ''' <summary>
    ''' The order is min stock, max stock, reorder min, reorder medium and reorder max. This is the
    ''' order of the values arrays and of TestData.Levels.
    ''' </summary>
    Private Shared ReadOnly LevelBoxes As String() = {"txtMinStock", "txtMaxStock", "txtReorderMin", "txtReorderMedium", "txtReorderMax"}

    Public Sub New()
        ' xUnit makes a new instance for each test, so every test starts from freshly seeded rows.
        TestData.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TestData.Remove()
    End Sub

    ''' <summary>Signs in, checks the categories and clicks Show.</summary>
    Private Shared Function Shown(ByVal ParamArray codes As String()) As PageClient
        Dim page As PageClient = PageClient.SignedIn(TestData.StoreCounter)
        ' Each category's checkbox is found by its row's hidden code. Posting "on" for that
        ' checkbox name checks it. ZT'Q works because Attribute HTML-decodes the value before
        ' comparing.
        page.Click("btnShow", codes.ToDictionary(Function(code) page.RowField("hdnCatCode", code, "chkRoWSelect"), Function(code) "on"))
        Return page
    End Function

    ''' <summary>The item's five level boxes, set to the values.</summary>
    Private Shared Function Entry(ByVal page As PageClient, ByVal itemCode As Integer, ByVal ParamArray values As String()) As Dictionary(Of String, String)
        ' This maps the five box names of the row whose hidden item code is itemCode to the
        ' values, taken in order. It needs at least five values.
        Return Enumerable.Range(0, 5).ToDictionary(Function(i) page.RowField("hdnItemcode", itemCode.ToString(), LevelBoxes(i)), Function(i) values(i))
    End Function

    ''' <summary>The level boxes of both test items, 9001 then 9002, set to the values.</summary>
    Private Shared Function Entries(ByVal page As PageClient, ByVal first As String(), ByVal second As String()) As Dictionary(Of String, String)
        ' Add would throw on a duplicate name, but the two items' rows give distinct box names.
        Dim changes As Dictionary(Of String, String) = Entry(page, 9001, first)
        For Each change In Entry(page, 9002, second)
            changes.Add(change.Key, change.Value)
        Next
        Return changes
    End Function

    ''' <summary>The item's five level boxes as the page shows them, comma-separated.</summary>
    Private Shared Function ShownLevels(ByVal page As PageClient, ByVal itemCode As Integer) As String
        ' Field returns Nothing for a box with no value, and String.Join writes that as empty. An
        ' item with blank boxes therefore gives ",,,,".
        Return String.Join(",", LevelBoxes.Select(Function(box) page.Field(page.RowField("hdnItemcode", itemCode.ToString(), box))))
    End Function

    <Fact>
    Public Sub Open_ListsEveryCategoryWithItsCheckbox()
        Dim page As PageClient = PageClient.SignedIn(TestData.StoreCounter)

        Assert.Equal(HttpStatusCode.OK, page.Response.StatusCode)
        Assert.Contains("Test Quoted", page.Html)
        ' The quoted code ZT'Q round-trips through the page's hidden field.
        Assert.EndsWith("$chkRoWSelect", page.RowField("hdnCatCode", "ZT'Q", "chkRoWSelect"))
        Assert.Empty(page.Messages())
    End Sub

    <Fact>
    Public Sub Open_WithoutSignIn_GoesToTheSignIn()
        Dim page As New PageClient(followRedirects:=False)
        page.Open(PageClient.PagePath)

        ' Without a store counter in the session, the page answers with a 302 to the forms login
        ' URL.
        Assert.Equal(HttpStatusCode.Found, page.Response.StatusCode)
        Assert.EndsWith("/SignIn.axd", page.Response.Headers.Location.ToString())
    End Sub

    <Fact>
    Public Sub Show_ListsTheCheckedCategoriesItemsWithTheStoreCountersLevels()
        Dim page As PageClient = Shown("ZTA", "ZT'Q")

        Assert.Empty(page.Messages())
        ' These are TEST's stored levels for 9001, in the order min stock 10, max 50, reorder 20,
        ' 30 and 40.
        Assert.Equal("10,50,20,30,40", ShownLevels(page, 9001))
        ' 9002 has stock only at another store counter, so its levels are blank here.
        Assert.Contains("Test Quoted Syrup", page.Html)
        Assert.Equal(",,,,", ShownLevels(page, 9002))
        ' ZTO was not checked, so its item 9003 must not appear.
        Assert.DoesNotContain("Test Other Item", page.Html)
        ' The category table is replaced by the item grid.
        Assert.DoesNotContain("tblCategory", page.Html)
    End Sub

    <Fact>
    Public Sub Show_WithNoCategoryChecked_AsksForOne()
        Dim page As PageClient = PageClient.SignedIn(TestData.StoreCounter)
        ' No checkbox is posted, so no category is selected.
        page.Click("btnShow")

        Assert.Equal({"Warning: Please select category"}, page.Messages())
    End Sub

    <Fact>
    Public Sub Show_CategoryWithoutItems_FindsNoRecords()
        ' ZTE has no items, so the page warns and keeps the category table.
        Dim page As PageClient = Shown("ZTE")

        Assert.Equal({"Warning: No records found for these values"}, page.Messages())
        Assert.Contains("tblCategory", page.Html)
    End Sub

    <Fact>
    Public Sub Save_WritesEveryRowForTheStoreCounter_AndGoesBackToTheCategories()
        Dim page As PageClient = Shown("ZTA", "ZT'Q")
        ' 9001 takes the update path, and 9002, which has no TEST row, takes the insert path. The
        ' blank min stock of 9002 is stored as 0.
        page.Click("btSave", Entries(page, {"1", "100", "10", "20", "30"}, {"", "60", "5", "5", "50"}))

        Assert.Equal({"Info: Data saved successfully"}, page.Messages())
        Assert.Equal("1,100,10,20,30", TestData.Levels(9001))
        Assert.Equal("0,60,5,5,50", TestData.Levels(9002))
        Assert.Contains("tblCategory", page.Html)
    End Sub

    <Theory>
    <InlineData("50", "10", "0", "0", "0", "Maximum stock must be greater than minimum stock")>
    <InlineData("0", "10", "20", "0", "0", "Maximum stock must not be less than minimum reorder level")>
    <InlineData("0", "10", "5", "20", "0", "Maximum stock must not be less than medium reorder level")>
    <InlineData("0", "10", "1", "2", "20", "Maximum stock must not be less than maximum reorder level")>
    <InlineData("0", "50", "20", "10", "30", "Minimum reorder level must not be greater than medium reorder level")>
    <InlineData("0", "50", "20", "30", "10", "Minimum reorder level must not be greater than maximum reorder level")>
    <InlineData("0", "50", "10", "30", "20", "Maximum reorder level must be greater than medium reorder level")>
    <InlineData("20", "50", "10", "20", "30", "Minimum stock must be less than or equal to minimum reorder level")>
    Public Sub Save_RowBreakingALevelRule_GetsItsMessage_AndNothingIsSaved(ByVal minStock As String, ByVal maxStock As String, ByVal reorderMin As String, ByVal reorderMedium As String, ByVal reorderMax As String, ByVal message As String)
        Dim page As PageClient = Shown("ZTA", "ZT'Q")
        ' The first item is valid and the second breaks one rule per case. For example, in the
        ' first case max 10 is not greater than min 50. The whole save is refused, so 9001 keeps
        ' its levels and 9002 still has no row.
        page.Click("btSave", Entries(page, {"1", "100", "10", "20", "30"}, {minStock, maxStock, reorderMin, reorderMedium, reorderMax}))

        Assert.Equal({"Warning: (Item-Test Quoted Syrup) " & message}, page.Messages())
        Assert.Equal("10,50,20,30,40", TestData.Levels(9001))
        Assert.Equal("", TestData.Levels(9002))
    End Sub

    <Fact>
    Public Sub Save_RowThatCannotBeWritten_RollsBackTheOthers()
        Dim page As PageClient = Shown("ZTA", "ZT'Q")
        Dim changes As Dictionary(Of String, String) = Entries(page, {"1", "100", "10", "20", "30"}, {"1", "100", "10", "20", "30"})
        ' Changing 9002's hidden item code to 9999 makes that row unwritable. The rollback then
        ' also undoes 9001's update from the same transaction.
        changes(page.RowField("hdnItemcode", "9002", "hdnItemcode")) = "9999"
        page.Click("btSave", changes)

        Assert.Equal({"Error: Failed to save data"}, page.Messages())
        Assert.Equal("10,50,20,30,40", TestData.Levels(9001))
    End Sub

    <Fact>
    Public Sub Save_TextThatIsNoNumber_FailsToSave()
        Dim page As PageClient = Shown("ZTA")
        ' "1O" holds a letter O. Posting the form directly skips the browser's digits-only script,
        ' so the page receives text that is no number.
        page.Click("btSave", Entry(page, 9001, "1O", "100", "10", "20", "30"))

        Assert.Equal({"Error: Failed to save data"}, page.Messages())
        Assert.Equal("10,50,20,30,40", TestData.Levels(9001))
    End Sub

    <Fact>
    Public Sub Cancel_GoesBackToTheCategories_WithoutSaving()
        Dim page As PageClient = Shown("ZTA")
        ' The changed boxes are posted with Cancel, yet the stored levels stay as seeded.
        page.Click("btnClose", Entry(page, 9001, "1", "100", "10", "20", "30"))

        Assert.Empty(page.Messages())
        Assert.Contains("tblCategory", page.Html)
        Assert.Equal("10,50,20,30,40", TestData.Levels(9001))
    End Sub
End Class
