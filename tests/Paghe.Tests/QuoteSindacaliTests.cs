/*
 * Tests the static Quote, which turns payslips into dues rows, and PreparaStampa on an
 * uninitialized view model. Cedolino builds a payslip with a single foot carrying the union
 * deduction, plus the employment data that each row copies: the activity, the company and the
 * employee's name and tax code.
 */
using Libreria.Model;
using QuoteSindacali.DataAccess;
using QuoteSindacali.Model;
using QuoteSindacali.VVModel;
using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;

namespace Paghe.Tests
{
    /// <summary>
    /// The union dues (177): the dues rows built from the payslips' union deductions, and the
    /// print selections that Visualizza prepares.
    /// </summary>
    public class QuoteSindacaliTests
    {
        private static readonly Sindacato Primo = new Sindacato { Id = 1, Descrizione = "S1" };
        private static readonly Sindacato Secondo = new Sindacato { Id = 2, Descrizione = "S2" };

        /// <summary>
        /// mesecompetenza is written as year then month, for example 202405.
        /// </summary>
        private static cedolini Cedolino(string cf, int idsindacato, int mesecompetenza, decimal? quota) => new cedolini
        {
            IdSindacato = idsindacato,
            cedolinitipi = new cedolinitipi { MeseCompetenza = mesecompetenza },
            cedolinipiede = new List<cedolinipiede> { new cedolinipiede { RitenuteSindacali = quota } },
            rapportilavorovarianti = new rapportilavorovarianti
            {
                aziendeattivita = new aziendeattivita { Descrizione = "BAR" },
                rapportilavoro = new rapportilavoro { IdAzienda = 3, anagrafica = new anagrafica { RagionprineVane = "DIP " + cf, CodiceFiscale = cf } }
            }
        };

        [Fact]
        public void Quote_OneRowForEachEmployeeMonthAndUnionWithTheDeductionsSummed()
        {
            // There are six payslips, two of them for the same employee, union and month.
            var righe = QuoteSindacaliProvider.Quote(new[]
            {
                Cedolino("A", 1, 202405, 10), Cedolino("A", 1, 202405, 2.5m), Cedolino("A", 2, 202405, 4),
                Cedolino("B", 1, 202405, null), Cedolino("B", 1, 202405, 0), Cedolino("B", 1, 202406, 7)
            }, new[] { Primo, Secondo });

            // Three rows remain: A with S1 in May (10 + 2.5), A with S2 in May (4), and B with S1
            // in June (7). B's May payslips, with null and zero deductions, yield no row.
            Assert.Equal(3, righe.Count);
            Assert.Same(Primo, righe[0].Sindacato);
            // The two May deductions for A with S1 are summed.
            Assert.Equal(12.5m, righe[0].QuotaDipendente);
            Assert.Equal("BAR", righe[0].Attivita);
            Assert.Equal(4m, righe[1].QuotaDipendente);
            // 202406 splits into month 6 and year 2024. The company comes from the employment
            // relationship, and the description from the union found by IdSindacato.
            Assert.Equal((6, 2024, 3, "S1"), (righe[2].Mese, righe[2].Anno, righe[2].IdAzienda, righe[2].DescrizioneSindacato));
        }

        [Fact]
        public void Visualizza_ListsTheAziendeWithDuesAndThenTheirUnions()
        {
            var model = (QuoteSindacaliVVM)RuntimeHelpers.GetUninitializedObject(typeof(QuoteSindacaliVVM));
            var a3 = new Azienda { Id = 3 };
            var a4 = new Azienda { Id = 4 };
            model.ListaAziende = new ObservableCollection<Azienda> { a3, a4, new Azienda { Id = 5 } };
            model.ListaSindacati = new ObservableCollection<Sindacato> { Primo, Secondo };
            model.ListaQuote = new ObservableCollection<DatoSindacato>
            {
                new DatoSindacato { IdAzienda = 4, Sindacato = Secondo, Dipendente = "B", Mese = 1 },
                new DatoSindacato { IdAzienda = 3, Sindacato = Primo, Dipendente = "A", Mese = 1 },
                new DatoSindacato { IdAzienda = 4, Sindacato = Primo, Dipendente = "A", Mese = 1 }
            };

            // PreparaStampa sorts the dues and fills the list of companies to print.
            model.PreparaStampa();
            // Choosing the company to print fills the list of its unions.
            model.AziendaStampaCorrente = a4;

            // The dues end up ordered by employee, which differs from the order given.
            Assert.Equal(new[] { "A", "A", "B" }, model.ListaQuote.Select(x => x.Dipendente));
            // Company 5 has no dues and is left out.
            Assert.Equal(new[] { a3, a4 }, model.ListaAziendeStampa);
            // Company 4's unions come as Primo then Secondo, not in the order its dues were
            // listed.
            Assert.Equal(new[] { Primo, Secondo }, model.ListaSindacatiStampa);
        }
    }
}
