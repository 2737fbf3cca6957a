/*
 * Tests DBStorage against a live MySQL database named by the REGISTRAS_TEST_DB environment
 * variable. xUnit builds a new instance for each test, so the constructor resets dbstorage_test to
 * the same two rows every time: id 1 holds text and a number, and id 2 holds only NULLs. The tests
 * cover reading, plain statements, adapters and the letter conversions.
 */
using System;
using System.Collections.Generic;
using System.Data;
using MySql.Data.MySqlClient;
using Xunit;

// DBStorage's public calls, against the test database (REGISTRAS_TEST_DB) on a table of their own.
public class DBStorageTests
{
    /// <summary>
    /// Used directly by the overloads that take their own connection string. Tests that replace
    /// DBStorage.ConnectionString therefore do not affect these reads.
    /// </summary>
    static readonly string Connection = Environment.GetEnvironmentVariable("REGISTRAS_TEST_DB");
    static readonly List<string> Names = new List<string> { "pavad" };

    public DBStorageTests()
    {
        DBStorage.ConnectionString = Connection;
        DBStorage.ExecuteAction("CREATE TABLE IF NOT EXISTS dbstorage_test (id INT PRIMARY KEY, pavad VARCHAR(50), kiekis INT)");
        DBStorage.ExecuteAction("DELETE FROM dbstorage_test");
        DBStorage.ExecuteAction("INSERT INTO dbstorage_test VALUES (1, 'Grąþtas', 5), (2, NULL, NULL)");
    }

    /// <summary>
    /// Returns the first column of every row in id order. It always reads through Connection, so it
    /// sees what was committed whatever the static string holds.
    /// </summary>
    static object[] Column(string name) =>
        Array.ConvertAll(DBStorage.ReadData(Connection, "SELECT " + name + " FROM dbstorage_test ORDER BY id", "Result").Select(), row => row[0]);

    [Fact]
    public void ReadDataTypesTheColumnsAndKeepsNulls()
    {
        var table = DBStorage.ReadData("SELECT id, pavad, kiekis FROM dbstorage_test ORDER BY id", "Irankiai");
        Assert.Equal("Irankiai", table.TableName);
        Assert.Equal(typeof(int), table.Columns["kiekis"].DataType);
        Assert.Equal(new object[] { 1, "Grąþtas", 5 }, table.Rows[0].ItemArray);
        Assert.Equal(new object[] { 2, DBNull.Value, DBNull.Value }, table.Rows[1].ItemArray);
    }

    [Fact]
    public void ReadDataTakesAConnectionStringOfItsOwnAndRefusesAnEmptyStatement()
    {
        // This host cannot be reached, so the read below can only succeed if it uses the string it
        // is given.
        DBStorage.ConnectionString = "server=nowhere.invalid";
        Assert.Equal(2, DBStorage.ReadData(Connection, "SELECT id FROM dbstorage_test", "Result").Rows.Count);
        Assert.Equal("SQL statement is empty!", Assert.Throws<ArgumentException>(() => DBStorage.ReadData(" \t")).Message);
    }

    [Fact]
    public void ExecuteActionReturnsTheRowsItChanged()
    {
        Assert.Equal(2, DBStorage.ExecuteAction("UPDATE dbstorage_test SET kiekis = 7"));
        Assert.Equal(new object[] { 7, 7 }, Column("kiekis"));
    }

    [Fact]
    public void AFailedStatementGivesItsConnectionBack()
    {
        // Pools of one connection each: one that is kept after a failure leaves the next call none.
        var readPool = Connection + "Max Pool Size=1;Connection Timeout=2;";
        // The two Connection Timeout values differ, so the read pool and the action pool are
        // separate. A connection that is never released makes the next call in that pool time out
        // after 2 or 3 seconds.
        DBStorage.ConnectionString = Connection + "Max Pool Size=1;Connection Timeout=3;";
        Assert.Throws<MySqlException>(() => DBStorage.ReadData(readPool, "SELECT * FROM no_such_table", "Result"));
        Assert.Single(DBStorage.ReadData(readPool, "SELECT 1", "Result").Rows);
        Assert.Throws<MySqlException>(() => DBStorage.ExecuteAction("DELETE FROM no_such_table"));
        Assert.Equal(2, DBStorage.ExecuteAction("UPDATE dbstorage_test SET kiekis = 1"));
    }

