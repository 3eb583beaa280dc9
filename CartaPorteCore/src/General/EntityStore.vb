Imports System.Reflection
Imports Mono.Data.Sqlite

Namespace General

    ''' <summary>Reflection over the entity classes: which properties are values, objects or lists.</summary>
    Friend Module EntityCopy

        ''' <summary>
        ''' Types stored in a single column. Any other property type is a child entity, a list, or
        ''' ignored by the store.
        ''' </summary>
        Public Function IsValueType(t As Type) As Boolean
            Return t Is GetType(String) OrElse t.IsEnum OrElse t Is GetType(Integer) OrElse t Is GetType(Long) OrElse
                   t Is GetType(Decimal) OrElse t Is GetType(Double) OrElse t Is GetType(Boolean) OrElse t Is GetType(DateTime)
        End Function

        Public Function ItemType(t As Type) As Type
            ' Only List(Of T) counts as a list; arrays and other collections are not recognised.
            If t.IsGenericType AndAlso t.GetGenericTypeDefinition() Is GetType(List(Of )) Then Return t.GetGenericArguments()(0)
            Return Nothing
        End Function

        ''' <summary>Public, read/write, not indexed properties, in declaration order.</summary>
        Public Function Props(t As Type) As IEnumerable(Of PropertyInfo)
            ' Ordering by metadata token follows declaration order, so table columns are added in
            ' the order the properties are written.
            Return t.GetProperties(BindingFlags.Public Or BindingFlags.Instance).
                Where(Function(p) p.CanRead AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0).
                OrderBy(Function(p) p.MetadataToken)
        End Function

        Public Function IsEntity(t As Type) As Boolean
            ' An entity is any class declared in the EntityObjects namespace; String and other
            ' framework classes are not entities.
            Return t IsNot Nothing AndAlso t.IsClass AndAlso t.Namespace = GetType(EntityObjects.CLS_Domicilio_Info).Namespace
        End Function

        ''' <summary>A copy of the whole object tree, lists and nested objects included.</summary>
        Public Function DeepClone(source As Object) As Object
            If source Is Nothing Then Return Nothing
            Dim t = source.GetType()
            ' Non-entity values such as strings, numbers and enums are returned as they are, not
            ' copied.
            If Not IsEntity(t) Then Return source
            Dim copy = Activator.CreateInstance(t)
            For Each p In Props(t)
                Dim value = p.GetValue(source, Nothing)
                If value IsNot Nothing AndAlso ItemType(p.PropertyType) IsNot Nothing Then
                    ' A new list of the same type is created and each item is cloned, so the copy
                    ' never shares a list with the source.
                    Dim list = CType(Activator.CreateInstance(p.PropertyType), IList)
                    For Each item In CType(value, IList)
                        list.Add(DeepClone(item))
                    Next
                    value = list
                Else
                    value = DeepClone(value)
                End If
                p.SetValue(copy, value, Nothing)
            Next
            Return copy
        End Function

        ''' <summary>Converts a stored value back to the property's type.</summary>
        Public Function FromDb(value As Object, t As Type) As Object
            If value Is Nothing OrElse value Is DBNull.Value Then
                ' NULL gives the type's default: 0, False or the enum's zero member for value
                ' types, and Nothing for strings.
                Return If(t.IsValueType, Activator.CreateInstance(t), Nothing)
            End If
            If t.IsEnum Then Return [Enum].ToObject(t, Convert.ToInt64(value))
            ' Values stored as text are read back with invariant dates, and booleans become True
            ' for "1" or "true" in any case.
            If t Is GetType(DateTime) AndAlso TypeOf value Is String Then Return DateTime.Parse(CStr(value), Globalization.CultureInfo.InvariantCulture)
            If t Is GetType(Boolean) AndAlso TypeOf value Is String Then Return CStr(value) = "1" OrElse String.Equals(CStr(value), "True", StringComparison.OrdinalIgnoreCase)
            ' Remaining cases convert with invariant culture, for example an Int64 from an INTEGER
            ' column into an Integer property, or a Double from a REAL column into a Decimal
            ' property.
            Return Convert.ChangeType(value, t, Globalization.CultureInfo.InvariantCulture)
        End Function

    End Module

    ''' <summary>
    ''' Stores an entity tree in tables of its own: one table per entity class (CP_ + class name),
    ''' one row per object. A child row points to its parent by ParentTable, ParentId and
    ''' ParentProp (the property that holds it); list items keep their order in Orden. The
    ''' property Id, where a class has one, is the row's Id.
    ''' </summary>
    Friend NotInheritable Class EntityStore

        Private Shared ReadOnly ParentColumns As String() = {"ParentTable", "ParentId", "ParentProp", "Orden"}

        Public Shared Function TableName(t As Type) As String
            ' Example: CLS_Domicilio_Info becomes CP_Domicilio, and a class declared inside
            ' another takes the outer table name as a prefix, giving CP_Outer_Inner.
            Dim name = t.Name.Replace("CLS_", "")
            If name.EndsWith("_Info") Then name = name.Substring(0, name.Length - 5)
            If t.DeclaringType IsNot Nothing Then Return TableName(t.DeclaringType) & "_" & name
            Return "CP_" & name
        End Function

        Private Shared Function ValueProps(t As Type) As IEnumerable(Of PropertyInfo)
            ' Id is left out because it is the row's own key column, not a data column.
            Return Props(t).Where(Function(p) IsValueType(p.PropertyType) AndAlso p.Name <> "Id")
        End Function

        Private Shared Function ChildProps(t As Type) As IEnumerable(Of PropertyInfo)
            ' A child property holds an entity or a list of entities. A list of strings or numbers
            ' is in neither ValueProps nor ChildProps, so it is not stored.
            Return Props(t).Where(Function(p) IsEntity(If(ItemType(p.PropertyType), p.PropertyType)))
        End Function

        Private Shared Function ChildType(p As PropertyInfo) As Type
            Return If(ItemType(p.PropertyType), p.PropertyType)
        End Function

        Private Shared Function ColumnType(t As Type) As String
            If t Is GetType(String) Then Return "TEXT"
            If t Is GetType(Decimal) OrElse t Is GetType(Double) Then Return "REAL"
            If t Is GetType(DateTime) Then Return "DATETIME"
            ' Integer, Long, Boolean and enums all become INTEGER, matching how ToDb writes them.
            Return "INTEGER"
        End Function

        ''' <summary>Creates (or completes) the tables of the class and of every class below it.</summary>
        Public Shared Sub EnsureTables(cnn As SqliteConnection, t As Type, ParamArray extraColumns As String())
            ' Keys ignore case so each column is typed once. ParentTable and ParentProp are left
            ' out and default to TEXT in CLS_Db.EnsureTable.
            Dim types As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {{"ParentId", "INTEGER"}, {"Orden", "INTEGER"}}
            For Each c In extraColumns
                types(c) = "INTEGER"
            Next
            For Each p In ValueProps(t)
                types(p.Name) = ColumnType(p.PropertyType)
            Next
            ' Columns come in this order: parent link, extra columns, then value properties. Only
            ' the top class gets the extra columns, since the recursive calls pass none.
            Dim cols = ParentColumns.Concat(extraColumns).Concat(ValueProps(t).Select(Function(p) p.Name))
            CLS_Db.EnsureTable(cnn, TableName(t), "Id INTEGER PRIMARY KEY AUTOINCREMENT", cols, types)
            For Each p In ChildProps(t)
                ' Recurses into each child class so every table of the tree exists before Save or
                ' Fill reach it.
                EnsureTables(cnn, ChildType(p))
            Next
        End Sub

        ''' <summary>
        ''' Saves obj and all below it. With existingId &gt; 0 the row is updated in place and its
        ''' children are replaced; otherwise a new row is inserted. Returns the row's Id.
        ''' </summary>
        Public Shared Function Save(cnn As SqliteConnection, obj As Object, existingId As Long, extra As IDictionary(Of String, Object),
                                    Optional parentTable As String = Nothing, Optional parentId As Long = 0,
                                    Optional parentProp As String = Nothing, Optional orden As Integer = 0) As Long
            Dim t = obj.GetType()
            Dim table = TableName(t)
            ' Parent link columns come first, extra values may override them, and property values
            ' fill the rest. Keys and Values enumerate in matching order, so name i pairs with
            ' @pi.
            Dim values As New Dictionary(Of String, Object) From {{"ParentTable", parentTable}, {"ParentId", parentId}, {"ParentProp", parentProp}, {"Orden", orden}}
            If extra IsNot Nothing Then
                For Each kv In extra
                    values(kv.Key) = kv.Value
                Next
            End If
            For Each p In ValueProps(t)
                values(p.Name) = p.GetValue(obj, Nothing)
            Next
            Dim names = values.Keys.ToList()
            Dim args = values.Values.ToArray()
            Dim id As Long
            ' On update the old children are deleted and all current children are inserted again,
            ' so child rows get new Ids on every save.
            If existingId > 0 Then
                DeleteChildren(cnn, t, existingId)
                CLS_Db.Execute(cnn, "UPDATE " & CLS_Db.Q(table) & " SET " &
                               String.Join(", ", names.Select(Function(n, i) CLS_Db.Q(n) & " = @p" & i)) &
                               " WHERE Id = @p" & names.Count, args.Concat({CObj(existingId)}).ToArray())
                id = existingId
            Else
                id = CLS_Db.Insert(cnn, "INSERT INTO " & CLS_Db.Q(table) & " (" & String.Join(", ", names.Select(AddressOf CLS_Db.Q)) &
                                   ") VALUES (" & String.Join(", ", names.Select(Function(n, i) "@p" & i)) & ")", args)
            End If
            Dim idProp = t.GetProperty("Id")
            ' The Id is written back into the object, so a later Save of the same object can pass
            ' it as existingId.
            If idProp IsNot Nothing AndAlso idProp.CanWrite Then idProp.SetValue(obj, CInt(id), Nothing)
            For Each p In ChildProps(t)
                Dim value = p.GetValue(obj, Nothing)
                If value Is Nothing Then Continue For
                If ItemType(p.PropertyType) Is Nothing Then
                    ' A single child object is stored with Orden 0 under the property's name.
                    Save(cnn, value, 0, Nothing, table, id, p.Name)
                Else
                    Dim i = 0
                    For Each item In CType(value, IList)
                        ' The counter advances even for a Nothing item, so Orden keeps each item's
                        ' list index: if item 1 is Nothing, items 0 and 2 are stored with Orden 0
                        ' and 2.
                        If item IsNot Nothing Then Save(cnn, item, 0, Nothing, table, id, p.Name, i)
                        i += 1
                    Next
                End If
            Next
            Return id
        End Function

        ''' <summary>Deletes every row below the given row.</summary>
        Public Shared Sub DeleteChildren(cnn As SqliteConnection, t As Type, id As Long)
            ' Distinct because several properties of one child class share a table, and one delete
            ' by ParentTable and ParentId removes the rows of all of them.
            For Each childT In ChildProps(t).Select(AddressOf ChildType).Distinct()
                Dim childTable = CLS_Db.Q(TableName(childT))
                For Each r As DataRow In CLS_Db.Query(cnn, "SELECT Id FROM " & childTable & " WHERE ParentTable = @p0 AND ParentId = @p1", TableName(t), id).Rows
                    ' Grandchildren are removed first, while the child rows that lead to them can
                    ' still be found.
                    DeleteChildren(cnn, childT, CLS_Db.ToLong(r("Id")))
                Next
                CLS_Db.Execute(cnn, "DELETE FROM " & childTable & " WHERE ParentTable = @p0 AND ParentId = @p1", TableName(t), id)
            Next
        End Sub

        ''' <summary>
        ''' Reads the rows of t chosen by whereSql, and all rows below them, into ds (one DataTable
        ''' per entity table).
        ''' </summary>
        Public Shared Sub Fill(cnn As SqliteConnection, ds As DataSet, t As Type, whereSql As String, ParamArray args As Object())
            Dim table = TableName(t)
            ' whereSql goes into the SQL text as written and its values are bound as @p0, @p1…;
            ' the ORDER BY keeps list order for Build.
            Dim rows = CLS_Db.Query(cnn, "SELECT * FROM " & CLS_Db.Q(table) & " WHERE " & whereSql & " ORDER BY Orden, Id", args)
            rows.TableName = table
            ' A child class reached from several parent rows or properties gets one DataTable, and
            ' later results are merged into it.
            If ds.Tables.Contains(table) Then ds.Tables(table).Merge(rows) Else ds.Tables.Add(rows)
            For Each r As DataRow In rows.Rows
                For Each childT In ChildProps(t).Select(AddressOf ChildType).Distinct()
                    ' Each row's children are read with a query of their own, so loading takes one
                    ' query per row and child class.
                    Fill(cnn, ds, childT, "ParentTable = @p0 AND ParentId = @p1", table, r("Id"))
                Next
            Next
        End Sub

        ''' <summary>Builds the object of row from the tables of ds; a nested object not stored stays Nothing, a list is never Nothing.</summary>
        Public Shared Function Build(t As Type, ds As DataSet, row As DataRow) As Object
            Dim obj = Activator.CreateInstance(t)
            Dim table = TableName(t)
            For Each p In ValueProps(t)
                If row.Table.Columns.Contains(p.Name) Then p.SetValue(obj, FromDb(row(p.Name), p.PropertyType), Nothing)
            Next
            Dim idProp = t.GetProperty("Id")
            If idProp IsNot Nothing AndAlso idProp.CanWrite Then idProp.SetValue(obj, CInt(row("Id")), Nothing)
            For Each p In ChildProps(t)
                Dim childT = ChildType(p)
                Dim childTable = TableName(childT)
                Dim rows As DataRow() = {}
                If ds.Tables.Contains(childTable) Then
                    ' ParentProp separates properties that share one child table, and ordering by
                    ' Orden and then Id restores list positions.
                    rows = ds.Tables(childTable).Select(String.Format("ParentTable = '{0}' AND ParentId = {1} AND ParentProp = '{2}'", table, CLS_Db.ToLong(row("Id")), p.Name), "Orden ASC, Id ASC")
                End If
                If ItemType(p.PropertyType) IsNot Nothing Then
                    Dim list = CType(Activator.CreateInstance(p.PropertyType), IList)
                    For Each r In rows
                        list.Add(Build(childT, ds, r))
                    Next
                    p.SetValue(obj, list, Nothing)
                ElseIf rows.Length > 0 Then
                    ' For a single object, the first matching row is used.
                    p.SetValue(obj, Build(childT, ds, rows(0)), Nothing)
                End If
            Next
            Return obj
        End Function

        ''' <summary>Loads the objects of t chosen by whereSql, each with everything below it.</summary>
        Public Shared Function Load(Of T)(whereSql As String, ParamArray args As Object()) As List(Of T)
            Dim ds As New DataSet()
            Using cnn = CLS_Db.Open()
                Fill(cnn, ds, GetType(T), whereSql, args)
            End Using
            ' The objects are built from ds after the connection has closed, since Fill has
            ' already read every row they need.
            Return ds.Tables(TableName(GetType(T))).Rows.Cast(Of DataRow)().Select(Function(r) CType(Build(GetType(T), ds, r), T)).ToList()
        End Function

    End Class

End Namespace
