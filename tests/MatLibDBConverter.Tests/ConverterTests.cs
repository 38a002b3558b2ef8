/*
 * Runs the MatLibDBConverter program's entry point on SQLite files in a temporary folder that the
 * constructor creates and Dispose deletes. The source holds MATTABLE and CLASSTABLE with rows,
 * plus an MSysObjects table that must not reach the destination. The results are read back from
 * the destination through Sql.
 */
using System;
using System.Data.SQLite;
using System.IO;
using System.Reflection;
using Xunit;

namespace MatLibDBConverter.Tests
{
    public class ConverterTests : IDisposable
    {
        /// <summary>
        /// xUnit makes a new instance for each test, so every test gets its own folder and files.
        /// </summary>
        readonly string dir = Path.Combine(Path.GetTempPath(), "matlib-" + Guid.NewGuid().ToString("N"));
        readonly string source;
        readonly string dest;

        public ConverterTests()
        {
            Directory.CreateDirectory(dir);
            source = Path.Combine(dir, "source.db");
            dest = Path.Combine(dir, "dest.db");
            Sql(source, "CREATE TABLE MATTABLE (MATINDEX INTEGER, Name1 VARCHAR(50), Density DOUBLE);" +
                        "INSERT INTO MATTABLE VALUES (1, 'Steel', 7.85), (2, 'Brass', 8.5), (3, 'Aluminium', 2.7);" +
                        "CREATE TABLE CLASSTABLE (CLASSINDEX INTEGER, CLASSNAME TEXT);" +
                        "INSERT INTO CLASSTABLE VALUES (1, 'Metals'), (2, 'Plastics');" +
                        "CREATE TABLE MSysObjects (Id INTEGER, Name TEXT); INSERT INTO MSysObjects VALUES (1, 'x');");
        }

        public void Dispose()
        {
            Directory.Delete(dir, true);
        }

        /// <summary>
        /// Opens a connection for each statement and returns the first column of the first row, or
        /// null; SQLite creates the file if it is missing.
        /// </summary>
        static object Sql(string file, string sql)
        {
            using (var connection = new SQLiteConnection("Data Source=" + file))
            {
                connection.Open();
                using (var command = new SQLiteCommand(sql, connection))
                {
                    return command.ExecuteScalar();
                }
            }
        }

        /// <summary>
        /// Calls the entry point by reflection and rethrows the inner exception, so an assertion
        /// sees the exception type the program itself throws.
        /// </summary>
        static void Main(params string[] args)
        {
            try
            {
                Assembly.Load("MatLibDBConverter").EntryPoint.Invoke(null, new object[] { args });
            }
            catch (TargetInvocationException ex)
            {
                throw ex.InnerException;
            }
        }

        string Tables(string file)
        {
            // Table names in sorted order, joined with commas, for example "CLASSTABLE,MATTABLE".
            return (string)Sql(file, "SELECT group_concat(name, ',') FROM (SELECT name FROM sqlite_master WHERE type = 'table' ORDER BY name)");
        }

        [Fact]
        public void CopiesEveryTableButTheSystemOnesWithTheirRows_AlsoOverAnEarlierCopy()
        {
            // Opening the destination creates it as an empty file, so the first run writes into a
            // file that already exists.
            Sql(dest, "VACUUM");

            // The second run converts over the first copy and must leave the same tables and rows:
            // CLASSTABLE must still count 2, not 4.
            for (int run = 0; run < 2; run++)
            {
                Main(source, dest);

                Assert.Equal("CLASSTABLE,MATTABLE", Tables(dest));
                Assert.Equal("Steel,Brass,Aluminium", Sql(dest, "SELECT group_concat(Name1, ',') FROM MATTABLE"));
                Assert.Equal(7.85, Sql(dest, "SELECT Density FROM MATTABLE WHERE MATINDEX = 1"));
                Assert.Equal(2L, Sql(dest, "SELECT count(*) FROM CLASSTABLE"));
            }
            // A run without errors leaves no error.log beside the destination.
            Assert.False(File.Exists(Path.Combine(dir, "error.log")));
        }

        [Fact]
        public void ATableTheCopyFailsOnIsLoggedBesideTheDestinationAndTheOthersAreCopied()
        {
            // A view of the same name in the destination is not dropped, so the copy cannot make the table.
            Sql(dest, "CREATE VIEW CLASSTABLE AS SELECT 1 AS CLASSINDEX");

            Main(source, dest);

            // error.log is written in the destination's folder and names the source file and the
            // failed table, while MATTABLE is still copied with all three rows.
            string log = File.ReadAllText(Path.Combine(dir, "error.log"));
            Assert.Contains(source + " Conversion error on Table CLASSTABLE", log);
            Assert.DoesNotContain("MATTABLE", log);
            Assert.Equal(3L, Sql(dest, "SELECT count(*) FROM MATTABLE"));
        }

        [Fact]
        public void FewerThanTwoArgumentsThrow()
        {
            // With only a source path the program throws ArgumentException, which Main passes on
            // unwrapped.
            Assert.Throws<ArgumentException>(() => Main(source));
        }
    }
}
