' Part of the SQL Server stand-in (see Program.vb): parses T-SQL with ScriptDom and writes what
' MariaDB (sql_mode MSSQL) does not take in MariaDB's own words. The statement's tokens are copied
' as they are, except where the tree says otherwise: [quoted] names, the dbo. schema, DELETE without
' FROM, TOP n, string + string, "expr, *", CREATE TABLE types and CREATE PROCEDURE.
Imports System.Text
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Namespace SqlServer

    ''' <summary>An error that goes back to the client as an ERROR token with SQL Server's number.</summary>
    Friend Class TdsError
        Inherits Exception
        Public ReadOnly Number As Integer
        Public ReadOnly [Class] As Byte

        Public Sub New(number As Integer, cls As Byte, message As String)
            MyBase.New(message)
            Me.Number = number
            Me.Class = cls
        End Sub
    End Class

    Friend Class TSqlTranslator

        Private ReadOnly _params As IDictionary(Of String, Object)
        Private ReadOnly _isStringColumn As Func(Of IList(Of String), String, Boolean)
        ' In a procedure body @names are the procedure's own parameters and variables, written
        ' `@name` in MariaDB; their types come from the declarations.
        Private _procVariables As Dictionary(Of String, Boolean)

        ''' <param name="params">The request's parameters by name (with @), for @name in the text.</param>
        ''' <param name="isStringColumn">Tells whether a column of one of the tables is a string.</param>
        Public Sub New(params As IDictionary(Of String, Object), isStringColumn As Func(Of IList(Of String), String, Boolean))
            _params = params
            _isStringColumn = isStringColumn
        End Sub

        Public Shared Function Parse(sql As String) As IList(Of TSqlStatement)
            Dim errors As IList(Of ParseError) = Nothing
            Dim script = TryCast(New TSql160Parser(True).Parse(New IO.StringReader(sql), errors), TSqlScript)
            If errors.Count > 0 Then Throw New TdsError(102, 15, errors(0).Message)
            Return script.Batches.SelectMany(Function(b) b.Statements).ToList
        End Function

        ''' <summary>The MariaDB text of one statement that is neither IF nor BEGIN...END.</summary>
        Public Function Translate(stmt As TSqlStatement) As String
            If TypeOf stmt Is ProcedureStatementBody Then Return TranslateProcedure(DirectCast(stmt, ProcedureStatementBody))
            Return Render(stmt)
        End Function

        ''' <summary>The condition of an IF, from the token after IF (ScriptDom's EXISTS predicate starts after its keyword).</summary>
        Public Function TranslatePredicate(ifStmt As IfStatement) As String
            Return Render(ifStmt.Predicate, ifStmt.FirstTokenIndex + 1)
        End Function

#Region " Token rendering "

        Private Class Edits
            Inherits TSqlFragmentVisitor
            Public Owner As TSqlTranslator
            Public Tables As New List(Of String)
            Public ReadOnly Replace As New Dictionary(Of Integer, String)
            Public ReadOnly Before As New Dictionary(Of Integer, String)
            Public ReadOnly After As New Dictionary(Of Integer, String)

            Public Sub Remove(fromToken As Integer, toToken As Integer)
                For i = fromToken To toToken
                    Replace(i) = String.Empty
                Next
            End Sub

            Public Sub AddBefore(token As Integer, text As String)
                Before(token) = If(Before.ContainsKey(token), Before(token), String.Empty) & text
            End Sub

            ' Inner fragments are visited after outer ones, so their closing text goes first.
            Public Sub AddAfter(token As Integer, text As String)
                After(token) = text & If(After.ContainsKey(token), After(token), String.Empty)
            End Sub

            Public Overrides Sub Visit(node As SchemaObjectName)
                ' dbo.name, [dbo].[name]: the MariaDB database is the catalog itself.
                If node.SchemaIdentifier IsNot Nothing AndAlso node.BaseIdentifier IsNot Nothing AndAlso
                    String.Equals(node.SchemaIdentifier.Value, "dbo", StringComparison.OrdinalIgnoreCase) Then
                    Remove(node.FirstTokenIndex, node.BaseIdentifier.FirstTokenIndex - 1)
                End If
            End Sub

            Public Overrides Sub Visit(node As DeleteSpecification)
                Dim stream = node.ScriptTokenStream
                Dim i = node.FirstTokenIndex + 1
                While i < node.LastTokenIndex AndAlso IsSpace(stream(i))
                    i += 1
                End While
                If stream(i).TokenType <> TSqlTokenType.From AndAlso node.Target IsNot Nothing Then
                    AddBefore(node.Target.FirstTokenIndex, "FROM ")
                End If
            End Sub

            Public Overrides Sub Visit(node As QuerySpecification)
                If node.TopRowFilter IsNot Nothing Then
                    Dim topExpr = node.TopRowFilter.Expression
                    While TypeOf topExpr Is ParenthesisExpression
                        topExpr = DirectCast(topExpr, ParenthesisExpression).Expression
                    End While
                    Remove(node.TopRowFilter.FirstTokenIndex, node.TopRowFilter.LastTokenIndex)
                    AddAfter(node.LastTokenIndex, " LIMIT " & Owner.Render(topExpr))
                End If
                ' "expr, *": MariaDB takes a bare * only first in the list.
                For i = 1 To node.SelectElements.Count - 1
                    Dim star = TryCast(node.SelectElements(i), SelectStarExpression)
                    If star IsNot Nothing AndAlso star.Qualifier Is Nothing AndAlso node.FromClause IsNot Nothing Then
                        Dim table = TryCast(node.FromClause.TableReferences(0), NamedTableReference)
                        If table IsNot Nothing Then
                            Dim name = If(table.Alias, table.SchemaObject.BaseIdentifier).Value
                            Replace(star.LastTokenIndex) = Quote(name) & ".*"
                        End If
                    End If
                Next
            End Sub

            Public Overrides Sub Visit(node As BinaryExpression)
                If node.BinaryExpressionType = BinaryExpressionType.Add AndAlso
                    (Owner.IsString(node.FirstExpression, Tables) OrElse Owner.IsString(node.SecondExpression, Tables)) Then
                    AddBefore(node.FirstTokenIndex, "CONCAT(")
                    For i = node.FirstExpression.LastTokenIndex + 1 To node.SecondExpression.FirstTokenIndex - 1
                        If node.ScriptTokenStream(i).TokenType = TSqlTokenType.Plus Then Replace(i) = "," : Exit For
                    Next
                    AddAfter(node.LastTokenIndex, ")")
                End If
            End Sub

            Public Overrides Sub Visit(node As SqlDataTypeReference)
                Dim mariaType = MariaDbType(node)
                If mariaType IsNot Nothing Then
                    Remove(node.FirstTokenIndex, node.LastTokenIndex)
                    Replace(node.FirstTokenIndex) = mariaType
                End If
            End Sub

            Public Overrides Sub Visit(node As ColumnDefinition)
                If node.IdentityOptions IsNot Nothing Then
                    Remove(node.IdentityOptions.FirstTokenIndex, node.IdentityOptions.LastTokenIndex)
                    Replace(node.IdentityOptions.FirstTokenIndex) = "AUTO_INCREMENT"
                End If
            End Sub
        End Class

        Private Class TableNames
            Inherits TSqlFragmentVisitor
            Public ReadOnly Names As New List(Of String)
            Public Overrides Sub Visit(node As NamedTableReference)
                Names.Add(node.SchemaObject.BaseIdentifier.Value)
            End Sub
        End Class

        Private Shared Function IsSpace(t As TSqlParserToken) As Boolean
            Return t.TokenType = TSqlTokenType.WhiteSpace OrElse t.TokenType = TSqlTokenType.SingleLineComment OrElse t.TokenType = TSqlTokenType.MultilineComment
        End Function

        Private Shared Function Quote(name As String) As String
            Return "`" & name.Replace("`", "``") & "`"
        End Function

        Private Function Render(fragment As TSqlFragment, Optional firstToken As Integer = -1) As String
            Dim names As New TableNames
            fragment.Accept(names)
            Dim e As New Edits With {.Owner = Me, .Tables = names.Names}
            fragment.Accept(e)
            Dim sb As New StringBuilder
            Dim stream = fragment.ScriptTokenStream
            Dim last = fragment.LastTokenIndex
            While last > fragment.FirstTokenIndex AndAlso (stream(last).TokenType = TSqlTokenType.Semicolon OrElse IsSpace(stream(last)))
                last -= 1
            End While
            For i = If(firstToken < 0, fragment.FirstTokenIndex, firstToken) To last
                If e.Before.ContainsKey(i) Then sb.Append(e.Before(i))
                If e.Replace.ContainsKey(i) Then
                    sb.Append(e.Replace(i))
                Else
                    sb.Append(TokenText(stream(i)))
                End If
                If e.After.ContainsKey(i) Then sb.Append(e.After(i))
            Next
            Return sb.ToString
        End Function

        Private Function TokenText(t As TSqlParserToken) As String
            Select Case t.TokenType
                Case TSqlTokenType.QuotedIdentifier
                    Dim inner = t.Text.Substring(1, t.Text.Length - 2)
                    Return Quote(If(t.Text.StartsWith("["), inner.Replace("]]", "]"), inner.Replace("""""", """")))
                Case TSqlTokenType.SingleLineComment, TSqlTokenType.MultilineComment
                    Return " "
                Case TSqlTokenType.Variable
                    If t.Text.StartsWith("@@") Then Return t.Text
                    If _procVariables IsNot Nothing Then Return Quote(t.Text)
                    Dim known = If(_params IsNot Nothing, _params.Keys.FirstOrDefault(Function(k) String.Equals(k, t.Text, StringComparison.OrdinalIgnoreCase)), Nothing)
                    If known Is Nothing Then Throw New TdsError(137, 15, String.Format("Must declare the scalar variable ""{0}"".", t.Text))
                    Return known
            End Select
            Return t.Text
        End Function

#End Region

#Region " Types "

        ''' <summary>True when SQL Server would take the + of this expression as a string join.</summary>
        Private Function IsString(expr As ScalarExpression, tables As IList(Of String)) As Boolean
            If TypeOf expr Is StringLiteral Then Return True
            If TypeOf expr Is ParenthesisExpression Then Return IsString(DirectCast(expr, ParenthesisExpression).Expression, tables)
            Dim bin = TryCast(expr, BinaryExpression)
            If bin IsNot Nothing Then
                Return bin.BinaryExpressionType = BinaryExpressionType.Add AndAlso (IsString(bin.FirstExpression, tables) OrElse IsString(bin.SecondExpression, tables))
            End If
            Dim var = TryCast(expr, VariableReference)
            If var IsNot Nothing Then
                If _procVariables IsNot Nothing Then
                    Return _procVariables.ContainsKey(var.Name) AndAlso _procVariables(var.Name)
                End If
                Dim key = If(_params, New Dictionary(Of String, Object)).Keys.FirstOrDefault(Function(k) String.Equals(k, var.Name, StringComparison.OrdinalIgnoreCase))
                Return key IsNot Nothing AndAlso TypeOf _params(key) Is String
            End If
            Dim col = TryCast(expr, ColumnReferenceExpression)
            If col IsNot Nothing AndAlso col.MultiPartIdentifier IsNot Nothing Then
                Return _isStringColumn(tables, col.MultiPartIdentifier.Identifiers.Last.Value)
            End If
            Dim cast = TryCast(expr, CastCall)
            If cast IsNot Nothing Then Return IsStringType(cast.DataType)
            Dim conv = TryCast(expr, ConvertCall)
            If conv IsNot Nothing Then Return IsStringType(conv.DataType)
            Return False
        End Function

        Private Shared Function IsStringType(type As DataTypeReference) As Boolean
            Dim sqlType = TryCast(type, SqlDataTypeReference)
            If sqlType Is Nothing Then Return False
            Select Case sqlType.SqlDataTypeOption
                Case SqlDataTypeOption.Char, SqlDataTypeOption.NChar, SqlDataTypeOption.VarChar, SqlDataTypeOption.NVarChar, SqlDataTypeOption.Text, SqlDataTypeOption.NText
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>The MariaDB type for a SQL Server type, or Nothing to keep it as written.</summary>
        Private Shared Function MariaDbType(type As SqlDataTypeReference) As String
            Dim size As Integer = -1
            If type.Parameters.Count > 0 AndAlso Not TypeOf type.Parameters(0) Is MaxLiteral Then
                size = Integer.Parse(type.Parameters(0).Value)
            End If
            Dim isMax = type.Parameters.Count > 0 AndAlso TypeOf type.Parameters(0) Is MaxLiteral
            Select Case type.SqlDataTypeOption
                Case SqlDataTypeOption.NVarChar, SqlDataTypeOption.VarChar
                    Return If(isMax OrElse size > 1024, "LONGTEXT", String.Format("VARCHAR({0})", If(size < 0, 1, size)))
                Case SqlDataTypeOption.NChar, SqlDataTypeOption.Char
                    Return String.Format("CHAR({0})", If(size < 0, 1, size))
                Case SqlDataTypeOption.NText, SqlDataTypeOption.Text
                    Return "LONGTEXT"
                Case SqlDataTypeOption.Image
                    Return "LONGBLOB"
                Case SqlDataTypeOption.VarBinary
                    Return If(isMax, "LONGBLOB", String.Format("VARBINARY({0})", If(size < 0, 1, size)))
                Case SqlDataTypeOption.Bit
                    Return "TINYINT(1)"
                Case SqlDataTypeOption.TinyInt
                    Return "TINYINT UNSIGNED"
                Case SqlDataTypeOption.DateTime, SqlDataTypeOption.SmallDateTime, SqlDataTypeOption.DateTime2
                    Return "DATETIME(3)"
                Case SqlDataTypeOption.Money
                    Return "DECIMAL(19,4)"
                Case SqlDataTypeOption.Float
                    Return "DOUBLE"
                Case SqlDataTypeOption.Real
                    Return "FLOAT"
                Case SqlDataTypeOption.UniqueIdentifier
                    Return "CHAR(36)"
                Case SqlDataTypeOption.Rowversion, SqlDataTypeOption.Timestamp
                    ' Changes with every write of the row, as SQL Server's row version does.
                    Return "TIMESTAMP(6) DEFAULT CURRENT_TIMESTAMP(6) ON UPDATE CURRENT_TIMESTAMP(6)"
            End Select
            Return Nothing
        End Function

