Namespace Schema

    ''' <summary>
    ''' Builds the plainest T-SQL of a business object's table and its velvatix_X_InsertUpdate
    ''' procedure from its key and other columns, each given as "NAME type". The tables of TM, PCM,
    ''' WF and Mail are made this way; each row belongs to the business entity in its DTB column.
    ''' </summary>
    Friend Module ScriptBuilder

        ''' <summary>The column's name, the first word of its definition.</summary>
        Private Function ColumnName(ByVal column As String) As String
            Return column.Split(" "c)(0)
        End Function

        ''' <summary>Columns named by a pattern with {0} for 1 to count, e.g. ("IF{0} nvarchar(20)", 9).</summary>
        Friend Function Numbered(ByVal pattern As String, ByVal count As Integer, Optional ByVal first As Integer = 1) As String()
            Return Enumerable.Range(first, count).Select(Function(i) String.Format(pattern, i)).ToArray
        End Function

        ''' <summary>A table whose primary key is DTB and the given key columns.</summary>
        Friend Function Table(ByVal name As String, ByVal keys As String(), ByVal columns As String()) As String
            Dim all As String() = {"DTB nvarchar(10)"}.Concat(keys).ToArray
            Return <Script>
CREATE TABLE <%= name %> (
    <%= String.Join(", ", all.Select(Function(c) c & " NOT NULL").Concat(columns.Select(Function(c) c & " NULL"))) %>,
    CONSTRAINT PK_<%= name %> PRIMARY KEY (<%= String.Join(", ", all.Select(AddressOf ColumnName)) %>)
)</Script>.Value
        End Function

        ''' <summary>A table whose key is a number the database gives each new row.</summary>
        Friend Function IdentityTable(ByVal name As String, ByVal key As String, ByVal columns As String()) As String
            Return <Script>
CREATE TABLE <%= name %> (
    <%= key %> int IDENTITY(1,1) NOT NULL, DTB nvarchar(10) NOT NULL,
    <%= String.Join(", ", columns.Select(Function(c) c & " NULL")) %>,
    CONSTRAINT PK_<%= name %> PRIMARY KEY (<%= key %>)
)</Script>.Value
        End Function

        ''' <summary>Inserts the row of its key or updates it when it is there.</summary>
        Friend Function InsertUpdate(ByVal procedure As String, ByVal table As String, ByVal keys As String(), ByVal columns As String()) As String
            Dim all As String() = {"DTB nvarchar(10)"}.Concat(keys).ToArray
            Dim keyMatch As String = String.Join(" AND ", all.Select(Function(c) String.Format("{0} = @{0}", ColumnName(c))))
            Dim everything As String() = all.Concat(columns).ToArray
            Return <Script>
CREATE PROCEDURE <%= procedure & " " & String.Join(", ", everything.Select(Function(c) "@" & c)) %>
AS
IF EXISTS (SELECT * FROM <%= table %> WHERE <%= keyMatch %>)
    UPDATE <%= table %> SET <%= String.Join(", ", columns.Select(Function(c) String.Format("{0} = @{0}", ColumnName(c)))) %>
    WHERE <%= keyMatch %>
ELSE
    INSERT INTO <%= table %> (<%= String.Join(", ", everything.Select(AddressOf ColumnName)) %>)
    VALUES (<%= String.Join(", ", everything.Select(Function(c) "@" & ColumnName(c))) %>)
</Script>.Value
        End Function

        ''' <summary>
        ''' Updates the row of the key, or inserts a row when the key is 0 or not stored and hands
        ''' back the number it was given.
        ''' </summary>
        Friend Function IdentityInsertUpdate(ByVal procedure As String, ByVal table As String, ByVal key As String, ByVal columns As String()) As String
            Dim all As String() = {"DTB nvarchar(10)"}.Concat(columns).ToArray
            Return <Script>
CREATE PROCEDURE <%= procedure %>
    @<%= key %> int OUTPUT, <%= String.Join(", ", all.Select(Function(c) "@" & c)) %>
AS
IF EXISTS (SELECT * FROM <%= table %> WHERE <%= key %> = @<%= key %>)
    UPDATE <%= table %> SET <%= String.Join(", ", all.Select(Function(c) String.Format("{0} = @{0}", ColumnName(c)))) %>
    WHERE <%= key %> = @<%= key %>
ELSE
BEGIN
    INSERT INTO <%= table %> (<%= String.Join(", ", all.Select(AddressOf ColumnName)) %>)
    VALUES (<%= String.Join(", ", all.Select(Function(c) "@" & ColumnName(c))) %>)
    SET @<%= key %> = @@IDENTITY
END
</Script>.Value
        End Function

    End Module

End Namespace
