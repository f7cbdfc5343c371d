Partial Public Class LabResult_ReagentStockNotification
    Inherits Page

    Private Shared ReadOnly ConnectionString As String = ConfigurationManager.ConnectionStrings("LabDb").ConnectionString

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not IsPostBack Then
            hidOucode.Value = ConfigurationManager.AppSettings("OutletCode")
            ' If no Outlet row has this code, the name box is left as the markup sets it.
            Dim outlet As DataTable = GetTable("SELECT OuName FROM Outlet WHERE OuCode = @OuCode", "@OuCode", hidOucode.Value)
            If outlet.Rows.Count > 0 Then txtOuletName.Value = CStr(outlet.Rows(0)("OuName"))
        End If
    End Sub

    Protected Sub imgsearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles imgsearch.Click
        ' An empty filter value switches its own condition off through "@X = '' OR …". ROW_NUMBER
        ' numbers only the rows left after filtering, by category then item name, so Sl runs 1, 2,
        ' 3… in display order.
        Dim sql As String = "SELECT ROW_NUMBER() OVER (ORDER BY c.CatName, i.ItemName) AS Sl, c.CatName AS Category," &
            " i.ItemAlias AS Alias, i.ItemName AS Item, s.Qty, s.Loose" &
            " FROM OutletStock s JOIN Item i ON i.ItemCode = s.ItemCode JOIN ItemCategory c ON c.CatCode = i.CatCode" &
            " WHERE s.OuCode = @OuCode AND (@CatCode = '' OR i.CatCode = @CatCode)" &
            " AND (@Alias = '' OR i.ItemAlias = @Alias) AND (@ItemCode = '' OR i.ItemCode = @ItemCode)"
        ' "S" keeps a row if either amount is positive, so qty 0 with loose 3 stays. "Z" keeps it
        ' only when both are zero or less. Any other value, such as "A", adds no condition and
        ' lists every row.
        Select Case selStockType.Value
            Case "S" : sql &= " AND (s.Qty > 0 OR s.Loose > 0)"
            Case "Z" : sql &= " AND s.Qty <= 0 AND s.Loose <= 0"
        End Select
        ' ORDER BY is appended after the stock-type condition so it stays at the end of the
        ' statement. Only the alias is trimmed, because category and item code come from hidden
        ' fields.
        RptrStoreRequestTable.DataSource = GetTable(sql & " ORDER BY Sl", "@OuCode", hidOucode.Value, "@CatCode", hdnCategory.Value,
            "@Alias", txtItemAlias.Value.Trim(), "@ItemCode", hdnItemCode.Value)
        RptrStoreRequestTable.DataBind()
    End Sub

    <WebMethod()>
    Public Shared Function GetCategories(ByVal text As String) As List(Of Dictionary(Of String, String))
        Return Lookup("SELECT CatCode AS code, CatName AS label FROM ItemCategory WHERE CatName LIKE @Text ORDER BY CatName", text)
    End Function

    <WebMethod()>
    Public Shared Function GetAliases(ByVal text As String) As List(Of Dictionary(Of String, String))
        Return Lookup("SELECT DISTINCT ItemAlias AS code, ItemAlias AS label FROM Item WHERE ItemAlias LIKE @Text ORDER BY ItemAlias", text)
    End Function

    <WebMethod()>
    Public Shared Function GetItems(ByVal text As String) As List(Of Dictionary(Of String, String))
        Return Lookup("SELECT ItemCode AS code, ItemName AS label FROM Item WHERE ItemName LIKE @Text ORDER BY ItemName", text)
    End Function

    Private Shared Function Lookup(ByVal sql As String, ByVal text As String) As List(Of Dictionary(Of String, String))
        Dim entries As New List(Of Dictionary(Of String, String))
        ' The typed text is wrapped in % on both sides to match anywhere in the column. Empty text
        ' gives "%%", which matches every non-null value, and % or _ typed by the user act as
        ' wildcards.
        For Each row As DataRow In GetTable(sql, "@Text", "%" & text & "%").Rows
            ' Each row becomes an object with "code" and "label" keys, which the JSON response
            ' carries under "d".
            entries.Add(New Dictionary(Of String, String) From {{"code", CStr(row("code"))}, {"label", CStr(row("label"))}})
        Next
        Return entries
    End Function

    Private Shared Function GetTable(ByVal sql As String, ByVal ParamArray namesAndValues() As Object) As DataTable
        Using con As New MySqlConnection(ConnectionString), cmd As New MySqlCommand(sql, con)
            ' Even indexes hold parameter names and odd indexes hold their values. An odd count
            ' throws IndexOutOfRangeException when it reads the missing last value.
            For i As Integer = 0 To namesAndValues.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(namesAndValues(i)), namesAndValues(i + 1))
            Next
            Dim table As New DataTable()
            Using adapter As New MySqlDataAdapter(cmd)
                ' Fill opens the closed connection itself and closes it again, which is why there
                ' is no explicit Open.
                adapter.Fill(table)
            End Using
            Return table
        End Using
    End Function
End Class
