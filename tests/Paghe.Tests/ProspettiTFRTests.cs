/*
 * Tests the static CreaProspettoTFR on a payslip whose severance figures are fixed, apart from
 * Anticipazioni, which each test passes in. The company name and the employee's name are copied
 * into the statement.
 */
using CalcoloCedolini.Model;
using CalcoloCedolini.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// The severance statement that 167_ProspettiTFR prints for each slip of the period, built by
    /// the pay-slip calculation's own CreaProspettoTFR.
    /// </summary>
    public class ProspettiTFRTests
    {
        /// <summary>
        /// The figures are 1000 provision and 50 advances for the previous year, 200 provision for
        /// this year, 30 net revaluation, 100 severance tax on the foot and 5 paid on account.
        /// </summary>
        private static Prospettitfr Prospetto(decimal? anticipazioni) => CalcoloCedoliniVVM.CreaProspettoTFR("Ditta",
            new Dipendenti { Anagrafica = new GestioneAnagrafica.Model.Anagrafica { RagionprineVane = "Rossi" }, RapportoLavoro = new Rapportilavoro() },
            new Cedolini
            {
                Piede = new Cedolinipiede { RitenuteSaldoTfr = 100m },
                DatiTfr = new Cedolinitfr
                {
                    AccantonamentoAnnoPrecedente = 1000m, AnticipiAnnoPrecedente = 50m, AccantonamentoAnnoCorrente = 200m,
                    RivalutazioneAnnoNetta = 30m, Anticipazioni = anticipazioni, Acconti = 5m
                }
            });

        [Fact]
        public void Netto_accantonamenti_e_rivalutazione_meno_imposta_e_anticipi()
        {
            var p = Prospetto(null);
            Assert.Equal("Ditta", p.RagionprineVaneAzienda);
            Assert.Equal("Rossi", p.RagionprineVaneDipendente);
            // 1000 + 50: the previous year's provision plus its advances.
            Assert.Equal(1050m, p.AccantonamentoTotale);
            Assert.Equal(100m, p.ImpostaCorrente);
            // 1050 + 200 + 30 - 100 - 50
            Assert.Equal(1130m, p.TfrNetto);
        }

        [Fact]
        public void Anticipazione_somma_anticipazioni_e_acconti()
        {
            // 20 + 5. With null advances only the 5 paid on account remain, so null counts as
            // zero.
            Assert.Equal(25m, Prospetto(20m).Anticipazione);
            Assert.Equal(5m, Prospetto(null).Anticipazione);
        }
    }
}
