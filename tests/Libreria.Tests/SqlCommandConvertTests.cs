/*
 * Checks that SqlCommandConvert turns a command and its parameters into a script that declares
 * each parameter before the statement. Also checks that Varie.EseguiComandoDos reports whether an
 * external program ran successfully.
 */
using System.Data;
using System.Data.SqlClient;

namespace Libreria.Tests
{
    public class SqlCommandConvertTests
    {
        [Fact]
        public void CreateExecutableSqlStatement_ValoriDichiaratiPrimaDellaQuery()
        {
            var parametri = new[]
            {
                new SqlParameter("idazienda", 12),
                new SqlParameter("descrizione", "L'Aquila"),
                new SqlParameter("idattivita", DBNull.Value),
                new SqlParameter("datainizio", new DateTime(2024, 3, 1)),
                new SqlParameter("importo", 10.5m),
            };
            // Each value picks its declared type: int; nvarchar(max) with an N prefix and the
            // quote doubled; NULL typed as nvarchar(max); datetime2 in round-trip format;
            // decimal(38,10).
            string testo = new SqlCommandConvert().CreateExecutableSqlStatement("select * from t where a = @idazienda", CommandType.Text, parametri);
            Assert.Equal(
                "DECLARE @idazienda int = 12;\r\n" +
                "DECLARE @descrizione nvarchar(max) = N'L''Aquila';\r\n" +
                "DECLARE @idattivita nvarchar(max) = NULL;\r\n" +
                "DECLARE @datainizio datetime2 = '2024-03-01T00:00:00.0000000';\r\n" +
                "DECLARE @importo decimal(38,10) = 10.5;\r\n" +
                "select * from t where a = @idazienda", testo);
        }

        [Fact]
        public void CreateExecutableSqlStatement_PostiVuotiSaltatiEProcedura()
        {
            // The array's null slots are skipped, and a name that already starts with "@" is not
            // prefixed again.
            var parametri = new SqlParameter[3];
            parametri[1] = new SqlParameter("@data", true);
            Assert.Equal("DECLARE @data bit = 1;\r\nselect 1", new SqlCommandConvert().CreateExecutableSqlStatement("select 1", CommandType.Text, parametri));
            // For a stored procedure the text becomes EXEC, with each parameter passed by its own
            // name.
            Assert.Equal("DECLARE @data bit = 1;\r\nEXEC sp_prova @data = @data;", new SqlCommandConvert().CreateExecutableSqlStatement("sp_prova", CommandType.StoredProcedure, parametri));
        }

        [Fact]
        public void EseguiComandoDos_ProgrammaConArgomenti()
        {
            // Needs the dotnet program on the path; a nonzero exit code and a program that cannot
            // start both give false.
            Assert.True(Varie.EseguiComandoDos("dotnet", "--version"));
            Assert.False(Varie.EseguiComandoDos("dotnet", "comando-che-non-esiste"));
            Assert.False(Varie.EseguiComandoDos("programma-che-non-esiste", ""));
        }
    }
}