    [Fact]
    public void AdapterWithBuilderCommandsSavesInsertsUpdatesAndDeletes()
    {
        var adapter = DBStorage.GetDBAdapter("SELECT id, pavad, kiekis FROM dbstorage_test");
        var table = new DataTable();
        adapter.Fill(table);
        table.Rows[0]["kiekis"] = 9;
        table.Rows[1].Delete();
        table.Rows.Add(3, "Pjūklas", 1);
        adapter.Update(table);
        // Row 2 was deleted and row 3 was added with 1, so the column reads 9 then 1.
        Assert.Equal(new object[] { 9, 1 }, Column("kiekis"));
    }

    [Fact]
    public void AdapterTakesACommandMadeByCreateNewCommand()
    {
        var parameters = new Dictionary<string, DBStorage.ParameterInfo>
        {
            { "@pavad", new DBStorage.ParameterInfo(MySqlDbType.VarChar, 50, "pavad") },
            { "@id", new DBStorage.ParameterInfo(MySqlDbType.Int32, 0, "id") },
        };
        // Each ParameterInfo gives a MySQL type, a size and the source column that feeds the
        // parameter when a row is saved.
        var update = DBStorage.CreateNewCommand("UPDATE dbstorage_test SET pavad = UPPER(@pavad) WHERE id = @id", ref parameters);
        var adapter = DBStorage.GetDBAdapter("SELECT id, pavad FROM dbstorage_test", UpdateCommand: update);
        // The update runs on the same connection the adapter reads through.
        update.Connection = adapter.SelectCommand.Connection;
        var table = new DataTable();
        adapter.Fill(table);
        table.Rows[1]["pavad"] = "replaktukas";
        adapter.Update(table);
        // Row 1 is unchanged and is not sent, while row 2 goes from NULL to the text that UPPER
        // stores.
        Assert.Equal(new object[] { "Grąþtas", "REPLAKTUKAS" }, Column("pavad"));
    }

    [Fact]
    public void CorrectDataIsSavedOnlyWithoutAcceptChanges()
    {
        // The true pass runs first and leaves the database unchanged, so the false pass starts
        // from the same two rows.
        foreach (var accept in new[] { true, false })
        {
            var adapter = DBStorage.GetDBAdapter("SELECT id, pavad FROM dbstorage_test");
            var table = new DataTable();
            adapter.Fill(table);
            table.Rows[1].Delete();
            DBStorage.CorrectData(table, null);
            DBStorage.CorrectData(table, Names, false, accept);
            // The table holds the converted letter whichever way accept is set.
            Assert.Equal("Grąžtas", table.Rows[0]["pavad"]);
            adapter.Update(table);
            // With accept the rows are marked unchanged, so nothing is saved, not even the
            // deletion. Without it, both the edit and the deletion reach the database.
            Assert.Equal(accept ? new object[] { "Grąþtas", DBNull.Value } : new object[] { "Grąžtas" }, Column("pavad"));
        }
    }

    [Fact]
    public void CorrectDataReversedTurnsLettersBackAndNullsIntoEmptyText()
    {
        var table = DBStorage.ReadData("SELECT pavad FROM dbstorage_test ORDER BY id");
        table.Rows[0]["pavad"] = "Žąsis";
        DBStorage.CorrectData(table, Names, true);
        Assert.Equal(new object[] { "Þàsis", "" }, Array.ConvertAll(table.Select(), row => row[0]));
    }

    [Fact]
    public void CharcAndRCharcTurnTheEighteenLettersBothWays()
    {
        const string old = "ÐðÈèËëÛûÆæÞþØøÁáÀà x", lithuanian = "ŠšČčĖėŪūĘęŽžŲųĮįĄą x";
        Assert.Equal(lithuanian, DBStorage.Charc(old));
        Assert.Equal(old, DBStorage.RCharc(lithuanian));
        // Text that is already converted passes through unchanged, and so do the space and the x.
        Assert.Equal(lithuanian, DBStorage.Charc(lithuanian));
    }
}
