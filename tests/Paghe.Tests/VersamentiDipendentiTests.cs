/*
 * Checks two static helpers of the employee payments provider: AggiungiCedolino adds one payslip's
 * footer and contribution lines into the employee's print row, and RigaENPAIA builds one ENPAIA
 * record whose fields are zero-padded strings of fixed width.
 */
using Libreria.Model;
using VersamentiDipendenti.DataAccess;
using Versamento = VersamentiDipendenti.Model.VersamentiDipendenti;

namespace Paghe.Tests
{
    /// <summary>
    /// The payments of 305_VersamentiDipendenti: what each payslip adds to the employee's row of the
    /// print, and the records of the ENPAIA file.
    /// </summary>
    public class VersamentiDipendentiTests
    {
        [Fact]
        public void Ogni_cedolino_si_somma_nella_riga_del_dipendente_per_destinatario()
        {
            var riga = new Versamento();
            var piede = new cedolinipiede
            {
                Netto = 1500, RitenuteFiscali = 300, ContributoInps = 400, RiduzioneInpsTfrFondo = 10, BonusDL32020 = 100,
                FondiContributiAzienda = 20, AccantonamentoTfrFondo = 80, EntiBilateraliContributiAzienda = 5, EntiBilateraliContributiDipendente = 2,
                RitenuteSindacali = 15, ImponibilprineVane = 2000
            };
            var enti = new List<cedolinienti>
            {
                new() { Tipo = "A", ContributoAzienda1 = 30, ContributoDipendente1 = 12 },
                new() { Tipo = "E", ContributoAzienda1 = 50, ContributoDipendente1 = 10, ContributoApe = 4 },
                new() { Tipo = "I", ContributoDipendente1 = 184 }
            };

            VersamentiDipendentiProvider.AggiungiCedolino(riga, piede, enti, 7.5m);

            Assert.Equal(1500, riga.Netto);
            Assert.Equal(300, riga.Irpef);
            Assert.Equal(390, riga.Inps);
            // The bonus is carried with its sign turned: 100 becomes -100.
            Assert.Equal(-100, riga.Bonus);
            // 100 is the company fund contribution 20 plus the TFR set aside for the fund 80.
            Assert.Equal(100, riga.Fondi);
            // 7 is the bilateral-body contributions of company 5 and employee 2.
            Assert.Equal(7, riga.EntiBilaterali);
            Assert.Equal(15, riga.Sindacato);
            Assert.Equal(15, riga.Inail);
            Assert.Equal(30, riga.CEnti);
            Assert.Equal(12, riga.AltEnti);
            Assert.Equal(64, riga.CEdile);
            // The total adds every column, the bonus negative: 1500 + 300 + 390 - 100 + 100 + 7 +
            // 15 + 15 + 30 + 12 + 64 = 2333.
            Assert.Equal(2333, riga.Totali);

            // A second payslip of the month (its footer missing) adds only its lines; the net stays.
            VersamentiDipendentiProvider.AggiungiCedolino(riga, null, new List<cedolinienti> { new() { Tipo = "A", ContributoAzienda2 = 3 } }, 0);
            // The second call adds its type "A" company amount to the same column: 30 + 3 = 33.
            Assert.Equal(33, riga.CEnti);
            Assert.Equal(1500, riga.Netto);
        }

        [Fact]
        public void Il_record_ENPAIA_ha_i_campi_alle_loro_larghezze_e_il_periodo_limitato_da_assunzione_e_cessazione()
        {
            // Hired on 10 February and leaving on 20 February 2024, so the period runs from day 10
            // to day 20 of month 2.
            var r = VersamentiDipendentiProvider.RigaENPAIA("RSSMRA80A01H501U", 42, "O", new DateTime(2024, 2, 10), new DateTime(2024, 2, 20),
                true, 9.19m, 1234.5m, 80.255m, 2024, 2);

            // Widths: the progressive 42 in six digits, the rate 9.19 × 100 in five, the pay
            // 1234.5 × 100 in nine, and 80.255 rounded to 80.26, × 100, in nine.
            Assert.Equal("000042", r.PROGRDIP);
            Assert.Equal("O", r.TIPORETR);
            Assert.Equal("0210", r.MGDAL);
            Assert.Equal("0220", r.MGAL);
            Assert.Equal("00919", r.ALIQUOTA);
            Assert.Equal("000123450", r.RETRIBU);
            Assert.Equal("S", r.OCCASIO);
            Assert.Equal("000008026", r.FIGURAT);

            // Hired before the month and still employed: the whole month, to its last day.
            r = VersamentiDipendentiProvider.RigaENPAIA("RSSMRA80A01H501U", 1, null, new DateTime(2020, 5, 1), null, false, 0, 0, 0, 2024, 2);
            Assert.Equal("0201", r.MGDAL);
            // February 2024 has 29 days, so the month ends on the 29th.
            Assert.Equal("0229", r.MGAL);
            // A missing pay type becomes one blank, and a false flag gives N.
            Assert.Equal(" ", r.TIPORETR);
            Assert.Equal("N", r.OCCASIO);
        }
    }
}
