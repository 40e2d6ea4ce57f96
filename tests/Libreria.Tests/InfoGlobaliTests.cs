/*
 * Checks InfoGlobali, whose static settings compose SQL Server connection strings that are parsed
 * back with SqlConnectionStringBuilder. It also covers Italian month and weekday names, month
 * bounds and the current period. The settings are shared static state, so each test assigns every
 * value it relies on.
 */
using Microsoft.Data.SqlClient;

namespace Libreria.Tests
{
    public class InfoGlobaliTests
    {
        [Fact]
        public void StringaConnessione_ServerIstanzaECatalogo()
        {
            // Data source is server\instance, and the catalog is instance_database. The user is
            // the instance name in lower case, with SQL authentication.
            InfoGlobali.NomeServer = "SRV";
            InfoGlobali.IndirizzoServer = "SRV";
            InfoGlobali.NomeIstanzaSQL = "ZENRELOR";
            InfoGlobali.NomeIstanzaSQLAmbiente = "DEBUGCORE";
            InfoGlobali.DatabaseCorrente = "DB";

            var db = new SqlConnectionStringBuilder(InfoGlobali.StringaConnessioneDB());
            Assert.Equal(@"SRV\ZENRELOR", db.DataSource);
            Assert.Equal("ZENRELOR_DB", db.InitialCatalog);
            Assert.Equal("zenrelor", db.UserID);
            Assert.False(db.IntegratedSecurity);

            // A database argument replaces the current one in the catalog. System and Files have
            // fixed suffixes, and the Debug string uses the environment instance.
            Assert.Equal("ZENRELOR_01", new SqlConnectionStringBuilder(InfoGlobali.StringaConnessioneDB("01")).InitialCatalog);
            Assert.Equal("ZENRELOR_System", new SqlConnectionStringBuilder(InfoGlobali.StringaConnessioneSystem()).InitialCatalog);
            Assert.Equal("ZENRELOR_Files", new SqlConnectionStringBuilder(InfoGlobali.StringaConnessioneFiles()).InitialCatalog);
            Assert.Equal(@"SRV\DEBUGCORE", new SqlConnectionStringBuilder(InfoGlobali.StringaConnessioneSystemDebug()).DataSource);
        }

        [Fact]
        public void StringaConnessione_IndirizzoIpPrimaDelNome()
        {
            InfoGlobali.NomeServer = "SRV";
            // With no address the server name is used. Once an address is set it takes precedence.
            InfoGlobali.IndirizzoServer = null;
            InfoGlobali.NomeIstanzaSQL = "ZENRELOR";
            Assert.Equal(@"SRV\ZENRELOR", new SqlConnectionStringBuilder(InfoGlobali.StringaConnessioneFiles()).DataSource);
            InfoGlobali.IndirizzoServer = "192.0.2.7";
            Assert.Equal(@"192.0.2.7\ZENRELOR", new SqlConnectionStringBuilder(InfoGlobali.StringaConnessioneFiles()).DataSource);
        }

        [Theory]
        [InlineData(1, "Gennaio")]
        [InlineData(12, "Dicembre")]
        [InlineData(0, "")]
        [InlineData(13, "")]
        public void DescrizioneMese(int mese, string atteso)
        {
            Assert.Equal(atteso, InfoGlobali.DescrizioneMese(mese));
        }

        [Fact]
        public void DescrizioneMese_ConAnno()
        {
            Assert.Equal("Marzo 2024", InfoGlobali.DescrizioneMese(3, 2024));
        }

        [Fact]
        public void GiornoSettimana_ComeDayOfWeek()
        {
            // Numbers follow DayOfWeek, with 0 for Sunday and 7 out of range. 1 April 2024 is a
            // Monday, and true gives the three-letter abbreviation.
            Assert.Equal("Domenica", InfoGlobali.GiornoSettimana(0));
            Assert.Equal("Lunedì", InfoGlobali.GiornoSettimana(new DateTime(2024, 4, 1)));
            Assert.Equal("Lun", InfoGlobali.GiornoSettimana(new DateTime(2024, 4, 1), true));
            Assert.Equal(string.Empty, InfoGlobali.GiornoSettimana(7));
        }

        [Theory]
        [InlineData(2024, 2, 29)]
        [InlineData(2023, 2, 28)]
        [InlineData(2024, 12, 31)]
        public void DateMese_PrimoEUltimoGiorno(int anno, int mese, int ultimo)
        {
            // The end date is the month's last day: 29 in leap February 2024, 28 in 2023.
            InfoGlobali.DateMese(mese, anno, out DateTime inizio, out DateTime fine);
            Assert.Equal(new DateTime(anno, mese, 1), inizio);
            Assert.Equal(new DateTime(anno, mese, ultimo), fine);
        }

        [Fact]
        public void MeseAnnoCorrente_PeriodoGlobaleOOggi()
        {
            InfoGlobali.MeseCorrente = 5;
            InfoGlobali.AnnoCorrente = 2023;
            // With the flag set, the global month and year are used when present. When both are
            // zero, today's month and year are used instead.
            InfoGlobali.MeseAnnoCorrente(out int mese, out int anno, true);
            Assert.Equal((5, 2023), (mese, anno));

            InfoGlobali.MeseCorrente = 0;
            InfoGlobali.AnnoCorrente = 0;
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);
            Assert.Equal((DateTime.Today.Month, DateTime.Today.Year), (mese, anno));
        }
    }
}