#End Region

#Region " Procedures "

        ''' <summary>
        ''' CREATE/ALTER PROCEDURE as a MariaDB procedure: @parameters become IN or INOUT `@name`
        ''' parameters, and IF/ELSE and BEGIN...END become MariaDB's compound statements.
        ''' </summary>
        Private Function TranslateProcedure(proc As ProcedureStatementBody) As String
            _procVariables = New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
            Try
                Dim sb As New StringBuilder(If(TypeOf proc Is CreateProcedureStatement AndAlso Not TypeOf proc Is CreateOrAlterProcedureStatement, "CREATE PROCEDURE ", "CREATE OR REPLACE PROCEDURE "))
                sb.Append(Quote(proc.ProcedureReference.Name.BaseIdentifier.Value)).Append(" (")
                For i = 0 To proc.Parameters.Count - 1
                    Dim p = proc.Parameters(i)
                    _procVariables(p.VariableName.Value) = IsStringType(p.DataType)
                    If i > 0 Then sb.Append(", ")
                    sb.Append(If(p.Modifier = ParameterModifier.Output, "INOUT ", "IN ")).Append(Quote(p.VariableName.Value)).Append(" "c).Append(Render(p.DataType))
                Next
                sb.Append(") BEGIN ")
                For Each s In proc.StatementList.Statements
                    sb.Append(ProcStatement(s)).Append("; ")
                Next
                Return sb.Append("END").ToString
            Finally
                _procVariables = Nothing
            End Try
        End Function

        Private Function ProcStatement(stmt As TSqlStatement) As String
            Dim ifStmt = TryCast(stmt, IfStatement)
            If ifStmt IsNot Nothing Then
                Dim text = "IF " & TranslatePredicate(ifStmt) & " THEN " & ProcStatement(ifStmt.ThenStatement) & "; "
                If ifStmt.ElseStatement IsNot Nothing Then text &= "ELSE " & ProcStatement(ifStmt.ElseStatement) & "; "
                Return text & "END IF"
            End If
            Dim block = TryCast(stmt, BeginEndBlockStatement)
            If block IsNot Nothing Then
                Return "BEGIN " & String.Concat(block.StatementList.Statements.Select(Function(s) ProcStatement(s) & "; ")) & "END"
            End If
            If TypeOf stmt Is PredicateSetStatement Then Return "BEGIN END" ' SET NOCOUNT and the like
            Dim declaration = TryCast(stmt, DeclareVariableStatement)
            If declaration IsNot Nothing Then
                For Each d In declaration.Declarations
                    _procVariables(d.VariableName.Value) = IsStringType(d.DataType)
                Next
            End If
            Return Render(stmt)
        End Function

#End Region

    End Class

End Namespace
