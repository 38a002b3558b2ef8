using System;
using System.Data;
using System.Data.OleDb;
using System.IO;
using System.Reflection;

namespace MatLibDBConverter
{
    class Program
    {

        static void Main(string[] args)
        {
            // This exception is not caught, unlike failures inside the conversion, which are only
            // printed.
            if (args.Length < 2)
            {
                throw new ArgumentException("Application must be called with the source and destination database names.");
            }

            string sourcepath = args[0];
            string destpath = args[1];

            try
            {
                UpgradeTable(sourcepath, destpath);
            }
            catch (Exception ex)
            {
                // Errors such as a source file that cannot be opened are printed here. The process
                // still ends normally afterwards.
                Console.WriteLine(ex);
            }
        }

        /// <summary>
        /// Copies all the Tables from the old MDB File to the New File 
        /// </summary>
        /// <param name="matMDBFilePath"> The Path to the original MDB Materials File </param>
        /// <param name="updatedMDBFilePath"> The Path to the New MDB Material File, where the Materials content must be copied to</param>
        private static void UpgradeTable(string matMDBFilePath, string updatedMDBFilePath)
        {
            //build connection string path into the original MDB Materials File
            string connectionString = GetMSAccess97ConnectionString(matMDBFilePath);
            
            
            //use an OLE DB Connection to connect to the Materials DB, identified by connectionString
            using (OleDbConnection connection = new OleDbConnection(connectionString))
            {
                //Open the Connection
                connection.Open();
                //and create a command which we then use to execute actions 
                OleDbCommand command = connection.CreateCommand();
                //Copy all tables from the mdb to MDB
                foreach (DataRow dr in connection.GetSchema("Tables").Rows)
                {

                    // A DBNull name turns into an empty string here rather than throwing.
                    string tableName = dr["TABLE_NAME"].ToString().Trim();
                    // The match is case-sensitive, so only names starting with exactly "MSys" are
                    // skipped.
                    if (tableName.StartsWith("MSys")) // no need to try to move system tables in case they are not editable
                    { continue; }

                    try
                    {
                        // The [;Database=path] prefix makes the DROP act on the destination file
                        // through the source connection. This must run before the SELECT INTO,
                        // because SELECT INTO fails when the target table already exists. A
                        // failure here is swallowed, so a table missing from the destination is
                        // not an error.
                        command.CommandText = "DROP TABLE [;Database=" + updatedMDBFilePath + "].[" + tableName + "]";
                        command.ExecuteNonQuery();
                    }
                    catch (Exception)
                    {
                        //no problem, table could not be deleted as it does not exist yet!
                    }


                    //press forward if columns exist in tables.... Need to skip Tables without columns
                    try
                    {
                        // If the columns schema has no COLUMN_NAME column, the indexer returns
                        // null and reading Ordinal throws. That sends this table to the error log
                        // instead of copying it.
                        DataTable columns = connection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, new object[] { null, null, tableName });
                        int columnNameOrdinal = columns.Columns["COLUMN_NAME"].Ordinal;
                        
                        // SELECT INTO with IN 'path' creates the table in the destination file and
                        // copies every row from the source table. Single quotes in the path are
                        // doubled to keep it inside the literal, so a path like O'Brien.mdb
                        // becomes O''Brien.mdb.
                        command.CommandText = "SELECT * INTO [" + tableName + "] IN '" +
                                              updatedMDBFilePath.Replace("'", "''") + "' FROM [" + tableName + "];";
                        command.ExecuteNonQuery();
                    }
                    catch (Exception ex)
                    {
                        // The log sits in the destination's directory and is appended to, so
                        // earlier runs are kept. If the destination path has no directory part,
                        // the log is written relative to the current directory.
                        using (StreamWriter w = File.AppendText(Path.Combine(Path.GetDirectoryName(updatedMDBFilePath), "error.log")))
                        {
                            w.WriteLine(DateTime.Now.ToLongDateString() + " " + DateTime.Now.ToLongTimeString() + " ");
                            w.WriteLine(" " + matMDBFilePath + " Conversion error on Table " + tableName +" :");
                            w.WriteLine("  :" + ex.Message);
                            w.WriteLine("-------------------------------");
                        }
                    }
                }
              
            }
        }


