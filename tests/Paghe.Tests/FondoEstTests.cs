/*
 * Builds the fund's employee file from the provider's Azienda and Dipendente factories, serializes
 * it with XmlSerializer, and checks both the written attributes and what reads back. A private
 * view-model method, reached on an instance made without its constructor, turns year and month
 * into the period code. Each employee comes from one contract variant. Its part-time hours,
 * expected end date and apprenticeship decide the work type, contract type and relationship type.
 */
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Xml.Linq;
using System.Xml.Serialization;
using FondoEst.DataAccess;
using FondoEst.VVModel;
using Libreria.Model;

namespace Paghe.Tests
{
    /// <summary>
    /// The fund's file (248): the companies and employees as the provider fills them, written and
    /// read back by the serializer of Deserializzazione as the Crea file button writes it.
    /// </summary>
    public class FondoEstTests
    {
        /// <summary>
        /// Every variant shares the same hiring date, work-place code and person. Only the contract
        /// code, level, part-time hours, end date and apprenticeship vary.
        /// </summary>
        private static rapportilavorovarianti Variante(string tipoest, string livello, decimal? orepartime, DateTime? termine, int? apprendistato) => new()
        {
            OrePartTime = orepartime,
            IdApprendistato = apprendistato,
            CodiceLuogoLavoro = "A944",
            contratti = new contratti { TipoEst = tipoest, Codiceccnl = "H011" },
            livelli = new livelli { Codice = livello },
            rapportilavoro = new rapportilavoro
            {
                DataAssunzione = new DateTime(2020, 3, 2),
                DataTerminePrevista = termine,
                anagrafica = new anagrafica { Cognome = "ROSSI", Nome = "MARIO", CodiceFiscale = "RSSMRA80A01H501U", Sesso = "M", DataNascita = new DateTime(1980, 1, 1), NumeroTelefono1 = "051123", IndirizzoEmail = "m@r.it" }
            }
        };

        private static string Periodo(int anno, int mese)
        {
            var vm = (FondoEstVVM)RuntimeHelpers.GetUninitializedObject(typeof(FondoEstVVM));
            return (string)typeof(FondoEstVVM).GetMethod("periodocontribuzione", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(vm, new object[] { anno, mese });
        }

        [Fact]
        public void File_IsWrittenWithTheFundCodesAndReadsBack()
        {
            var azienda = FondoEstProvider.Azienda(new anagrafica { CodiceFiscale = "01234567890" }, "IT60 X054 2811 1010 0000 0123 456");
            azienda.Dipendente = new[] { FondoEstProvider.Dipendente(Variante("3", "4S", null, null, null), "1234567890", "BO") };
            var file = new AnagraficaDipendenti { PeriodoContribuzione = Periodo(2024, 3), Produttore = "P", Azienda = new[] { azienda } };

            var scritto = new StringWriter();
            new XmlSerializer(typeof(AnagraficaDipendenti)).Serialize(scritto, file);
            var xml = XElement.Parse(scritto.ToString());
            // March 2024 becomes 24C: the year's last two digits followed by a month letter.
            Assert.Equal(("3.0", "24C"), ((string)xml.Attribute("Versione"), (string)xml.Attribute("PeriodoContribuzione")));
            var dip = xml.Element("Azienda").Element("Dipendente");
            // With no part-time, no end date and no apprenticeship, the work type is 1, the
            // contract type is 1 and the relationship is I. Dates are written dd/MM/yyyy.
            Assert.Equal(("3", "4S", "1", "1", "I", "01/01/1980", "02/03/2020"), ((string)dip.Attribute("IDContratto"), (string)dip.Attribute("Livello"),
                (string)dip.Attribute("IDTipologiaLavoro"), (string)dip.Attribute("TipoContratto"), (string)dip.Attribute("TipoRapporto"),
                (string)dip.Attribute("DataNascita"), (string)dip.Attribute("DataAssunzione")));
            // Without a termination or a hiring type, these attributes are left out entirely.
            Assert.Null(dip.Attribute("DataCessazione"));
            Assert.Null(dip.Attribute("TipoAssunzione"));

            var letto = (AnagraficaDipendenti)new XmlSerializer(typeof(AnagraficaDipendenti)).Deserialize(new StringReader(scritto.ToString()));
            var a = Assert.Single(letto.Azienda);
            // The spaced IBAN comes back split. After the country code and check digits come CIN
            // X, ABI 05428, CAB 11101 and a 12-digit account.
            Assert.Equal(("01234567890", "X", "05428", "11101", "000000123456"), (a.Identificativo, a.CIN, a.ABI, a.CAB, a.CC));
            var d = Assert.Single(a.Dipendente);
            // A level code present in the level enum is written and flagged as specified.
            Assert.Equal(("RSSMRA80A01H501U", tLivello.Item4S, true, "1234567890", "BO", "A944"), (d.CF, d.Livello, d.LivelloSpecified, d.MatricolaINPS, d.PrvLavorativa, d.CodComuneSedeLavorativa));
        }

        [Fact]
        public void Dipendente_PartTimeFixedTermApprenticeAndCodesTheFundHasNot()
        {
            var d = FondoEstProvider.Dipendente(Variante("Z", "9X", 20, new DateTime(2025, 6, 30), 1), null, null);
            // Part-time 20 gives work type 2, and the end date gives contract type 2 plus its
            // date. The apprenticeship makes the relationship A even though an end date is set.
            Assert.Equal((tIDTipologiaLavoro.Item2, tTIPOCONTRATTO.Item2, tTipoRapporto.A, "30/06/2025"), (d.IDTipologiaLavoro, d.TipoContratto, d.TipoRapporto, d.DataFineContratto));
            // A contract code the enum lacks gives Item1, and an unknown level leaves Livello
            // unspecified.
            Assert.Equal((tIDContratto.Item1, false), (d.IDContratto, d.LivelloSpecified));
            // With an end date and no apprenticeship, the relationship is T.
            Assert.Equal(tTipoRapporto.T, FondoEstProvider.Dipendente(Variante("11", "1+2", null, new DateTime(2025, 6, 30), null), null, null).TipoRapporto);

            // December gives L.
            Assert.Equal("25L", Periodo(2025, 12));
            var senzaconto = FondoEstProvider.Azienda(new anagrafica { CodiceFiscale = "X" }, "DE89370400440532013000");
            // An IBAN with the DE country code leaves IBAN, ABI and CC null.
            Assert.Equal((null, null, null), (senzaconto.IBAN, senzaconto.ABI, senzaconto.CC));
        }
    }
}
