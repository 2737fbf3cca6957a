/*
 * Wraps MySQL access in static helpers that share one default connection string. ReadData copies a
 * query result into a new DataTable, and ExecuteAction runs a non-query and returns its row count.
 * GetDBAdapter builds an adapter whose insert, update and delete commands come either from the
 * caller, typically built with CreateNewCommand from ParameterInfo entries, or from a command
 * builder working off the select statement. CorrectData rewrites chosen columns of a table in
 * place using Charc or its inverse, RCharc.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using MySql.Data.MySqlClient;

/// <summary>
/// The overloads without a connection string argument read ConnectionString, so it must be set
/// before any of them is called.
/// </summary>
public class DBStorage
{
    // DB connection string
    public static string ConnectionString = "";

    // Parameter type info class
    public class ParameterInfo
    {
        // Parameter type
        public MySqlDbType ParamType { get; set; }
        // Parameter size
        public int ParamSize { get; set; }
        // Parameter source column
        public string SourceColumn { get; set; }

        /// <summary>
        /// Holds the type, size and source column that CreateNewCommand passes to each parameter it
        /// adds.
        /// </summary>
        public ParameterInfo(MySqlDbType _ParamType, int _ParamSize, string _SourceColumn)
        {
            ParamType = _ParamType;
            ParamSize = _ParamSize;
            SourceColumn = _SourceColumn;
        }
    }

    //_____________________________________________________________________________________________________________________

    // Create ADO.NET datatable and read data from database
    public static DataTable ReadData(string Statement, string TableName = "Result")
    {
        // Delegates to the overload below with the shared ConnectionString.
        return DBStorage.ReadData(ConnectionString, Statement, TableName);
    }

    // Create ADO.NET datatable and read data from database
    public static DataTable ReadData(string ConnString, string Statement, string TableName = "Result")
    {
        if (String.IsNullOrWhiteSpace(Statement))
        {
            throw new System.ArgumentException("SQL statement is empty!");
        }

        // Disposed when the method leaves, by a return or an exception alike.
        using var objConn = new MySqlConnection(ConnString);
        using var objCmd = new MySqlCommand(Statement, objConn);
        objConn.Open();
        using var objDr = objCmd.ExecuteReader();

        // The table is built by hand rather than filled by an adapter. Each reader field becomes a
        // column with the reader's name and .NET type, so a query returning 3 fields yields
        // columns at indexes 0, 1 and 2.
        var objResult = new DataTable(TableName);

        // Add columns
        for (var intCol = 0; intCol <= objDr.FieldCount - 1; intCol++)
        {
            objResult.Columns.Add(objDr.GetName(intCol), objDr.GetFieldType(intCol));
        }

        // Add rows
        if (objDr.HasRows)
        {
            while (objDr.Read())
            {
                var objRow = objResult.NewRow();
                for (var intCol = 0; intCol <= objResult.Columns.Count - 1; intCol++)
                {
                    // SQL NULLs arrive as DBNull and are stored unchanged.
                    objRow[intCol] = objDr.GetValue(intCol);
                }
                objResult.Rows.Add(objRow);
            }
        }

        objConn.Close();

        return objResult;
    }

    // Execute SQL OTHER THAN SELECT (performs actions) and return number of affected rows
    // WARNING: Without try-catch
    public static int ExecuteAction(string Statement)
    {
        using var objConn = new MySqlConnection(ConnectionString);
        using var objCmd = new MySqlCommand(Statement, objConn);
        objConn.Open();
        // The count comes from ExecuteNonQuery. Exceptions from Open or the statement reach the
        // caller after the using declarations dispose the command and connection.
        var intRows = objCmd.ExecuteNonQuery();
        objConn.Close();

        return intRows;
    }

    // Get TableAdapter-like Data Adapter object
    public static DbDataAdapter GetDBAdapter(string Statement, DbCommand InsertCommand = null, DbCommand UpdateCommand = null, DbCommand DeleteCommand = null)
    {
        // Delegates to the overload below with the shared ConnectionString.
        return DBStorage.GetDBAdapter(ConnectionString, Statement, InsertCommand, UpdateCommand, DeleteCommand);
    }

    // Get TableAdapter-like Data Adapter object
    public static DbDataAdapter GetDBAdapter(string ConnString, string Statement, DbCommand InsertCommand = null, DbCommand UpdateCommand = null, DbCommand DeleteCommand = null)
    {
        // The connection is opened but not disposed here, so it stays with the returned adapter
        // and is reachable through its SelectCommand.
        var objConn = new MySqlConnection(ConnString);

        objConn.Open();

        var objAdapter = new MySqlDataAdapter(Statement, objConn);
        // The builder derives insert, update and delete SQL from the select statement. It is only
        // asked for a command where the caller supplied none.
        var objCmdBuilder = new MySqlCommandBuilder(objAdapter);

        if (InsertCommand == null)
        {
            objAdapter.InsertCommand = objCmdBuilder.GetInsertCommand();
        }
        else
        {
            // Because of the as cast, a command that is not a MySqlCommand leaves this slot null
            // rather than throwing; the same holds for update and delete.
            objAdapter.InsertCommand = InsertCommand as MySqlCommand;
        }

        if (UpdateCommand == null)
        {
            objAdapter.UpdateCommand = objCmdBuilder.GetUpdateCommand();
        }
        else
        {
            objAdapter.UpdateCommand = UpdateCommand as MySqlCommand;
        }

        if (DeleteCommand == null)
        {
            objAdapter.DeleteCommand = objCmdBuilder.GetDeleteCommand();
        }
        else
        {
            objAdapter.DeleteCommand = DeleteCommand as MySqlCommand;
        }

        return objAdapter;
    }

    // Create new command
    public static DbCommand CreateNewCommand(string SQL, ref Dictionary<string, ParameterInfo> Parameters)
    {
        // The command is created without a connection.
        MySqlCommand objNewCommand = new MySqlCommand(SQL);

        foreach (var pair in Parameters)
        {
            // Each dictionary key becomes the parameter name. SourceColumn ties the parameter to a
            // DataTable column, so an adapter update fills it from each row.
            objNewCommand.Parameters.Add(pair.Key, pair.Value.ParamType, pair.Value.ParamSize, pair.Value.SourceColumn);
        }

        return objNewCommand;
    }

    // Perform data correction on specificed columns
    public static void CorrectData(DataTable dtData, List<string> FieldsToCorrect, bool Reverse = false, bool AcceptChanges = true)
    {
        if (FieldsToCorrect == null)
        {
            return;
        }

        // Deleted rows are skipped because reading their current values throws.
        foreach (DataRow objRow in dtData.Rows)
        {
            if (objRow.RowState != DataRowState.Deleted)
            {
                for (int i = 0; i <= FieldsToCorrect.Count - 1; i++)
                {
                    // Each value is converted with ToString before mapping, so the column is
                    // always assigned a string.
                    objRow[FieldsToCorrect[i]] = Reverse ? RCharc(objRow[FieldsToCorrect[i]].ToString()) : Charc(objRow[FieldsToCorrect[i]].ToString());
                }
            }
        }

        if (AcceptChanges)
        {
            // AcceptChanges marks every row unchanged and drops rows already marked deleted. A
            // later adapter update then sends none of these corrections; passing false keeps the
            // rows modified.
            dtData.AcceptChanges();
        }
    }

    // For correcting old symbols (after changing to Unicode)
    public static string Charc(string s)
    {
        // Eighteen single-character replacements are applied in order, upper and lower case in
        // pairs. Characters outside the set pass through unchanged.
        s = s.Replace("Ð", "Š");
        s = s.Replace("ð", "š");
        s = s.Replace("È", "Č");
        s = s.Replace("è", "č");
        s = s.Replace("Ë", "Ė");
        s = s.Replace("ë", "ė");
        s = s.Replace("Û", "Ū");
        s = s.Replace("û", "ū");
        s = s.Replace("Æ", "Ę");
        s = s.Replace("æ", "ę");
        s = s.Replace("Þ", "Ž");
        s = s.Replace("þ", "ž");
        s = s.Replace("Ø", "Ų");
        s = s.Replace("ø", "ų");
        s = s.Replace("Á", "Į");
        s = s.Replace("á", "į");
        s = s.Replace("À", "Ą");
        s = s.Replace("à", "ą");
        return s;
    }

    // For correcting errors in the past (reverse of Charc function)
    public static string RCharc(string s)
    {
        // Applies the same eighteen pairs in the opposite direction. A string that already held
        // target characters before Charc will not come back exactly as it was.
        s = s.Replace("Š", "Ð");
        s = s.Replace("š", "ð");
        s = s.Replace("Č", "È");
        s = s.Replace("č", "è");
        s = s.Replace("Ė", "Ë");
        s = s.Replace("ė", "ë");
        s = s.Replace("Ū", "Û");
        s = s.Replace("ū", "û");
        s = s.Replace("Ę", "Æ");
        s = s.Replace("ę", "æ");
        s = s.Replace("Ž", "Þ");
        s = s.Replace("ž", "þ");
        s = s.Replace("Ų", "Ø");
        s = s.Replace("ų", "ø");
        s = s.Replace("Į", "Á");
        s = s.Replace("į", "á");
        s = s.Replace("Ą", "À");
        s = s.Replace("ą", "à");
        return s;
    }
}
