''' <summary>
''' Runs end-to-end checks over HTTP against the served page and its database. Each test seeds rows
''' under a fresh random prefix, so its category, items and aliases are unique across runs. Most
''' assertions filter by that prefix's category or look for its names, so rows from other tests
''' don't interfere. Search rows are compared cell by cell in the order Sl, Category, Alias, Item,
''' Qty, Loose.
''' </summary>
Public Class PageTests

    <Fact>
    Public Sub OpeningThePageShowsTheConfiguredOutletsName()
        Dim name As String = NewPrefix() & " Lab Store"
        ' The upsert lets the test pass whether or not the configured outlet already exists, and
        ' gives it a name the page can show.
        Execute("INSERT INTO Outlet VALUES (@p0, @p1) ON DUPLICATE KEY UPDATE OuName = @p1", OutletCode, name)
        ' The name holds only letters, digits and spaces, so it can go into the pattern unescaped.
        Assert.Matches("id=""txtOuletName""[^>]*value=""" & name & """", GetPage())
    End Sub

    <Fact>
    Public Sub SearchListsTheOutletsStockOfTheCategoryNumberedInOrder()
        Dim p As String = NewPrefix()
        AddStock(p, OutletCode, "Urea", 4, 1)
        AddStock(p, OutletCode, "Albumin", 2.5D, 0)
        AddStock(p, OutletCode, "Glucose", 0, 3)
        ' This item shares the category but sits at another outlet, so the OuCode condition must
        ' leave it out.
        AddStock(p, "OTHER", "Creatinine", 9, 9)
        Dim rows = Search(New Dictionary(Of String, String) From {{"hdnCategory", p}})
        ' Rows are sorted by item name: Albumin, Glucose, Urea. Glucose is still listed under
        ' Search's default "S" because loose 3 is positive, and 2.5 is expected to render as
        ' "2.50".
        Assert.Equal({
            String.Join("|", "1", p & " Reagents", p & "Alb", p & " Albumin", "2.50", "0.00"),
            String.Join("|", "2", p & " Reagents", p & "Glu", p & " Glucose", "0.00", "3.00"),
            String.Join("|", "3", p & " Reagents", p & "Ure", p & " Urea", "4.00", "1.00")},
            rows.Select(Function(r) String.Join("|", r)))
    End Sub

    <Fact>
    Public Sub StockTypeListsItemsWithStockWithNoneOrAll()
        Dim p As String = NewPrefix()
        AddStock(p, OutletCode, "Qty", 1, 0)
        AddStock(p, OutletCode, "Loose", 0, 1)
        AddStock(p, OutletCode, "Nil", 0, 0)
        ' Each array holds a stock type followed by the item names it should list in order. "A"
        ' matches no case in the page, so all three items appear.
        For Each stockType In {({"S", p & " Loose", p & " Qty"}), ({"Z", p & " Nil"}), ({"A", p & " Loose", p & " Nil", p & " Qty"})}
            Dim rows = Search(New Dictionary(Of String, String) From {{"hdnCategory", p}, {"selStockType", stockType(0)}})
            Assert.Equal(stockType.Skip(1), rows.Select(Function(r) r(3)))
        Next
    End Sub

    <Fact>
    Public Sub AliasAndItemFiltersListThatItemAlone()
        Dim p As String = NewPrefix()
        AddStock(p, OutletCode, "Urea", 4, 1)
        AddStock(p, OutletCode, "Albumin", 2, 0)
        ' The alias is the prefix plus the first three letters of the name, and the item code is
        ' the prefix plus the whole name. Both filters are ANDed together, so Urea's alias
        ' combined with Albumin's code lists nothing.
        Assert.Equal({p & " Urea"}, Search(New Dictionary(Of String, String) From {{"txtItemAlias", p & "Ure"}}).Select(Function(r) r(3)))
        Assert.Equal({p & " Albumin"}, Search(New Dictionary(Of String, String) From {{"hdnItemCode", p & "Albumin"}}).Select(Function(r) r(3)))
        Assert.Empty(Search(New Dictionary(Of String, String) From {{"hdnItemCode", p & "Albumin"}, {"txtItemAlias", p & "Ure"}}))
    End Sub

    <Fact>
    Public Sub SearchWithEveryFilterEmptyListsAllTheOutletsStock()
        Dim p As String = NewPrefix()
        AddStock(p, OutletCode, "Urea", 4, 1)
        AddStock(p, OutletCode, "Albumin", 2, 0)
        ' With no category filter, other tests' stock shows up too. So this test only checks that
        ' both items are present and that Sl runs 1 to n without gaps.
        Dim rows = Search(New Dictionary(Of String, String))
        Assert.Contains(rows, Function(r) r(3) = p & " Urea")
        Assert.Contains(rows, Function(r) r(3) = p & " Albumin")
        Assert.Equal(Enumerable.Range(1, rows.Count).Select(Function(i) i.ToString()), rows.Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub PageMethodsOfferTheEntriesThatMatchTheTypedText()
        Dim p As String = NewPrefix()
        AddStock(p, OutletCode, "Urea", 4, 1)
        AddStock(p, OutletCode, "Albumin", 2, 0)
        ' "Al" matches only the Alb alias. " U" with its leading space matches only the label "
        ' Urea", not the code "…Urea".
        Assert.Equal("{""d"":[{""code"":""" & p & """,""label"":""" & p & " Reagents""}]}", CallPageMethod("GetCategories", p))
        Assert.Equal("{""d"":[{""code"":""" & p & "Alb"",""label"":""" & p & "Alb""}]}", CallPageMethod("GetAliases", p & "Al"))
        Assert.Equal("{""d"":[{""code"":""" & p & "Urea"",""label"":""" & p & " Urea""}]}", CallPageMethod("GetItems", p & " U"))
    End Sub
End Class
