/*
 * Calls the export provider's private mapping methods by reflection on a fresh provider. It checks
 * the codes they return for employment state, grade, sub-grade, marital status and education.
 */
using System.Reflection;
using EsportazioneCP.DataAccess;
using Libreria.Model;

namespace Paghe.Tests
{
    /// <summary>
    /// Payroll-centre export (115): the codes that the employee rows write for the
    /// employment's state, the grade and its sub-grade, marital status and education, through the
    /// provider's own mappings. Reading the rows needs SQL Server, so the mappings run alone.
    /// </summary>
    public class EsportazioneCPTests
    {
        /// <summary>
        /// Arguments go through params object[], so a lone null must be wrapped as new object[] {
        /// null } to arrive as one null argument.
        /// </summary>
        private static string Valore(string metodo, params object[] argomenti) =>
            (string)typeof(EsportazioneCPProvider).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(new EsportazioneCPProvider(), argomenti);

        [Fact]
        public void PosizioneDaStatoETipoLicenziamento()
        {
            Assert.Equal("D", Valore("ValorePosizione", new rapportilavoro { Stato = "L", TipoLicenziamentoUniemens = "4" }));
            Assert.Equal("C", Valore("ValorePosizione", new rapportilavoro { Stato = "L", TipoLicenziamentoUniemens = "1" }));
            Assert.Equal("A", Valore("ValorePosizione", new rapportilavoro { Stato = "S" }));
            Assert.Equal("B", Valore("ValorePosizione", new rapportilavoro { Stato = "P" }));
            Assert.Equal("L", Valore("ValorePosizione", new rapportilavoro { Stato = "I" }));
            Assert.Equal("F", Valore("ValorePosizione", new rapportilavoro { Stato = null }));
        }

        [Fact]
        public void QualificaESottoqualifica()
        {
            var impiegato = new qualifiche { QualificaAssicurativa = "2" };
            Assert.Equal("1", Valore("ValoreQualifica", impiegato));
            Assert.Equal("D", Valore("ValoreQualifica", new qualifiche { QualificaAssicurativa = "3" }));
            Assert.Equal("Y", Valore("ValoreQualifica", new object[] { null }));
            // A null grade gives Y, and an insurance grade with no mapping, such as Z, gives an
            // empty string.
            Assert.Equal("", Valore("ValoreQualifica", new qualifiche { QualificaAssicurativa = "Z" }));
            // Part-time hours win over the grade; a missing grade gives Y.
            Assert.Equal("2", Valore("ValoreSubQualifica", impiegato, new rapportilavorovarianti()));
            Assert.Equal("A", Valore("ValoreSubQualifica", new qualifiche { QualificaAssicurativa = "W" }, new rapportilavorovarianti()));
            // Part-time hours on the variant give P even for the grade that otherwise yields 2.
            Assert.Equal("P", Valore("ValoreSubQualifica", impiegato, new rapportilavorovarianti { OrePartTime = 20 }));
            Assert.Equal("Y", Valore("ValoreSubQualifica", null, new rapportilavorovarianti()));
        }

        [Fact]
        public void StatoCivileETitoloDiStudio()
        {
            // Marital status C gives 2, and a null status gives 1.
            Assert.Equal("2", Valore("ValoreStatoCivile", "C"));
            Assert.Equal("1", Valore("ValoreStatoCivile", new object[] { null }));
            Assert.Equal("4", Valore("ValoreTitoloStudio", "40"));
            Assert.Equal("5", Valore("ValoreTitoloStudio", "30"));
            // Education 40 gives 4, 30 gives 5 and 99 gives 1.
            Assert.Equal("1", Valore("ValoreTitoloStudio", "99"));
        }
    }
}