        /// <summary>
        /// Creates the Query to Match the Database of X5 in a flat Version, where each table is
        /// matching the old hierarchy  (X4)
        /// Something goes wrong with the Query - Strings or the filters that are used to 
        /// refine the table. X5 won't read the table afterwards. 
        ///    
        /// </summary>
        /// <param name="matMDBFilePath"></param>
        /// <param name="updatedMDBFilePath"></param>
        private static void MigrateTable(string matMDBFilePath, string updatedMDBFilePath)
        {
            //build connection string path into the original MDB Materials File
            string connectionString = GetMSAccess97ConnectionString(matMDBFilePath);
            string connectionString2 = GetMSAccessConnectionString(matMDBFilePath);

            //use an OLE DB Connection to connect to the Materials DB, identified by connectionString
            using (OleDbConnection connection = new OleDbConnection(connectionString))
            {
                //Open the Connection
                connection.Open();
                //and create a command which we then use to execute actions 
                OleDbCommand command = connection.CreateCommand();
                try
                {
                    // No database qualifier is given, so this drops the table from the source file
                    // opened by this connection.
                    command.CommandText = "DROP TABLE matlibMigrate";
                    command.ExecuteNonQuery();
                }
                catch (Exception)
                {
                    //no problem, table could not be deleted as it does not exist yet!
                }

                //SQL Query pulling it together to one flat Table, identical to the New X5 Hierarchie



                try
                {
                    DataSet source = new DataSet();

                    // The inner joins leave out any SFTABLE row whose MATINDEX or CLASSINDEX has
                    // no match in the joined table.
                    OleDbDataAdapter dataAdapter = new OleDbDataAdapter("SELECT \r\n" +
                        "        CLASSTABLE.CLASSNAME AS ClassName, SFTABLE.MATINDEX AS MATINDEX, ToolName, OpIndex, MatIndex, Class, SFTABLE.ClassIndex AS ClassIndex, RowData, ColData, SFData, Name1, Name2, Name3, Name4, Description, Density, HPTurn, HPDrill, HPMill \r\n" +
                        "        FROM ((SFTABLE \r\n" +
                        "        INNER JOIN MATTABLE ON SFTABLE.MATINDEX = MATTABLE.MATINDEX )\r\n" +
                        "        INNER JOIN CLASSTABLE ON SFTABLE.CLASSINDEX = CLASSTABLE.CLASSINDEX)\r\n" +
                        "        ORDER By Name1;", connectionString);
                    // A single SELECT fills exactly one table, which is read back as Tables[0].
                    dataAdapter.Fill(source);


                    //Now to iterate
                    foreach (DataRow dr in source.Tables[0].Rows)
                    {
                    }

                }
                catch (Exception ex)
                {
                    using (StreamWriter w = File.AppendText(Path.Combine(Path.GetDirectoryName(updatedMDBFilePath), "error.log")))
                    {
                        w.WriteLine(DateTime.Now.ToLongDateString() + " " + DateTime.Now.ToLongTimeString() + " ");
                        w.WriteLine(" " + matMDBFilePath + " Conversion error on Table matlibMigrate :");
                        w.WriteLine("  :" + ex.Message);
                        w.WriteLine("-------------------------------");
                    }
                }
            }

        }

        private static string GetMSAccessConnectionString(string dbPath)
        {
            if (!Path.IsPathRooted(dbPath))
            {
                dbPath = Path.Combine(GetDLLBaseDir(), dbPath);
            }

            // ACE 12.0 is a separate provider that must be installed on its own; Jet is not a
            // substitute.
            return "Provider=Microsoft.ACE.OLEDB.12.0;" +
                   "Data Source='" + dbPath + "';";
        }

        private static string GetMSAccess97ConnectionString(string dbPath)
        {
            // A relative source path is resolved against the executable's directory, not the
            // current working directory.
            if (!Path.IsPathRooted(dbPath))
            {
                dbPath = Path.Combine(GetDLLBaseDir(), dbPath);
            }

            // The Jet 4.0 provider is only available to 32-bit processes.
            return "Provider=Microsoft.Jet.OLEDB.4.0;" +
           "Data Source='" + dbPath + "';";
        }

        private static string GetDLLBaseDir()
        {
            return Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
        }
    }
}
