Imports System.Data
Imports System.Data.SqlClient
Imports Xunit

''' <summary>One stand-in with Shop.sql for the tests of a class.</summary>
Public Class ShopDatabase
    Inherits SqlStandIn

    Public Sub New()
        MyBase.New("Shop", IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ShopDatabase).Assembly.Location), "Shop.sql"))
    End Sub
End Class

''' <summary>The stand-in through Mono's real SqlClient, as the programs call it.</summary>
Public Class StandInTests
    Implements IClassFixture(Of ShopDatabase)

    Private ReadOnly Shop As ShopDatabase

    Public Sub New(db As ShopDatabase)
        Shop = db
    End Sub

    Private Function Open() As SqlConnection
        Dim c As New SqlConnection(Shop.ConnectionString)
        c.Open()
        Return c
    End Function

    ' Calls AddItem the way the loaders call their procedures; returns the command for its parameters.
    Private Shared Function AddItem(c As SqlConnection, name As String, added As Date) As SqlCommand
        Dim cmd As New SqlCommand("AddItem", c) With {.CommandType = CommandType.StoredProcedure}
        cmd.Parameters.Add("@ItemName", SqlDbType.VarChar, 50).Value = name
        cmd.Parameters.Add("@Price", SqlDbType.Float).Value = 1.25
        cmd.Parameters.Add("@Added", SqlDbType.DateTime).Value = added
        cmd.Parameters.Add("@ItemNbr", SqlDbType.BigInt).Direction = ParameterDirection.Output
        cmd.Parameters.Add("@Result", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
        cmd.ExecuteNonQuery()
        Return cmd
    End Function

    <Fact>
    Public Sub ProcedureGivesNewKeyAsOutputAndStatusAsReturnValue()
        Using c As SqlConnection = Open()
            Dim first As SqlCommand = AddItem(c, "Pen", #3/1/2024#)
            Dim second As SqlCommand = AddItem(c, "Ink", #3/1/2024#)
            Assert.Equal(0, first.Parameters("@Result").Value)
            Assert.IsType(Of Long)(first.Parameters("@ItemNbr").Value)
            Assert.Equal(CLng(first.Parameters("@ItemNbr").Value) + 1, second.Parameters("@ItemNbr").Value)
            ' The IF ... RETURN 1 branch: nothing inserted, the output stays NULL.
            Dim refused As SqlCommand = AddItem(c, "", #3/1/2024#)
            Assert.Equal(1, refused.Parameters("@Result").Value)
            Assert.Equal(DBNull.Value, refused.Parameters("@ItemNbr").Value)
        End Using
    End Sub

    <Fact>
    Public Sub ParameterisedSelectReadsColumnsByNameAndLoadsADataTable()
        Using c As SqlConnection = Open()
            AddItem(c, "Cup", #3/5/2024 10:11:12 AM#)
            Dim cmd As New SqlCommand("Select ItemNbr, ItemName, Price, Added, Stock From Items Where ItemName = @Name", c)
            cmd.Parameters.Add("@Name", SqlDbType.VarChar, 50).Value = "cup"
            Using r As SqlDataReader = cmd.ExecuteReader()
                Assert.True(r.HasRows)
                Assert.True(r.Read())
                Assert.Equal("Cup", r("ItemName"))
                Assert.Equal(1.25, r("Price"))
                Assert.Equal(#3/5/2024 10:11:12 AM#, r("Added"))
                Assert.Equal(DBNull.Value, r("Stock"))
                ' A new connection adds a row while this reader is still open, as the AccessLog loader does.
                Using c2 As SqlConnection = Open()
                    AddItem(c2, "Cup", #3/6/2024#)
                End Using
                Assert.False(r.Read())
            End Using
            Dim proc As New SqlCommand("ItemsNamed", c) With {.CommandType = CommandType.StoredProcedure}
            proc.Parameters.Add("@ItemName", SqlDbType.VarChar, 50).Value = "Cup"
            Dim dt As New DataTable
            Using r As SqlDataReader = proc.ExecuteReader()
                dt.Load(r)
            End Using
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal({GetType(Long), GetType(String), GetType(Double), GetType(Date), GetType(Integer)},
                         dt.Columns.Cast(Of DataColumn)().Select(Function(col) col.DataType).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub TopQueryAndConvertedDateSelectTheRightRows()
        Using c As SqlConnection = Open()
            For Each d As Date In {#3/1/2024 8:00:00 AM#, #3/3/2024 9:30:00 AM#, #3/2/2024 7:15:45 PM#}
                AddItem(c, "Box", d)
            Next
            Dim top As New SqlCommand("SELECT TOP 2 Added FROM Items WHERE ItemName = 'Box' ORDER BY Added DESC", c)
            Dim got As New List(Of Date)
            Using r As SqlDataReader = top.ExecuteReader()
                While r.Read()
                    got.Add(r.GetDateTime(0))
                End While
            End Using
            Assert.Equal({#3/3/2024 9:30:00 AM#, #3/2/2024 7:15:45 PM#}, got.ToArray())
            ' The duplicate-extract check: a date inlined as CONVERT(DATETIME, '...', 102) finds the row stored from a DateTime parameter.
            Dim dup As New SqlCommand("Select ItemNbr From Items Where (ItemName = @Name ) AND (Added = CONVERT(DATETIME, '2024-03-02 19:15:45', 102))", c)
            dup.Parameters.Add("@Name", SqlDbType.VarChar, 50).Value = "Box"
            Using r As SqlDataReader = dup.ExecuteReader()
                Assert.True(r.HasRows)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ErrorsComeAsSqlExceptionAndTheConnectionStaysUsable()
        Using c As SqlConnection = Open()
            Dim missing As New SqlCommand("NoSuchProcedure", c) With {.CommandType = CommandType.StoredProcedure}
            Assert.Equal(2812, Assert.Throws(Of SqlException)(Sub() missing.ExecuteNonQuery()).Number)
            Dim bad As New SqlCommand("SELECT NoSuchColumn FROM Items", c)
            Assert.Throws(Of SqlException)(Sub() bad.ExecuteReader().Close())
            Dim count As New SqlCommand("SELECT COUNT(*) FROM Items WHERE ItemName = 'Nothing here'", c)
            Assert.Equal(0, count.ExecuteScalar())
        End Using
    End Sub
End Class
