/*
 * Tests conCSV against a fresh temporary folder of Shift JIS CSV files. They cover SELECT queries
 * into DataTables with and without a header row, listing .csv names and header fields, single
 * updates through gfnc_blnTransaction, and grouped updates between gfnc_blnBeginTransaction and
 * gfnc_blnEndTransaction. SetUp gives each test its own folder and TearDown removes it, so a write
 * in one test never reaches another. Writes are checked by reading the file back as lines, and
 * failures are expected as null or false, not as exceptions.
 */
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using NUnit.Framework;

namespace ZenvaVex.Database.Tests
{
    public class conCSVTests
    {
        /// <summary>
        /// Fixtures are written and read back in this encoding, so the Japanese names in stock.csv
        /// match only if the code under test uses the same one.
        /// </summary>
        static readonly Encoding ShiftJis = Encoding.GetEncoding(932);
        string folder;

        [SetUp]
        public void MakeFolder()
        {
            folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(folder);
            // Every qty is numeric, which the qty > 2 filter and the inserted numbers rely on.
            File.WriteAllText(Path.Combine(folder, "sales.csv"), "item,qty\r\napple,3\r\npear,1\r\nplum,5\r\n", ShiftJis);
            // The first value is quoted because it holds a comma, and the second holds doubled
            // quotes; they should parse to 林檎, 赤 and a "b".
            File.WriteAllText(Path.Combine(folder, "stock.csv"), "名前,備考\r\n\"林檎, 赤\",\"a \"\"b\"\"\"\r\n", ShiftJis);
            // This is not a .csv file, so the file list must leave it out.
            File.WriteAllText(Path.Combine(folder, "notes.txt"), "x\r\n");
        }

        [TearDown]
        public void RemoveFolder()
        {
            Directory.Delete(folder, true);
        }

        string[] SalesLines()
        {
            return File.ReadAllLines(Path.Combine(folder, "sales.csv"), ShiftJis);
        }

        [Test]
        public void QueryReturnsTheMatchingRowsWithColumnNames()
        {
            // Of qty 3, 1 and 5, only apple=3 and plum=5 pass qty > 2, in file order.
            DataTable table = new conCSV(folder, "YES").gfnc_getDataTable("SELECT item, qty FROM [sales.csv] WHERE qty > 2");
            Assert.That(table.Columns.Cast<DataColumn>().Select(c => c.ColumnName), Is.EqualTo(new[] { "item", "qty" }));
            Assert.That(table.Rows.Cast<DataRow>().Select(r => r["item"] + "=" + r["qty"]), Is.EqualTo(new[] { "apple=3", "plum=5" }));

            // The one-argument constructor is expected to treat the first line as column names, as
            // "YES" does.
            DataTable quoted = new conCSV(folder).gfnc_getDataTable("SELECT * FROM [stock.csv]");
            Assert.That(quoted.Rows[0]["名前"], Is.EqualTo("林檎, 赤"));
            Assert.That(quoted.Rows[0]["備考"], Is.EqualTo("a \"b\""));

            // With "NO", the header line becomes data, giving 4 rows named F1, F2 from the first
            // row.
            DataTable noHeader = new conCSV(folder, "NO").gfnc_getDataTable("SELECT F1, F2 FROM [sales.csv]");
            Assert.That(noHeader.Rows.Count, Is.EqualTo(4));
            Assert.That(noHeader.Rows[0]["F1"], Is.EqualTo("item"));
        }

        [Test]
        public void QueryWithBadSqlOrNoRowsReturnsNothing()
        {
            var csv = new conCSV(folder, "YES");
            Assert.That(csv.gfnc_getDataTable("SELECT nothing FROM [missing.csv]"), Is.Null);
            // A query that matches zero rows gives null, not an empty table.
            Assert.That(csv.gfnc_getDataTable("SELECT * FROM [sales.csv] WHERE qty > 100"), Is.Null);
            Assert.That(new conCSV(Path.Combine(folder, "gone"), "YES").gfnc_getDataTable("SELECT 1"), Is.Null);
        }

        [Test]
        public void FileListHoldsTheBareCsvNames()
        {
            var csv = new conCSV(folder, "YES");
            // Names come without the folder path and in no fixed order, hence the sort.
            Assert.That(csv.gfnc_strFileList(folder).OrderBy(n => n), Is.EqualTo(new[] { "sales.csv", "stock.csv" }));
            Directory.CreateDirectory(Path.Combine(folder, "empty"));
            // An empty folder gives null, not an empty array.
            Assert.That(csv.gfnc_strFileList(Path.Combine(folder, "empty")), Is.Null);
        }

        [Test]
        public void FieldListReadsTheHeaderOrNumbersFromF1()
        {
            var csv = new conCSV(folder, "YES");
            string file = Path.Combine(folder, "stock.csv");
            Assert.That(csv.gfnc_strFieldList(file, "YES"), Is.EqualTo(new[] { "名前", "備考" }));
            Assert.That(csv.gfnc_strFieldList(file, "NO"), Is.EqualTo(new[] { "F1", "F2" }));
        }

        [Test]
        public void SingleUpdateIsWrittenToTheFile()
        {
            var csv = new conCSV(folder, "YES");
            Assert.That(csv.gfnc_blnTransaction("INSERT INTO [sales.csv] VALUES ('kiwi', 4)"), Is.True);
            Assert.That(SalesLines(), Is.EqualTo(new[] { "item,qty", "apple,3", "pear,1", "plum,5", "kiwi,4" }));
            // One value for two columns fails, and the file stays at 5 lines.
            Assert.That(csv.gfnc_blnTransaction("INSERT INTO [sales.csv] VALUES ('fig')"), Is.False);
            Assert.That(SalesLines().Length, Is.EqualTo(5));
        }

        [Test]
        public void TransactionCommitsOrRollsBackAllItsUpdates()
        {
            var csv = new conCSV(folder, "YES");
            Assert.That(csv.gfnc_blnBeginTransaction(), Is.True);
            Assert.That(csv.gfnc_blnExecute("INSERT INTO [sales.csv] VALUES ('fig', 7)"), Is.True);
            Assert.That(csv.gfnc_blnExecute("DELETE FROM [sales.csv] WHERE item = 'pear'"), Is.True);
            // Rolling back returns false, and the file keeps header plus 3 rows: neither the fig
            // insert nor the pear delete was written.
            Assert.That(csv.gfnc_blnEndTransaction(false), Is.False);
            Assert.That(SalesLines().Length, Is.EqualTo(4));

            csv.gfnc_blnBeginTransaction();
            csv.gfnc_blnExecute("INSERT INTO [sales.csv] VALUES ('fig', 7)");
            csv.gfnc_blnExecute("INSERT INTO [sales.csv] VALUES ('lime', 2)");
            Assert.That(csv.gfnc_blnEndTransaction(true), Is.True);
            // Committed rows are appended in the order they were executed.
            Assert.That(SalesLines(), Is.EqualTo(new[] { "item,qty", "apple,3", "pear,1", "plum,5", "fig,7", "lime,2" }));
        }
    }
}
